Partial Class Form1
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicBox_kao As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WaitPB As System.Windows.Forms.PictureBox
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents nyuuryoku As System.Windows.Forms.Label
    Friend WithEvents sirei As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents ModeView As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents score As System.Windows.Forms.Label
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rensa As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents time As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents IL_Nor As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents IL_H As System.Windows.Forms.ImageList
    Friend WithEvents PB_Nor As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ima As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents PB_H As System.Windows.Forms.PictureBox
    Friend WithEvents PB_W As System.Windows.Forms.PictureBox

    'この呼び出しは、Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.sirei = New System.Windows.Forms.Label()
        Me.ModeView = New System.Windows.Forms.Label()
        Me.nyuuryoku = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.score = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rensa = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.time = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.IL_Nor = New System.Windows.Forms.ImageList(Me.components)
        Me.IL_H = New System.Windows.Forms.ImageList(Me.components)
        Me.PB_Nor = New System.Windows.Forms.PictureBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.PB_H = New System.Windows.Forms.PictureBox()
        Me.PB_W = New System.Windows.Forms.PictureBox()
        Me.ima = New System.Windows.Forms.Label()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.WaitPB = New System.Windows.Forms.PictureBox()
        Me.PicBox_kao = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sirei
        '
        Me.sirei.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(212, Byte))
        Me.sirei.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.sirei.Location = New System.Drawing.Point(19, 153)
        Me.sirei.Name = "sirei"
        Me.sirei.Size = New System.Drawing.Size(256, 22)
        Me.sirei.TabIndex = 0
        '
        'ModeView
        '
        Me.ModeView.AutoSize = True
        Me.ModeView.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(212, Byte))
        Me.ModeView.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ModeView.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ModeView.Location = New System.Drawing.Point(232, 112)
        Me.ModeView.Name = "ModeView"
        Me.ModeView.Size = New System.Drawing.Size(39, 16)
        Me.ModeView.TabIndex = 1
        Me.ModeView.Text = "かな"
        Me.ModeView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nyuuryoku
        '
        Me.nyuuryoku.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(212, Byte))
        Me.nyuuryoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nyuuryoku.Location = New System.Drawing.Point(24, 56)
        Me.nyuuryoku.Name = "nyuuryoku"
        Me.nyuuryoku.Size = New System.Drawing.Size(248, 48)
        Me.nyuuryoku.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.score, Me.Label3})
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(304, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 38)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'score
        '
        Me.score.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.score.Location = New System.Drawing.Point(70, 16)
        Me.score.Name = "score"
        Me.score.Size = New System.Drawing.Size(136, 16)
        Me.score.TabIndex = 0
        Me.score.Text = "0"
        Me.score.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "得点"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.rensa})
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(304, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 38)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "連鎖"
        '
        'rensa
        '
        Me.rensa.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rensa.Location = New System.Drawing.Point(117, 16)
        Me.rensa.Name = "rensa"
        Me.rensa.Size = New System.Drawing.Size(88, 16)
        Me.rensa.TabIndex = 0
        Me.rensa.Text = "0"
        Me.rensa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.time, Me.Label2})
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(304, 35)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 38)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(188, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "秒"
        '
        'time
        '
        Me.time.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.time.Location = New System.Drawing.Point(105, 16)
        Me.time.Name = "time"
        Me.time.Size = New System.Drawing.Size(80, 16)
        Me.time.TabIndex = 0
        Me.time.Text = "0"
        Me.time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "残りタイム"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Bitmap)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(296, 416)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'IL_Nor
        '
        Me.IL_Nor.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_Nor.ImageSize = New System.Drawing.Size(48, 32)
        Me.IL_Nor.ImageStream = CType(resources.GetObject("IL_Nor.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_Nor.TransparentColor = System.Drawing.Color.Transparent
        '
        'IL_H
        '
        Me.IL_H.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IL_H.ImageSize = New System.Drawing.Size(48, 72)
        Me.IL_H.ImageStream = CType(resources.GetObject("IL_H.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL_H.TransparentColor = System.Drawing.Color.Transparent
        '
        'PB_Nor
        '
        Me.PB_Nor.BackColor = System.Drawing.Color.White
        Me.PB_Nor.Location = New System.Drawing.Point(69, 282)
        Me.PB_Nor.Name = "PB_Nor"
        Me.PB_Nor.Size = New System.Drawing.Size(48, 32)
        Me.PB_Nor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Nor.TabIndex = 5
        Me.PB_Nor.TabStop = False
        Me.PB_Nor.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem9, Me.MenuItem4, Me.MenuItem10, Me.MenuItem5})
        Me.MenuItem1.Text = "メインメニュー(&M)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuItem2.Text = "スタート(&S)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Enabled = False
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "一時停止(&P)"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "スコア表(&R)"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "タイトルに戻る(&T)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "終了(&E)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7})
        Me.MenuItem3.Text = "ヘルプ(&H)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "遊び方(&P)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "バージョン情報(&V)"
        '
        'PB_H
        '
        Me.PB_H.BackColor = System.Drawing.Color.White
        Me.PB_H.Location = New System.Drawing.Point(224, 240)
        Me.PB_H.Name = "PB_H"
        Me.PB_H.Size = New System.Drawing.Size(48, 78)
        Me.PB_H.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_H.TabIndex = 6
        Me.PB_H.TabStop = False
        Me.PB_H.Visible = False
        '
        'PB_W
        '
        Me.PB_W.BackColor = System.Drawing.Color.White
        Me.PB_W.Image = CType(resources.GetObject("PB_W.Image"), System.Drawing.Bitmap)
        Me.PB_W.Location = New System.Drawing.Point(69, 361)
        Me.PB_W.Name = "PB_W"
        Me.PB_W.Size = New System.Drawing.Size(104, 32)
        Me.PB_W.TabIndex = 6
        Me.PB_W.TabStop = False
        Me.PB_W.Visible = False
        '
        'ima
        '
        Me.ima.AutoSize = True
        Me.ima.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(212, Byte))
        Me.ima.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ima.Location = New System.Drawing.Point(96, 24)
        Me.ima.Name = "ima"
        Me.ima.Size = New System.Drawing.Size(50, 19)
        Me.ima.TabIndex = 7
        Me.ima.Text = "00:00"
        Me.ima.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 250
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = -1
        Me.MenuItem8.Text = ""
        '
        'WaitPB
        '
        Me.WaitPB.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.WaitPB.Name = "WaitPB"
        Me.WaitPB.Size = New System.Drawing.Size(10, 10)
        Me.WaitPB.TabIndex = 8
        Me.WaitPB.TabStop = False
        Me.WaitPB.Visible = False
        '
        'PicBox_kao
        '
        Me.PicBox_kao.BackColor = System.Drawing.Color.PeachPuff
        Me.PicBox_kao.Name = "PicBox_kao"
        Me.PicBox_kao.Size = New System.Drawing.Size(224, 304)
        Me.PicBox_kao.TabIndex = 11
        Me.PicBox_kao.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.PicBox_kao})
        Me.Panel1.Location = New System.Drawing.Point(304, 111)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(224, 304)
        Me.Panel1.TabIndex = 12
        '
        'Timer6
        '
        Me.Timer6.Interval = 500
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(534, 415)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.WaitPB, Me.Panel1, Me.ima, Me.PB_W, Me.PB_H, Me.PB_Nor, Me.nyuuryoku, Me.sirei, Me.GroupBox1, Me.GroupBox2, Me.GroupBox3, Me.ModeView, Me.PictureBox1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "K-Typing"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
