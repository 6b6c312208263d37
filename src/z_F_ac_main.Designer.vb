<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_ac_main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(z_F_ac_main))
        Me.B_ac_set = New System.Windows.Forms.Button
        Me.CB_acstop = New System.Windows.Forms.CheckBox
        Me.BT_ME = New System.Windows.Forms.Button
        Me.CB_AC = New System.Windows.Forms.ComboBox
        Me.sfdCsvFile = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.B_gr_n = New System.Windows.Forms.Button
        Me.B_gr_na = New System.Windows.Forms.Button
        Me.BT_OK = New System.Windows.Forms.Button
        Me.L_msg = New System.Windows.Forms.Label
        Me.B_ac_can = New System.Windows.Forms.Button
        Me.L_gr_n = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CB_ini = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.L_gr_na = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'B_ac_set
        '
        Me.B_ac_set.BackColor = System.Drawing.SystemColors.Control
        Me.B_ac_set.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ac_set.Location = New System.Drawing.Point(298, 102)
        Me.B_ac_set.Name = "B_ac_set"
        Me.B_ac_set.Size = New System.Drawing.Size(86, 26)
        Me.B_ac_set.TabIndex = 9
        Me.B_ac_set.Text = "設定"
        Me.B_ac_set.UseVisualStyleBackColor = False
        '
        'CB_acstop
        '
        Me.CB_acstop.AutoSize = True
        Me.CB_acstop.Location = New System.Drawing.Point(277, 160)
        Me.CB_acstop.Name = "CB_acstop"
        Me.CB_acstop.Size = New System.Drawing.Size(150, 16)
        Me.CB_acstop.TabIndex = 28
        Me.CB_acstop.Text = "オートコンプリート一時無視"
        Me.ToolTip1.SetToolTip(Me.CB_acstop, "オートコンプリート機能を一時的に停止します")
        Me.CB_acstop.UseVisualStyleBackColor = True
        '
        'BT_ME
        '
        Me.BT_ME.Location = New System.Drawing.Point(13, 135)
        Me.BT_ME.Name = "BT_ME"
        Me.BT_ME.Size = New System.Drawing.Size(15, 19)
        Me.BT_ME.TabIndex = 29
        Me.BT_ME.Text = "Set"
        Me.ToolTip1.SetToolTip(Me.BT_ME, "環境設定を行います")
        Me.BT_ME.UseVisualStyleBackColor = True
        '
        'CB_AC
        '
        Me.CB_AC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_AC.FormattingEnabled = True
        Me.CB_AC.Location = New System.Drawing.Point(60, 130)
        Me.CB_AC.Name = "CB_AC"
        Me.CB_AC.Size = New System.Drawing.Size(367, 24)
        Me.CB_AC.TabIndex = 26
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(39, 135)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(15, 19)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.Button1, "履歴データの編集を行います")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'B_gr_n
        '
        Me.B_gr_n.Location = New System.Drawing.Point(12, 77)
        Me.B_gr_n.Name = "B_gr_n"
        Me.B_gr_n.Size = New System.Drawing.Size(42, 19)
        Me.B_gr_n.TabIndex = 34
        Me.B_gr_n.Text = "選択"
        Me.ToolTip1.SetToolTip(Me.B_gr_n, "履歴選択を行います")
        Me.B_gr_n.UseVisualStyleBackColor = True
        '
        'B_gr_na
        '
        Me.B_gr_na.Location = New System.Drawing.Point(12, 107)
        Me.B_gr_na.Name = "B_gr_na"
        Me.B_gr_na.Size = New System.Drawing.Size(42, 19)
        Me.B_gr_na.TabIndex = 40
        Me.B_gr_na.Text = "編集"
        Me.ToolTip1.SetToolTip(Me.B_gr_na, "履歴名追加、名称編集を行います")
        Me.B_gr_na.UseVisualStyleBackColor = True
        '
        'BT_OK
        '
        Me.BT_OK.Location = New System.Drawing.Point(73, 160)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(46, 24)
        Me.BT_OK.TabIndex = 30
        Me.BT_OK.Text = "チェック(表示のみ)"
        Me.BT_OK.UseVisualStyleBackColor = True
        Me.BT_OK.Visible = False
        '
        'L_msg
        '
        Me.L_msg.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_msg.Location = New System.Drawing.Point(12, 9)
        Me.L_msg.Name = "L_msg"
        Me.L_msg.Size = New System.Drawing.Size(415, 56)
        Me.L_msg.TabIndex = 32
        Me.L_msg.Text = "選択または入力して下さい。"
        '
        'B_ac_can
        '
        Me.B_ac_can.BackColor = System.Drawing.SystemColors.Control
        Me.B_ac_can.Location = New System.Drawing.Point(298, 73)
        Me.B_ac_can.Name = "B_ac_can"
        Me.B_ac_can.Size = New System.Drawing.Size(86, 26)
        Me.B_ac_can.TabIndex = 33
        Me.B_ac_can.Text = "キャンセル"
        Me.B_ac_can.UseVisualStyleBackColor = False
        '
        'L_gr_n
        '
        Me.L_gr_n.Location = New System.Drawing.Point(110, 80)
        Me.L_gr_n.Name = "L_gr_n"
        Me.L_gr_n.Size = New System.Drawing.Size(50, 16)
        Me.L_gr_n.TabIndex = 35
        Me.L_gr_n.Text = "No."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(60, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "No."
        '
        'CB_ini
        '
        Me.CB_ini.AutoSize = True
        Me.CB_ini.Location = New System.Drawing.Point(125, 165)
        Me.CB_ini.Name = "CB_ini"
        Me.CB_ini.Size = New System.Drawing.Size(82, 16)
        Me.CB_ini.TabIndex = 37
        Me.CB_ini.Text = "CheckBox1"
        Me.CB_ini.UseVisualStyleBackColor = True
        Me.CB_ini.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'L_gr_na
        '
        Me.L_gr_na.Location = New System.Drawing.Point(110, 110)
        Me.L_gr_na.Name = "L_gr_na"
        Me.L_gr_na.Size = New System.Drawing.Size(106, 16)
        Me.L_gr_na.TabIndex = 38
        Me.L_gr_na.Text = "Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(58, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Name"
        '
        'z_F_ac_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 196)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_gr_na)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.L_gr_na)
        Me.Controls.Add(Me.CB_ini)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.L_gr_n)
        Me.Controls.Add(Me.B_gr_n)
        Me.Controls.Add(Me.B_ac_can)
        Me.Controls.Add(Me.L_msg)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.CB_acstop)
        Me.Controls.Add(Me.BT_ME)
        Me.Controls.Add(Me.CB_AC)
        Me.Controls.Add(Me.B_ac_set)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_ac_main"
        Me.Text = "Exact　Auto Complete   Ver. 1.0.0.8"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B_ac_set As System.Windows.Forms.Button
    Friend WithEvents sfdCsvFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CB_acstop As System.Windows.Forms.CheckBox
    Friend WithEvents BT_ME As System.Windows.Forms.Button
    Friend WithEvents CB_AC As System.Windows.Forms.ComboBox
    Friend WithEvents BT_OK As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents L_msg As System.Windows.Forms.Label
    Friend WithEvents B_ac_can As System.Windows.Forms.Button
    Friend WithEvents B_gr_n As System.Windows.Forms.Button
    Friend WithEvents L_gr_n As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_ini As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents L_gr_na As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents B_gr_na As System.Windows.Forms.Button

End Class
