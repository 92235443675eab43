Partial Class Form2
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

    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Score3Label As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Score4Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName3Label As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PlayerName4Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName2Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName5Label As System.Windows.Forms.Label
    Friend WithEvents Score5Label As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Score7Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName6Label As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Score2Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName7Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName8Label As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Score8Label As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Score6Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName9Label As System.Windows.Forms.Label
    Friend WithEvents Score1Label As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Score9Label As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Score10Label As System.Windows.Forms.Label
    Friend WithEvents PlayerName10Label As System.Windows.Forms.Label
    Friend WithEvents modoru As System.Windows.Forms.Button
    Friend WithEvents PlayerName1Label As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PlayerName1Label = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Score1Label = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Score2Label = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PlayerName2Label = New System.Windows.Forms.Label()
        Me.Score4Label = New System.Windows.Forms.Label()
        Me.Score3Label = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PlayerName3Label = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PlayerName4Label = New System.Windows.Forms.Label()
        Me.PlayerName5Label = New System.Windows.Forms.Label()
        Me.Score5Label = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Score7Label = New System.Windows.Forms.Label()
        Me.PlayerName6Label = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PlayerName7Label = New System.Windows.Forms.Label()
        Me.PlayerName8Label = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Score8Label = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Score6Label = New System.Windows.Forms.Label()
        Me.PlayerName9Label = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Score9Label = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Score10Label = New System.Windows.Forms.Label()
        Me.PlayerName10Label = New System.Windows.Forms.Label()
        Me.modoru = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PlayerName1Label
        '
        Me.PlayerName1Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName1Label.Location = New System.Drawing.Point(72, 48)
        Me.PlayerName1Label.Name = "PlayerName1Label"
        Me.PlayerName1Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName1Label.TabIndex = 0
        Me.PlayerName1Label.Text = "１２３４５６７８９０"
        Me.PlayerName1Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "１"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "順位"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(72, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "プレイヤー"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(232, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 24)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "得点"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Score1Label
        '
        Me.Score1Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score1Label.Location = New System.Drawing.Point(240, 48)
        Me.Score1Label.Name = "Score1Label"
        Me.Score1Label.Size = New System.Drawing.Size(176, 24)
        Me.Score1Label.TabIndex = 0
        Me.Score1Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(400, 4)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Label7"
        '
        'Score2Label
        '
        Me.Score2Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score2Label.Location = New System.Drawing.Point(240, 80)
        Me.Score2Label.Name = "Score2Label"
        Me.Score2Label.Size = New System.Drawing.Size(176, 24)
        Me.Score2Label.TabIndex = 0
        Me.Score2Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 24)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "２"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayerName2Label
        '
        Me.PlayerName2Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName2Label.Location = New System.Drawing.Point(72, 80)
        Me.PlayerName2Label.Name = "PlayerName2Label"
        Me.PlayerName2Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName2Label.TabIndex = 0
        Me.PlayerName2Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Score4Label
        '
        Me.Score4Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score4Label.Location = New System.Drawing.Point(240, 144)
        Me.Score4Label.Name = "Score4Label"
        Me.Score4Label.Size = New System.Drawing.Size(176, 24)
        Me.Score4Label.TabIndex = 0
        Me.Score4Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Score3Label
        '
        Me.Score3Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score3Label.Location = New System.Drawing.Point(240, 112)
        Me.Score3Label.Name = "Score3Label"
        Me.Score3Label.Size = New System.Drawing.Size(176, 24)
        Me.Score3Label.TabIndex = 0
        Me.Score3Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "３"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayerName3Label
        '
        Me.PlayerName3Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName3Label.Location = New System.Drawing.Point(72, 112)
        Me.PlayerName3Label.Name = "PlayerName3Label"
        Me.PlayerName3Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName3Label.TabIndex = 0
        Me.PlayerName3Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 24)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "４"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayerName4Label
        '
        Me.PlayerName4Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName4Label.Location = New System.Drawing.Point(72, 144)
        Me.PlayerName4Label.Name = "PlayerName4Label"
        Me.PlayerName4Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName4Label.TabIndex = 0
        Me.PlayerName4Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PlayerName5Label
        '
        Me.PlayerName5Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName5Label.Location = New System.Drawing.Point(72, 176)
        Me.PlayerName5Label.Name = "PlayerName5Label"
        Me.PlayerName5Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName5Label.TabIndex = 0
        Me.PlayerName5Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Score5Label
        '
        Me.Score5Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score5Label.Location = New System.Drawing.Point(240, 176)
        Me.Score5Label.Name = "Score5Label"
        Me.Score5Label.Size = New System.Drawing.Size(176, 24)
        Me.Score5Label.TabIndex = 0
        Me.Score5Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 240)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 24)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "７"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Score7Label
        '
        Me.Score7Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score7Label.Location = New System.Drawing.Point(240, 240)
        Me.Score7Label.Name = "Score7Label"
        Me.Score7Label.Size = New System.Drawing.Size(176, 24)
        Me.Score7Label.TabIndex = 0
        Me.Score7Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PlayerName6Label
        '
        Me.PlayerName6Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName6Label.Location = New System.Drawing.Point(72, 208)
        Me.PlayerName6Label.Name = "PlayerName6Label"
        Me.PlayerName6Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName6Label.TabIndex = 0
        Me.PlayerName6Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 24)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "６"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PlayerName7Label
        '
        Me.PlayerName7Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName7Label.Location = New System.Drawing.Point(72, 240)
        Me.PlayerName7Label.Name = "PlayerName7Label"
        Me.PlayerName7Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName7Label.TabIndex = 0
        Me.PlayerName7Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PlayerName8Label
        '
        Me.PlayerName8Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName8Label.Location = New System.Drawing.Point(72, 272)
        Me.PlayerName8Label.Name = "PlayerName8Label"
        Me.PlayerName8Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName8Label.TabIndex = 0
        Me.PlayerName8Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 272)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 24)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "８"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Score8Label
        '
        Me.Score8Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score8Label.Location = New System.Drawing.Point(240, 272)
        Me.Score8Label.Name = "Score8Label"
        Me.Score8Label.Size = New System.Drawing.Size(176, 24)
        Me.Score8Label.TabIndex = 0
        Me.Score8Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 176)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 24)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "５"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Score6Label
        '
        Me.Score6Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score6Label.Location = New System.Drawing.Point(240, 208)
        Me.Score6Label.Name = "Score6Label"
        Me.Score6Label.Size = New System.Drawing.Size(176, 24)
        Me.Score6Label.TabIndex = 0
        Me.Score6Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PlayerName9Label
        '
        Me.PlayerName9Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName9Label.Location = New System.Drawing.Point(72, 304)
        Me.PlayerName9Label.Name = "PlayerName9Label"
        Me.PlayerName9Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName9Label.TabIndex = 0
        Me.PlayerName9Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 304)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 24)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "９"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Score9Label
        '
        Me.Score9Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score9Label.Location = New System.Drawing.Point(240, 304)
        Me.Score9Label.Name = "Score9Label"
        Me.Score9Label.Size = New System.Drawing.Size(176, 24)
        Me.Score9Label.TabIndex = 0
        Me.Score9Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 336)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 24)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "１０"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Score10Label
        '
        Me.Score10Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Score10Label.Location = New System.Drawing.Point(240, 336)
        Me.Score10Label.Name = "Score10Label"
        Me.Score10Label.Size = New System.Drawing.Size(176, 24)
        Me.Score10Label.TabIndex = 0
        Me.Score10Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PlayerName10Label
        '
        Me.PlayerName10Label.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PlayerName10Label.Location = New System.Drawing.Point(72, 336)
        Me.PlayerName10Label.Name = "PlayerName10Label"
        Me.PlayerName10Label.Size = New System.Drawing.Size(160, 24)
        Me.PlayerName10Label.TabIndex = 0
        Me.PlayerName10Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'modoru
        '
        Me.modoru.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.modoru.Location = New System.Drawing.Point(160, 368)
        Me.modoru.Name = "modoru"
        Me.modoru.Size = New System.Drawing.Size(96, 32)
        Me.modoru.TabIndex = 2
        Me.modoru.Text = "戻　る"
        '
        'Form2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(418, 413)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.modoru, Me.Label7, Me.PlayerName1Label, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Score1Label, Me.Score2Label, Me.Label9, Me.PlayerName2Label, Me.Score4Label, Me.Score3Label, Me.Label13, Me.PlayerName3Label, Me.Label15, Me.PlayerName4Label, Me.PlayerName5Label, Me.Score5Label, Me.Label19, Me.Score7Label, Me.PlayerName6Label, Me.Label22, Me.PlayerName7Label, Me.PlayerName8Label, Me.Label25, Me.Score8Label, Me.Label27, Me.Score6Label, Me.PlayerName9Label, Me.Label30, Me.Score9Label, Me.Label32, Me.Score10Label, Me.PlayerName10Label})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ハイスコア"
        Me.ResumeLayout(False)

    End Sub
End Class
