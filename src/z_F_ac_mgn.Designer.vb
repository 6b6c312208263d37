<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_ac_mgn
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NUD_no = New System.Windows.Forms.NumericUpDown()
        Me.B_can = New System.Windows.Forms.Button()
        Me.B_set = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "新しい履歴No.を選んで下さい。(1000～9999)"
        '
        'NUD_no
        '
        Me.NUD_no.Location = New System.Drawing.Point(15, 40)
        Me.NUD_no.Name = "NUD_no"
        Me.NUD_no.Size = New System.Drawing.Size(80, 19)
        Me.NUD_no.TabIndex = 1
        '
        'B_can
        '
        Me.B_can.Location = New System.Drawing.Point(124, 80)
        Me.B_can.Name = "B_can"
        Me.B_can.Size = New System.Drawing.Size(71, 24)
        Me.B_can.TabIndex = 2
        Me.B_can.Text = "キャンセル"
        Me.B_can.UseVisualStyleBackColor = True
        '
        'B_set
        '
        Me.B_set.Location = New System.Drawing.Point(201, 80)
        Me.B_set.Name = "B_set"
        Me.B_set.Size = New System.Drawing.Size(71, 24)
        Me.B_set.TabIndex = 3
        Me.B_set.Text = "作成"
        Me.B_set.UseVisualStyleBackColor = True
        '
        'z_F_ac_mgn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUD_no)
        Me.Controls.Add(Me.B_can)
        Me.Controls.Add(Me.B_set)
        Me.Name = "F_ac_mgn"
        Me.Text = "新履歴名"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUD_no As System.Windows.Forms.NumericUpDown
    Friend WithEvents B_can As System.Windows.Forms.Button
    Friend WithEvents B_set As System.Windows.Forms.Button
End Class
