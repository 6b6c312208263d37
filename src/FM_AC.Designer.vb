<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FM_AC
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CB_0 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUD_log = New System.Windows.Forms.NumericUpDown()
        Me.RB_asc = New System.Windows.Forms.RadioButton()
        Me.RB_desc = New System.Windows.Forms.RadioButton()
        Me.RB_none = New System.Windows.Forms.RadioButton()
        Me.CB_3 = New System.Windows.Forms.CheckBox()
        Me.CB_4 = New System.Windows.Forms.CheckBox()
        Me.CB_5 = New System.Windows.Forms.CheckBox()
        Me.CB_6 = New System.Windows.Forms.CheckBox()
        Me.CB_7 = New System.Windows.Forms.CheckBox()
        Me.CB_8 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TB_9 = New System.Windows.Forms.TextBox()
        Me.CB_10 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_gn = New System.Windows.Forms.Label()
        Me.B_can = New System.Windows.Forms.Button()
        Me.B_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CB_0
        '
        Me.CB_0.Location = New System.Drawing.Point(15, 40)
        Me.CB_0.Name = "CB_0"
        Me.CB_0.Size = New System.Drawing.Size(250, 20)
        Me.CB_0.TabIndex = 0
        Me.CB_0.Text = "オートコンプリートを使用する"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "履歴数"
        '
        'NUD_log
        '
        Me.NUD_log.Location = New System.Drawing.Point(95, 66)
        Me.NUD_log.Name = "NUD_log"
        Me.NUD_log.Size = New System.Drawing.Size(80, 19)
        Me.NUD_log.TabIndex = 2
        '
        'RB_asc
        '
        Me.RB_asc.Location = New System.Drawing.Point(15, 98)
        Me.RB_asc.Name = "RB_asc"
        Me.RB_asc.Size = New System.Drawing.Size(68, 20)
        Me.RB_asc.TabIndex = 3
        Me.RB_asc.Text = "昇順"
        '
        'RB_desc
        '
        Me.RB_desc.Location = New System.Drawing.Point(85, 98)
        Me.RB_desc.Name = "RB_desc"
        Me.RB_desc.Size = New System.Drawing.Size(68, 20)
        Me.RB_desc.TabIndex = 4
        Me.RB_desc.Text = "降順"
        '
        'RB_none
        '
        Me.RB_none.Location = New System.Drawing.Point(155, 98)
        Me.RB_none.Name = "RB_none"
        Me.RB_none.Size = New System.Drawing.Size(68, 20)
        Me.RB_none.TabIndex = 5
        Me.RB_none.Text = "入力順"
        '
        'CB_3
        '
        Me.CB_3.Location = New System.Drawing.Point(15, 126)
        Me.CB_3.Name = "CB_3"
        Me.CB_3.Size = New System.Drawing.Size(250, 20)
        Me.CB_3.TabIndex = 6
        Me.CB_3.Text = "履歴に追加しない"
        '
        'CB_4
        '
        Me.CB_4.Location = New System.Drawing.Point(15, 150)
        Me.CB_4.Name = "CB_4"
        Me.CB_4.Size = New System.Drawing.Size(250, 20)
        Me.CB_4.TabIndex = 7
        Me.CB_4.Text = "結果をクリップボードにコピー"
        '
        'CB_5
        '
        Me.CB_5.Location = New System.Drawing.Point(15, 174)
        Me.CB_5.Name = "CB_5"
        Me.CB_5.Size = New System.Drawing.Size(130, 20)
        Me.CB_5.TabIndex = 8
        Me.CB_5.Text = "全角に変換"
        '
        'CB_6
        '
        Me.CB_6.Location = New System.Drawing.Point(155, 174)
        Me.CB_6.Name = "CB_6"
        Me.CB_6.Size = New System.Drawing.Size(130, 20)
        Me.CB_6.TabIndex = 9
        Me.CB_6.Text = "半角に変換"
        '
        'CB_7
        '
        Me.CB_7.Location = New System.Drawing.Point(15, 198)
        Me.CB_7.Name = "CB_7"
        Me.CB_7.Size = New System.Drawing.Size(130, 20)
        Me.CB_7.TabIndex = 10
        Me.CB_7.Text = "大文字に変換"
        '
        'CB_8
        '
        Me.CB_8.Location = New System.Drawing.Point(155, 198)
        Me.CB_8.Name = "CB_8"
        Me.CB_8.Size = New System.Drawing.Size(130, 20)
        Me.CB_8.TabIndex = 11
        Me.CB_8.Text = "小文字に変換"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 226)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "OKボタン名"
        '
        'TB_9
        '
        Me.TB_9.Location = New System.Drawing.Point(95, 223)
        Me.TB_9.Name = "TB_9"
        Me.TB_9.Size = New System.Drawing.Size(150, 19)
        Me.TB_9.TabIndex = 13
        '
        'CB_10
        '
        Me.CB_10.Location = New System.Drawing.Point(15, 252)
        Me.CB_10.Name = "CB_10"
        Me.CB_10.Size = New System.Drawing.Size(250, 20)
        Me.CB_10.TabIndex = 14
        Me.CB_10.Text = "ボタンの色を点滅"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "履歴No."
        '
        'L_gn
        '
        Me.L_gn.Location = New System.Drawing.Point(95, 12)
        Me.L_gn.Name = "L_gn"
        Me.L_gn.Size = New System.Drawing.Size(75, 16)
        Me.L_gn.TabIndex = 16
        Me.L_gn.Text = ""
        '
        'B_can
        '
        Me.B_can.Location = New System.Drawing.Point(124, 285)
        Me.B_can.Name = "B_can"
        Me.B_can.Size = New System.Drawing.Size(71, 24)
        Me.B_can.TabIndex = 17
        Me.B_can.Text = "キャンセル"
        Me.B_can.UseVisualStyleBackColor = True
        '
        'B_save
        '
        Me.B_save.Location = New System.Drawing.Point(201, 285)
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(71, 24)
        Me.B_save.TabIndex = 18
        Me.B_save.Text = "保存"
        Me.B_save.UseVisualStyleBackColor = True
        '
        'FM_AC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.CB_0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUD_log)
        Me.Controls.Add(Me.RB_asc)
        Me.Controls.Add(Me.RB_desc)
        Me.Controls.Add(Me.RB_none)
        Me.Controls.Add(Me.CB_3)
        Me.Controls.Add(Me.CB_4)
        Me.Controls.Add(Me.CB_5)
        Me.Controls.Add(Me.CB_6)
        Me.Controls.Add(Me.CB_7)
        Me.Controls.Add(Me.CB_8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TB_9)
        Me.Controls.Add(Me.CB_10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.L_gn)
        Me.Controls.Add(Me.B_can)
        Me.Controls.Add(Me.B_save)
        Me.Name = "FM_AC"
        Me.Text = "環境設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CB_0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUD_log As System.Windows.Forms.NumericUpDown
    Friend WithEvents RB_asc As System.Windows.Forms.RadioButton
    Friend WithEvents RB_desc As System.Windows.Forms.RadioButton
    Friend WithEvents RB_none As System.Windows.Forms.RadioButton
    Friend WithEvents CB_3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_4 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_5 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_6 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_7 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TB_9 As System.Windows.Forms.TextBox
    Friend WithEvents CB_10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_gn As System.Windows.Forms.Label
    Friend WithEvents B_can As System.Windows.Forms.Button
    Friend WithEvents B_save As System.Windows.Forms.Button
End Class
