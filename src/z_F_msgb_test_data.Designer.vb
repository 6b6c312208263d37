<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_msgb_test_data
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(z_F_msgb_test_data))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CB_Clickless = New System.Windows.Forms.CheckBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.RB_Clickless_hu = New System.Windows.Forms.RadioButton()
        Me.RB_Clickless_hs = New System.Windows.Forms.RadioButton()
        Me.RB_Clickless_mu = New System.Windows.Forms.RadioButton()
        Me.RB_Clickless_ms = New System.Windows.Forms.RadioButton()
        Me.RB_Clickless_c = New System.Windows.Forms.RadioButton()
        Me.TB_Clickless_tim = New System.Windows.Forms.TextBox()
        Me.B_Clickless_ts = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CB_Click = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CB_Clickless_bn = New System.Windows.Forms.CheckBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button17 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(73, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 35)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(134, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 35)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(195, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 35)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(256, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 35)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(73, 78)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 35)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(134, 78)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 35)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(195, 78)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 35)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(256, 78)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 35)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(73, 131)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(60, 35)
        Me.Button9.TabIndex = 11
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(134, 131)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 35)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(195, 131)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 35)
        Me.Button11.TabIndex = 9
        Me.Button11.Text = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(256, 131)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 35)
        Me.Button12.TabIndex = 8
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "ボタン1個"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "ボタン2個"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "ボタン3個"
        '
        'CB_Clickless
        '
        Me.CB_Clickless.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Clickless.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CB_Clickless.Location = New System.Drawing.Point(23, 18)
        Me.CB_Clickless.Name = "CB_Clickless"
        Me.CB_Clickless.Size = New System.Drawing.Size(386, 64)
        Me.CB_Clickless.TabIndex = 15
        Me.CB_Clickless.Text = "【無駄を確認したい方】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックをすると、普通のメッセージ表示になります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（禁止ワード" & _
            "　：　普通のメッセージの方がいいじゃん！）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.CB_Clickless, "チェックを外すと一般的なmsgboxになります。違いは。")
        Me.CB_Clickless.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(256, 183)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(60, 35)
        Me.Button13.TabIndex = 16
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'RB_Clickless_hu
        '
        Me.RB_Clickless_hu.AutoSize = True
        Me.RB_Clickless_hu.Location = New System.Drawing.Point(32, 18)
        Me.RB_Clickless_hu.Name = "RB_Clickless_hu"
        Me.RB_Clickless_hu.Size = New System.Drawing.Size(45, 15)
        Me.RB_Clickless_hu.TabIndex = 22
        Me.RB_Clickless_hu.TabStop = True
        Me.RB_Clickless_hu.Text = "左上"
        Me.ToolTip1.SetToolTip(Me.RB_Clickless_hu, "msgboxを必ず左上に表示します")
        Me.RB_Clickless_hu.UseVisualStyleBackColor = True
        '
        'RB_Clickless_hs
        '
        Me.RB_Clickless_hs.AutoSize = True
        Me.RB_Clickless_hs.Location = New System.Drawing.Point(32, 61)
        Me.RB_Clickless_hs.Name = "RB_Clickless_hs"
        Me.RB_Clickless_hs.Size = New System.Drawing.Size(45, 15)
        Me.RB_Clickless_hs.TabIndex = 23
        Me.RB_Clickless_hs.TabStop = True
        Me.RB_Clickless_hs.Text = "左下"
        Me.ToolTip1.SetToolTip(Me.RB_Clickless_hs, "msgboxを必ず左下に表示します")
        Me.RB_Clickless_hs.UseVisualStyleBackColor = True
        '
        'RB_Clickless_mu
        '
        Me.RB_Clickless_mu.AutoSize = True
        Me.RB_Clickless_mu.Location = New System.Drawing.Point(101, 18)
        Me.RB_Clickless_mu.Name = "RB_Clickless_mu"
        Me.RB_Clickless_mu.Size = New System.Drawing.Size(45, 15)
        Me.RB_Clickless_mu.TabIndex = 24
        Me.RB_Clickless_mu.TabStop = True
        Me.RB_Clickless_mu.Text = "右上"
        Me.ToolTip1.SetToolTip(Me.RB_Clickless_mu, "msgboxを必ず右上に表示します")
        Me.RB_Clickless_mu.UseVisualStyleBackColor = True
        '
        'RB_Clickless_ms
        '
        Me.RB_Clickless_ms.AutoSize = True
        Me.RB_Clickless_ms.Location = New System.Drawing.Point(101, 61)
        Me.RB_Clickless_ms.Name = "RB_Clickless_ms"
        Me.RB_Clickless_ms.Size = New System.Drawing.Size(45, 15)
        Me.RB_Clickless_ms.TabIndex = 25
        Me.RB_Clickless_ms.TabStop = True
        Me.RB_Clickless_ms.Text = "右下"
        Me.ToolTip1.SetToolTip(Me.RB_Clickless_ms, "msgboxを必ず右下に表示します")
        Me.RB_Clickless_ms.UseVisualStyleBackColor = True
        '
        'RB_Clickless_c
        '
        Me.RB_Clickless_c.AutoSize = True
        Me.RB_Clickless_c.Location = New System.Drawing.Point(66, 40)
        Me.RB_Clickless_c.Name = "RB_Clickless_c"
        Me.RB_Clickless_c.Size = New System.Drawing.Size(85, 15)
        Me.RB_Clickless_c.TabIndex = 26
        Me.RB_Clickless_c.TabStop = True
        Me.RB_Clickless_c.Text = "カーソル位置"
        Me.ToolTip1.SetToolTip(Me.RB_Clickless_c, "現在いるカーソルの位置付近にmsgboxを表示します")
        Me.RB_Clickless_c.UseVisualStyleBackColor = True
        '
        'TB_Clickless_tim
        '
        Me.TB_Clickless_tim.Location = New System.Drawing.Point(44, 57)
        Me.TB_Clickless_tim.Name = "TB_Clickless_tim"
        Me.TB_Clickless_tim.Size = New System.Drawing.Size(74, 18)
        Me.TB_Clickless_tim.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.TB_Clickless_tim, "メッセージが表示されて、人がこれを認識して、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "マウスカーソルの移動をストップさせるまでの時間以上" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "とする必要があります。")
        '
        'B_Clickless_ts
        '
        Me.B_Clickless_ts.Location = New System.Drawing.Point(124, 57)
        Me.B_Clickless_ts.Name = "B_Clickless_ts"
        Me.B_Clickless_ts.Size = New System.Drawing.Size(40, 22)
        Me.B_Clickless_ts.TabIndex = 28
        Me.B_Clickless_ts.Text = "set"
        Me.B_Clickless_ts.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CB_Click)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.CB_Clickless_bn)
        Me.GroupBox1.Controls.Add(Me.CB_Clickless)
        Me.GroupBox1.Location = New System.Drawing.Point(369, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(423, 266)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "クリックレス設定"
        '
        'CB_Click
        '
        Me.CB_Click.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_Click.Location = New System.Drawing.Point(23, 88)
        Me.CB_Click.Name = "CB_Click"
        Me.CB_Click.Size = New System.Drawing.Size(380, 36)
        Me.CB_Click.TabIndex = 33
        Me.CB_Click.Text = "クリックレスのメッセージフォームを使用するがクリックが必要とする。(メッセージの統一、メッセージの最前面表示)"
        Me.CB_Click.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.TB_Clickless_tim)
        Me.GroupBox4.Controls.Add(Me.B_Clickless_ts)
        Me.GroupBox4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(212, 139)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(197, 94)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ボタンが有効になるまでの時間"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 29)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "（1000=1秒）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(現状適当にmax,main処理してます)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RB_Clickless_hu)
        Me.GroupBox3.Controls.Add(Me.RB_Clickless_ms)
        Me.GroupBox3.Controls.Add(Me.RB_Clickless_c)
        Me.GroupBox3.Controls.Add(Me.RB_Clickless_mu)
        Me.GroupBox3.Controls.Add(Me.RB_Clickless_hs)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 139)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(186, 94)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "MSG表示位置による誤操作防止"
        '
        'CB_Clickless_bn
        '
        Me.CB_Clickless_bn.AutoSize = True
        Me.CB_Clickless_bn.Location = New System.Drawing.Point(23, 239)
        Me.CB_Clickless_bn.Name = "CB_Clickless_bn"
        Me.CB_Clickless_bn.Size = New System.Drawing.Size(123, 16)
        Me.CB_Clickless_bn.TabIndex = 29
        Me.CB_Clickless_bn.Text = "ボタン名を　指定する" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CB_Clickless_bn.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button15.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button15.Location = New System.Drawing.Point(115, 320)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(165, 27)
        Me.Button15.TabIndex = 30
        Me.Button15.Text = "とじる"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label7.Location = New System.Drawing.Point(12, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(258, 15)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "クリック数オーバー防止プロジェクト！"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(307, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(247, 24)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "無駄なクリックはやめよう！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "無駄なクリックをさせない、指にやさしいプログラム作り"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button16.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button16.Location = New System.Drawing.Point(62, 320)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(47, 26)
        Me.Button16.TabIndex = 34
        Me.Button16.Text = "意味"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(332, 233)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "クリックレステスト"
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button14.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button14.Location = New System.Drawing.Point(10, 319)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(46, 27)
        Me.Button14.TabIndex = 36
        Me.Button14.Text = "CM"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button17.Location = New System.Drawing.Point(644, 320)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(147, 27)
        Me.Button17.TabIndex = 37
        Me.Button17.Text = "ゆるゆる度チェック"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'z_F_msgb_test_data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 359)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "z_F_msgb_test_data"
        Me.Text = "Clickless Test Demo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CB_Clickless As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents RB_Clickless_hu As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Clickless_hs As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Clickless_mu As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Clickless_ms As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Clickless_c As System.Windows.Forms.RadioButton
    Friend WithEvents TB_Clickless_tim As System.Windows.Forms.TextBox
    Friend WithEvents B_Clickless_ts As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents CB_Clickless_bn As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CB_Click As System.Windows.Forms.CheckBox
End Class
