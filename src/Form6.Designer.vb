Partial Class Form6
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

    Friend WithEvents setumei As System.Windows.Forms.Label
    Friend WithEvents modoru As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.setumei = New System.Windows.Forms.Label()
        Me.modoru = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'setumei
        '
        Me.setumei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.setumei.Location = New System.Drawing.Point(8, 8)
        Me.setumei.Name = "setumei"
        Me.setumei.Size = New System.Drawing.Size(464, 328)
        Me.setumei.TabIndex = 0
        Me.setumei.Text = "F1（スタート）でゲーム開始。出された問題を、携帯電話のように" & vbCrLf & _
            "テンキーで入力してEnterで答えます。" & vbCrLf & vbCrLf & _
            "７・８・９　あ行・か行・さ行" & vbCrLf & _
            "４・５・６　た行・な行・は行" & vbCrLf & _
            "１・２・３　ま行・や行・ら行" & vbCrLf & _
            "０　わ行（わ・を・ん・ー）" & vbCrLf & _
            "同じキーを続けて押すと、その行の次の文字になります。" & vbCrLf & vbCrLf & _
            "→　文字を確定する" & vbCrLf & _
            "＋　濁点・半濁点・小さい文字にする" & vbCrLf & _
            "－　ひとつ前の文字に戻る" & vbCrLf & _
            "＊　一文字消す" & vbCrLf & _
            "／　かな・カナ・数字の切り替え" & vbCrLf & _
            "Enter　答える　　Space　一時停止・再開" & vbCrLf & vbCrLf & _
            "正解が続くほど（連鎖）得点が大きくなり、正解すると" & vbCrLf & _
            "残りタイムが増えます。0秒でゲームオーバーです。" & vbCrLf & _
            "初心者モードは9999点を超えるとクリア。" & vbCrLf & _
            "ノーマルモードは上位10位までのスコアが残ります。"
        '
        'modoru
        '
        Me.modoru.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.modoru.Location = New System.Drawing.Point(192, 344)
        Me.modoru.Name = "modoru"
        Me.modoru.Size = New System.Drawing.Size(96, 32)
        Me.modoru.TabIndex = 1
        Me.modoru.Text = "戻　る"
        '
        'Form6
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(480, 416)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.modoru, Me.setumei})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "遊び方"
        Me.ResumeLayout(False)

    End Sub
End Class
