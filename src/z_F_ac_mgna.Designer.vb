<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_ac_mgna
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(z_F_ac_mgna))
        Me.LB_grname = New System.Windows.Forms.ListBox()
        Me.TB_sel = New System.Windows.Forms.TextBox()
        Me.B_set = New System.Windows.Forms.Button()
        Me.B_save = New System.Windows.Forms.Button()
        Me.B_can = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CB_INI = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB_grname
        '
        Me.LB_grname.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_grname.FormattingEnabled = True
        Me.LB_grname.ItemHeight = 12
        Me.LB_grname.Location = New System.Drawing.Point(16, 48)
        Me.LB_grname.Name = "LB_grname"
        Me.LB_grname.Size = New System.Drawing.Size(257, 148)
        Me.LB_grname.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.LB_grname, "編集する項目を選択して下さい")
        '
        'TB_sel
        '
        Me.TB_sel.Location = New System.Drawing.Point(16, 202)
        Me.TB_sel.Name = "TB_sel"
        Me.TB_sel.Size = New System.Drawing.Size(195, 19)
        Me.TB_sel.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.TB_sel, "履歴名を編集して下さい")
        '
        'B_set
        '
        Me.B_set.Location = New System.Drawing.Point(228, 202)
        Me.B_set.Name = "B_set"
        Me.B_set.Size = New System.Drawing.Size(40, 22)
        Me.B_set.TabIndex = 16
        Me.B_set.Text = "設定"
        Me.ToolTip1.SetToolTip(Me.B_set, "編集した内容をリストに反映します　保存ボタンを押してして下さい")
        Me.B_set.UseVisualStyleBackColor = True
        '
        'B_save
        '
        Me.B_save.Location = New System.Drawing.Point(202, 239)
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(71, 24)
        Me.B_save.TabIndex = 17
        Me.B_save.Text = "保存"
        Me.ToolTip1.SetToolTip(Me.B_save, "履歴名を保存します")
        Me.B_save.UseVisualStyleBackColor = True
        '
        'B_can
        '
        Me.B_can.Location = New System.Drawing.Point(125, 239)
        Me.B_can.Name = "B_can"
        Me.B_can.Size = New System.Drawing.Size(71, 24)
        Me.B_can.TabIndex = 22
        Me.B_can.Text = "キャンセル"
        Me.ToolTip1.SetToolTip(Me.B_can, "編集内容を破棄します")
        Me.B_can.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 239)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 24)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "新履歴名"
        Me.ToolTip1.SetToolTip(Me.Button1, "新しい履歴名作成")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(269, 36)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "新規の履歴名を編集するには、新履歴名ボタンで該当No.を選択する操作を行って下さい。"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'CB_INI
        '
        Me.CB_INI.AutoSize = True
        Me.CB_INI.Location = New System.Drawing.Point(125, 275)
        Me.CB_INI.Name = "CB_INI"
        Me.CB_INI.Size = New System.Drawing.Size(82, 16)
        Me.CB_INI.TabIndex = 25
        Me.CB_INI.Text = "CheckBox1"
        Me.CB_INI.UseVisualStyleBackColor = True
        Me.CB_INI.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(15, 267)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 24)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "初期化"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'z_F_ac_mgna
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CB_INI)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.B_can)
        Me.Controls.Add(Me.B_save)
        Me.Controls.Add(Me.B_set)
        Me.Controls.Add(Me.TB_sel)
        Me.Controls.Add(Me.LB_grname)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_ac_mgna"
        Me.Text = "履歴名編集"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB_grname As System.Windows.Forms.ListBox
    Friend WithEvents TB_sel As System.Windows.Forms.TextBox
    Friend WithEvents B_set As System.Windows.Forms.Button
    Friend WithEvents B_save As System.Windows.Forms.Button
    Friend WithEvents B_can As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CB_INI As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
