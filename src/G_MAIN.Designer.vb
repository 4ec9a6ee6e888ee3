<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class G_MAIN
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(G_MAIN))
        Me.lbl_info1 = New System.Windows.Forms.Label()
        Me.Lbl_Nengo = New System.Windows.Forms.Label()
        Me.lbl_Gannen = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_info2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd_ok = New System.Windows.Forms.Button()
        Me.cmd_cancel = New System.Windows.Forms.Button()
        Me.lbl_wareki = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pic_Reiwa = New System.Windows.Forms.PictureBox()
        Me.Pic_Heisei = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Reiwa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Heisei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_info1
        '
        Me.lbl_info1.AutoEllipsis = True
        Me.lbl_info1.AutoSize = True
        Me.lbl_info1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_info1.Location = New System.Drawing.Point(24, 265)
        Me.lbl_info1.Name = "lbl_info1"
        Me.lbl_info1.Size = New System.Drawing.Size(282, 11)
        Me.lbl_info1.TabIndex = 0
        Me.lbl_info1.Text = "※ご注意：Officeの新年号、元年表示の設定はここでは行えません。"
        '
        'Lbl_Nengo
        '
        Me.Lbl_Nengo.AutoEllipsis = True
        Me.Lbl_Nengo.AutoSize = True
        Me.Lbl_Nengo.ForeColor = System.Drawing.Color.Blue
        Me.Lbl_Nengo.Location = New System.Drawing.Point(24, 60)
        Me.Lbl_Nengo.Name = "Lbl_Nengo"
        Me.Lbl_Nengo.Size = New System.Drawing.Size(62, 12)
        Me.Lbl_Nengo.TabIndex = 1
        Me.Lbl_Nengo.Text = "年号を表示"
        '
        'lbl_Gannen
        '
        Me.lbl_Gannen.AutoEllipsis = True
        Me.lbl_Gannen.AutoSize = True
        Me.lbl_Gannen.Location = New System.Drawing.Point(24, 90)
        Me.lbl_Gannen.Name = "lbl_Gannen"
        Me.lbl_Gannen.Size = New System.Drawing.Size(29, 12)
        Me.lbl_Gannen.TabIndex = 2
        Me.lbl_Gannen.Text = "元年"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(29, 32)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(65, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "令和1年"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(29, 65)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(71, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "令和元年"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(49, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(348, 102)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "令和1年、令和元年　表示したいほうを選択してください。"
        '
        'lbl_info2
        '
        Me.lbl_info2.AutoEllipsis = True
        Me.lbl_info2.AutoSize = True
        Me.lbl_info2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_info2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_info2.ForeColor = System.Drawing.Color.Blue
        Me.lbl_info2.Location = New System.Drawing.Point(57, 236)
        Me.lbl_info2.Name = "lbl_info2"
        Me.lbl_info2.Size = New System.Drawing.Size(213, 12)
        Me.lbl_info2.TabIndex = 3
        Me.lbl_info2.Text = "ご希望の場合はこちらからお申込みください。"
        Me.ToolTip1.SetToolTip(Me.lbl_info2, "クリックしますと、当社のホームページが表示されます。")
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(47, 223)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "※元年、1年の切り替えは有料版でご利用いただけます。"
        '
        'cmd_ok
        '
        Me.cmd_ok.Enabled = False
        Me.cmd_ok.Location = New System.Drawing.Point(231, 295)
        Me.cmd_ok.Name = "cmd_ok"
        Me.cmd_ok.Size = New System.Drawing.Size(90, 23)
        Me.cmd_ok.TabIndex = 2
        Me.cmd_ok.Text = "OK (保存)"
        Me.ToolTip1.SetToolTip(Me.cmd_ok, "指定された新年号の1年目の表示内容を登録します。")
        Me.cmd_ok.UseVisualStyleBackColor = True
        '
        'cmd_cancel
        '
        Me.cmd_cancel.Location = New System.Drawing.Point(336, 295)
        Me.cmd_cancel.Name = "cmd_cancel"
        Me.cmd_cancel.Size = New System.Drawing.Size(90, 23)
        Me.cmd_cancel.TabIndex = 3
        Me.cmd_cancel.Text = "終了"
        Me.cmd_cancel.UseVisualStyleBackColor = True
        '
        'lbl_wareki
        '
        Me.lbl_wareki.AutoSize = True
        Me.lbl_wareki.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_wareki.Location = New System.Drawing.Point(101, 9)
        Me.lbl_wareki.Name = "lbl_wareki"
        Me.lbl_wareki.Size = New System.Drawing.Size(115, 13)
        Me.lbl_wareki.TabIndex = 9
        Me.lbl_wareki.Text = "令和元年1月22日"
        Me.lbl_wareki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 295)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(153, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'Pic_Reiwa
        '
        Me.Pic_Reiwa.Image = CType(resources.GetObject("Pic_Reiwa.Image"), System.Drawing.Image)
        Me.Pic_Reiwa.Location = New System.Drawing.Point(321, 30)
        Me.Pic_Reiwa.Name = "Pic_Reiwa"
        Me.Pic_Reiwa.Size = New System.Drawing.Size(76, 72)
        Me.Pic_Reiwa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Reiwa.TabIndex = 11
        Me.Pic_Reiwa.TabStop = False
        '
        'Pic_Heisei
        '
        Me.Pic_Heisei.Image = CType(resources.GetObject("Pic_Heisei.Image"), System.Drawing.Image)
        Me.Pic_Heisei.Location = New System.Drawing.Point(321, 30)
        Me.Pic_Heisei.Name = "Pic_Heisei"
        Me.Pic_Heisei.Size = New System.Drawing.Size(76, 72)
        Me.Pic_Heisei.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_Heisei.TabIndex = 12
        Me.Pic_Heisei.TabStop = False
        '
        'G_MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(438, 336)
        Me.Controls.Add(Me.Pic_Heisei)
        Me.Controls.Add(Me.Pic_Reiwa)
        Me.Controls.Add(Me.lbl_info2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_wareki)
        Me.Controls.Add(Me.cmd_cancel)
        Me.Controls.Add(Me.cmd_ok)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl_Gannen)
        Me.Controls.Add(Me.Lbl_Nengo)
        Me.Controls.Add(Me.lbl_info1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "G_MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "新元号・元年表示確認ツール"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Reiwa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Heisei, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_info1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Nengo As System.Windows.Forms.Label
    Friend WithEvents lbl_Gannen As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_ok As System.Windows.Forms.Button
    Friend WithEvents cmd_cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_wareki As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_info2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Pic_Reiwa As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Heisei As System.Windows.Forms.PictureBox

End Class
