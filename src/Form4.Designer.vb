Partial Class Form4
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tokuten As System.Windows.Forms.Label
    Friend WithEvents seikai As System.Windows.Forms.Label
    Friend WithEvents miss As System.Windows.Forms.Label
    Friend WithEvents saidairensa As System.Windows.Forms.Label
    Friend WithEvents modoru As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tokuten = New System.Windows.Forms.Label()
        Me.seikai = New System.Windows.Forms.Label()
        Me.miss = New System.Windows.Forms.Label()
        Me.saidairensa = New System.Windows.Forms.Label()
        Me.modoru = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "得点"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "正解数"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ミス数"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "最大連鎖"
        '
        'tokuten
        '
        Me.tokuten.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tokuten.Location = New System.Drawing.Point(136, 16)
        Me.tokuten.Name = "tokuten"
        Me.tokuten.Size = New System.Drawing.Size(120, 24)
        Me.tokuten.TabIndex = 0
        Me.tokuten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'seikai
        '
        Me.seikai.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.seikai.Location = New System.Drawing.Point(136, 56)
        Me.seikai.Name = "seikai"
        Me.seikai.Size = New System.Drawing.Size(120, 24)
        Me.seikai.TabIndex = 0
        Me.seikai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'miss
        '
        Me.miss.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.miss.Location = New System.Drawing.Point(136, 88)
        Me.miss.Name = "miss"
        Me.miss.Size = New System.Drawing.Size(120, 24)
        Me.miss.TabIndex = 0
        Me.miss.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'saidairensa
        '
        Me.saidairensa.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.saidairensa.Location = New System.Drawing.Point(136, 120)
        Me.saidairensa.Name = "saidairensa"
        Me.saidairensa.Size = New System.Drawing.Size(120, 24)
        Me.saidairensa.TabIndex = 0
        Me.saidairensa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'modoru
        '
        Me.modoru.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.modoru.Location = New System.Drawing.Point(88, 160)
        Me.modoru.Name = "modoru"
        Me.modoru.Size = New System.Drawing.Size(96, 32)
        Me.modoru.TabIndex = 1
        Me.modoru.Text = "閉じる"
        '
        'Form4
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(272, 224)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.modoru, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.tokuten, Me.seikai, Me.miss, Me.saidairensa})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ゲームオーバー"
        Me.ResumeLayout(False)

    End Sub
End Class
