Partial Class Form5
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents syosinsya As System.Windows.Forms.Button
    Friend WithEvents normal As System.Windows.Forms.Button
    Friend WithEvents syuuryou As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.syosinsya = New System.Windows.Forms.Button()
        Me.normal = New System.Windows.Forms.Button()
        Me.syuuryou = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(518, 64)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "K-Typing"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(518, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "携帯タイピング"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'syosinsya
        '
        Me.syosinsya.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.syosinsya.Location = New System.Drawing.Point(187, 208)
        Me.syosinsya.Name = "syosinsya"
        Me.syosinsya.Size = New System.Drawing.Size(160, 40)
        Me.syosinsya.TabIndex = 1
        Me.syosinsya.Text = "初心者モード"
        '
        'normal
        '
        Me.normal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.normal.Location = New System.Drawing.Point(187, 264)
        Me.normal.Name = "normal"
        Me.normal.Size = New System.Drawing.Size(160, 40)
        Me.normal.TabIndex = 2
        Me.normal.Text = "ノーマルモード"
        '
        'syuuryou
        '
        Me.syuuryou.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.syuuryou.Location = New System.Drawing.Point(187, 320)
        Me.syuuryou.Name = "syuuryou"
        Me.syuuryou.Size = New System.Drawing.Size(160, 40)
        Me.syuuryou.TabIndex = 3
        Me.syuuryou.Text = "終　了"
        '
        'Form5
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(534, 415)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.syosinsya, Me.normal, Me.syuuryou, Me.Label1, Me.Label2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "K-Typing"
        Me.ResumeLayout(False)

    End Sub
End Class
