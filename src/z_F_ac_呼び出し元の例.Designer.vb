<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_F_ac_呼び出し元の例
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(z_F_ac_呼び出し元の例))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.T_F_ac_main = New System.Windows.Forms.Timer(Me.components)
        Me.T_F_ac_main_f = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1.Location = New System.Drawing.Point(141, 86)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(277, 53)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(519, 47)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ボタンをクリックすると、呼び出されフォームを表示して、とじると、入力した" & _
    "データが元のフォームに表示される。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(元のフォームからデータを渡す事も可)"
        '
        'T_F_ac_main
        '
        Me.T_F_ac_main.Interval = 50
        '
        'T_F_ac_main_f
        '
        Me.T_F_ac_main_f.Interval = 180000
        '
        'F_ac_呼び出し元の例
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 161)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_ac_呼び出し元の例"
        Me.Text = "F_ac_呼び出し元の例"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents T_F_ac_main As System.Windows.Forms.Timer
    Friend WithEvents T_F_ac_main_f As System.Windows.Forms.Timer
End Class
