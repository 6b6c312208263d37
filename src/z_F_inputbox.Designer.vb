<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_inputbox
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.L_msg = New System.Windows.Forms.Label()
        Me.B_cancel = New System.Windows.Forms.Button()
        Me.TB_data = New System.Windows.Forms.TextBox()
        Me.B_set = New System.Windows.Forms.Button()
        Me.L_ime = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L_msg
        '
        Me.L_msg.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.L_msg.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_msg.Location = New System.Drawing.Point(10, 9)
        Me.L_msg.Name = "L_msg"
        Me.L_msg.Size = New System.Drawing.Size(520, 108)
        Me.L_msg.TabIndex = 0
        Me.L_msg.Text = "Label1"
        '
        'B_cancel
        '
        Me.B_cancel.Location = New System.Drawing.Point(343, 192)
        Me.B_cancel.Name = "B_cancel"
        Me.B_cancel.Size = New System.Drawing.Size(88, 38)
        Me.B_cancel.TabIndex = 3
        Me.B_cancel.Text = "キャンセル"
        Me.B_cancel.UseVisualStyleBackColor = True
        '
        'TB_data
        '
        Me.TB_data.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TB_data.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TB_data.Location = New System.Drawing.Point(13, 164)
        Me.TB_data.Name = "TB_data"
        Me.TB_data.Size = New System.Drawing.Size(517, 22)
        Me.TB_data.TabIndex = 2
        '
        'B_set
        '
        Me.B_set.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.B_set.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_set.Location = New System.Drawing.Point(442, 192)
        Me.B_set.Name = "B_set"
        Me.B_set.Size = New System.Drawing.Size(88, 38)
        Me.B_set.TabIndex = 1
        Me.B_set.Text = "確定"
        Me.B_set.UseVisualStyleBackColor = True
        '
        'L_ime
        '
        Me.L_ime.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_ime.Location = New System.Drawing.Point(82, 128)
        Me.L_ime.Name = "L_ime"
        Me.L_ime.Size = New System.Drawing.Size(248, 23)
        Me.L_ime.TabIndex = 4
        Me.L_ime.Text = "***"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "IME制御 ："
        '
        'z_F_inputbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 239)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.L_ime)
        Me.Controls.Add(Me.B_set)
        Me.Controls.Add(Me.TB_data)
        Me.Controls.Add(Me.B_cancel)
        Me.Controls.Add(Me.L_msg)
        Me.Name = "z_F_inputbox"
        Me.Text = "Exact Input Box"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_msg As System.Windows.Forms.Label
    Friend WithEvents B_cancel As System.Windows.Forms.Button
    Friend WithEvents TB_data As System.Windows.Forms.TextBox
    Friend WithEvents B_set As System.Windows.Forms.Button
    Friend WithEvents L_ime As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
