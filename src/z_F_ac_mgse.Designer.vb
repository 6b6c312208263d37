<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_ac_mgse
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
        Me.B_save = New System.Windows.Forms.Button()
        Me.LB_grname = New System.Windows.Forms.ListBox()
        Me.B_can = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'B_save
        '
        Me.B_save.Location = New System.Drawing.Point(201, 187)
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(71, 24)
        Me.B_save.TabIndex = 28
        Me.B_save.Text = "選択"
        Me.B_save.UseVisualStyleBackColor = True
        '
        'LB_grname
        '
        Me.LB_grname.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LB_grname.FormattingEnabled = True
        Me.LB_grname.ItemHeight = 12
        Me.LB_grname.Location = New System.Drawing.Point(15, 12)
        Me.LB_grname.Name = "LB_grname"
        Me.LB_grname.Size = New System.Drawing.Size(257, 148)
        Me.LB_grname.TabIndex = 25
        '
        'B_can
        '
        Me.B_can.Location = New System.Drawing.Point(124, 187)
        Me.B_can.Name = "B_can"
        Me.B_can.Size = New System.Drawing.Size(71, 24)
        Me.B_can.TabIndex = 29
        Me.B_can.Text = "キャンセル"
        Me.B_can.UseVisualStyleBackColor = True
        '
        'z_F_ac_mgse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 234)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_can)
        Me.Controls.Add(Me.B_save)
        Me.Controls.Add(Me.LB_grname)
        Me.Name = "F_ac_mgse"
        Me.Text = "履歴選択"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_save As System.Windows.Forms.Button
    Friend WithEvents LB_grname As System.Windows.Forms.ListBox
    Friend WithEvents B_can As System.Windows.Forms.Button
End Class
