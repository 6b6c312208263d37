<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_ACB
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
        Me.LB_cb = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CB_inc = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.B_fdata_sel = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.B_start = New System.Windows.Forms.Button()
        Me.B_stop = New System.Windows.Forms.Button()
        Me.B_past = New System.Windows.Forms.Button()
        Me.T_mouse_leave = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CB_KIND = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.R_harituke = New System.Windows.Forms.RadioButton()
        Me.R_ctrl = New System.Windows.Forms.RadioButton()
        Me.R_shift = New System.Windows.Forms.RadioButton()
        Me.T_handle = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_past_win = New System.Windows.Forms.Label()
        Me.B_CBRe = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB_cb
        '
        Me.LB_cb.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LB_cb.FormattingEnabled = True
        Me.LB_cb.HorizontalScrollbar = True
        Me.LB_cb.ItemHeight = 12
        Me.LB_cb.Location = New System.Drawing.Point(8, 40)
        Me.LB_cb.Name = "LB_cb"
        Me.LB_cb.Size = New System.Drawing.Size(675, 76)
        Me.LB_cb.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(494, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "***"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(562, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 20)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "再読込"
        Me.ToolTip1.SetToolTip(Me.Button1, "クリップボードを読み直しファイルの読み直しをおこないます。")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CB_inc
        '
        Me.CB_inc.AutoSize = True
        Me.CB_inc.Location = New System.Drawing.Point(234, 28)
        Me.CB_inc.Name = "CB_inc"
        Me.CB_inc.Size = New System.Drawing.Size(146, 16)
        Me.CB_inc.TabIndex = 1
        Me.CB_inc.Text = "次の項目に自動移行する"
        Me.ToolTip1.SetToolTip(Me.CB_inc, "貼付実行後に次の項目を貼付対象とする")
        Me.CB_inc.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(234, 65)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "CB clear"
        Me.ToolTip1.SetToolTip(Me.Button2, "クリップボードをクリアします。")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'B_fdata_sel
        '
        Me.B_fdata_sel.Location = New System.Drawing.Point(539, 12)
        Me.B_fdata_sel.Name = "B_fdata_sel"
        Me.B_fdata_sel.Size = New System.Drawing.Size(17, 21)
        Me.B_fdata_sel.TabIndex = 7
        Me.B_fdata_sel.Text = "...."
        Me.ToolTip1.SetToolTip(Me.B_fdata_sel, "リストのフォルダを開きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキストファイルの追加、テキストファイルの編集を行っ" & _
        "て下さい。")
        Me.B_fdata_sel.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(604, 100)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(89, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.Button3, "クリップボードをクリアします。")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'B_start
        '
        Me.B_start.Location = New System.Drawing.Point(8, 6)
        Me.B_start.Name = "B_start"
        Me.B_start.Size = New System.Drawing.Size(103, 21)
        Me.B_start.TabIndex = 4
        Me.B_start.Text = "start"
        Me.B_start.UseVisualStyleBackColor = True
        '
        'B_stop
        '
        Me.B_stop.Location = New System.Drawing.Point(117, 6)
        Me.B_stop.Name = "B_stop"
        Me.B_stop.Size = New System.Drawing.Size(103, 21)
        Me.B_stop.TabIndex = 4
        Me.B_stop.Text = "stop"
        Me.B_stop.UseVisualStyleBackColor = True
        '
        'B_past
        '
        Me.B_past.Location = New System.Drawing.Point(226, 6)
        Me.B_past.Name = "B_past"
        Me.B_past.Size = New System.Drawing.Size(153, 30)
        Me.B_past.TabIndex = 5
        Me.B_past.Text = "貼付"
        Me.B_past.UseVisualStyleBackColor = False
        '
        'T_mouse_leave
        '
        Me.T_mouse_leave.Interval = 500
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 31)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(707, 155)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.B_CBRe)
        Me.TabPage1.Controls.Add(Me.B_fdata_sel)
        Me.TabPage1.Controls.Add(Me.CB_KIND)
        Me.TabPage1.Controls.Add(Me.LB_cb)
        Me.TabPage1.Controls.Add(Me.B_past)
        Me.TabPage1.Controls.Add(Me.B_stop)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.B_start)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(699, 129)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "main"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CB_KIND
        '
        Me.CB_KIND.FormattingEnabled = True
        Me.CB_KIND.Location = New System.Drawing.Point(385, 12)
        Me.CB_KIND.Name = "CB_KIND"
        Me.CB_KIND.Size = New System.Drawing.Size(148, 20)
        Me.CB_KIND.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.CB_inc)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(699, 129)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "set"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.R_harituke)
        Me.GroupBox1.Controls.Add(Me.R_ctrl)
        Me.GroupBox1.Controls.Add(Me.R_shift)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(188, 93)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "貼付実行キー"
        Me.GroupBox1.Visible = False
        '
        'R_harituke
        '
        Me.R_harituke.AutoSize = True
        Me.R_harituke.Location = New System.Drawing.Point(20, 18)
        Me.R_harituke.Name = "R_harituke"
        Me.R_harituke.Size = New System.Drawing.Size(106, 16)
        Me.R_harituke.TabIndex = 2
        Me.R_harituke.TabStop = True
        Me.R_harituke.Text = "貼付ボタン(通過)"
        Me.R_harituke.UseVisualStyleBackColor = True
        Me.R_harituke.Visible = False
        '
        'R_ctrl
        '
        Me.R_ctrl.AutoSize = True
        Me.R_ctrl.Location = New System.Drawing.Point(20, 40)
        Me.R_ctrl.Name = "R_ctrl"
        Me.R_ctrl.Size = New System.Drawing.Size(40, 16)
        Me.R_ctrl.TabIndex = 1
        Me.R_ctrl.TabStop = True
        Me.R_ctrl.Text = "ctrl"
        Me.R_ctrl.UseVisualStyleBackColor = True
        Me.R_ctrl.Visible = False
        '
        'R_shift
        '
        Me.R_shift.AutoSize = True
        Me.R_shift.Location = New System.Drawing.Point(20, 62)
        Me.R_shift.Name = "R_shift"
        Me.R_shift.Size = New System.Drawing.Size(46, 16)
        Me.R_shift.TabIndex = 1
        Me.R_shift.TabStop = True
        Me.R_shift.Text = "shift"
        Me.R_shift.UseVisualStyleBackColor = True
        Me.R_shift.Visible = False
        '
        'T_handle
        '
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "貼付window　："
        '
        'L_past_win
        '
        Me.L_past_win.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_past_win.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.L_past_win.Location = New System.Drawing.Point(110, 9)
        Me.L_past_win.Name = "L_past_win"
        Me.L_past_win.Size = New System.Drawing.Size(353, 19)
        Me.L_past_win.TabIndex = 8
        Me.L_past_win.Text = "***"
        '
        'B_CBRe
        '
        Me.B_CBRe.Location = New System.Drawing.Point(645, 12)
        Me.B_CBRe.Name = "B_CBRe"
        Me.B_CBRe.Size = New System.Drawing.Size(38, 20)
        Me.B_CBRe.TabIndex = 8
        Me.B_CBRe.Text = "CB Re"
        Me.ToolTip1.SetToolTip(Me.B_CBRe, "現在クリップボードの内容再読込" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(クリップボードモード選択時有効)")
        Me.B_CBRe.UseVisualStyleBackColor = True
        '
        'F_ACB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 193)
        Me.Controls.Add(Me.L_past_win)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "F_ACB"
        Me.Text = "Auto_Paste"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB_cb As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_start As System.Windows.Forms.Button
    Friend WithEvents B_stop As System.Windows.Forms.Button
    Friend WithEvents B_past As System.Windows.Forms.Button
    Friend WithEvents T_mouse_leave As System.Windows.Forms.Timer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents R_ctrl As System.Windows.Forms.RadioButton
    Friend WithEvents R_shift As System.Windows.Forms.RadioButton
    Friend WithEvents R_harituke As System.Windows.Forms.RadioButton
    Friend WithEvents CB_inc As System.Windows.Forms.CheckBox
    Friend WithEvents CB_KIND As System.Windows.Forms.ComboBox
    Friend WithEvents T_handle As System.Windows.Forms.Timer
    Friend WithEvents B_fdata_sel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_past_win As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents B_CBRe As System.Windows.Forms.Button

End Class
