<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_hensu_ini
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(z_F_hensu_ini))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TB_ak = New System.Windows.Forms.TextBox
        Me.TB_an = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TB_sk = New System.Windows.Forms.TextBox
        Me.L_sn = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(23, 96)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 27)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "追加"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(23, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 27)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "変数の現状"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(23, 143)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(89, 26)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "検索"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TB_ak
        '
        Me.TB_ak.Location = New System.Drawing.Point(121, 103)
        Me.TB_ak.Name = "TB_ak"
        Me.TB_ak.Size = New System.Drawing.Size(83, 20)
        Me.TB_ak.TabIndex = 3
        '
        'TB_an
        '
        Me.TB_an.Location = New System.Drawing.Point(210, 103)
        Me.TB_an.Name = "TB_an"
        Me.TB_an.Size = New System.Drawing.Size(83, 20)
        Me.TB_an.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(139, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "項目"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(227, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "内容"
        '
        'TB_sk
        '
        Me.TB_sk.Location = New System.Drawing.Point(121, 149)
        Me.TB_sk.Name = "TB_sk"
        Me.TB_sk.Size = New System.Drawing.Size(83, 20)
        Me.TB_sk.TabIndex = 6
        '
        'L_sn
        '
        Me.L_sn.AutoSize = True
        Me.L_sn.Location = New System.Drawing.Point(220, 155)
        Me.L_sn.Name = "L_sn"
        Me.L_sn.Size = New System.Drawing.Size(39, 13)
        Me.L_sn.TabIndex = 7
        Me.L_sn.Text = "Label3"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(377, 34)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 25)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "暗号化"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(377, 86)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 25)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "復号"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'F_hensu_ini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 202)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.L_sn)
        Me.Controls.Add(Me.TB_sk)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TB_an)
        Me.Controls.Add(Me.TB_ak)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_hensu_ini"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TB_ak As System.Windows.Forms.TextBox
    Friend WithEvents TB_an As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TB_sk As System.Windows.Forms.TextBox
    Friend WithEvents L_sn As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
