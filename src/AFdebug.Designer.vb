<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFdebug
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ResText = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ResText
        '
        Me.ResText.Location = New System.Drawing.Point(33, 60)
        Me.ResText.Multiline = True
        Me.ResText.Name = "ResText"
        Me.ResText.Size = New System.Drawing.Size(137, 361)
        Me.ResText.TabIndex = 16
        '
        'AFdebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 567)
        Me.Controls.Add(Me.ResText)
        Me.Name = "AFdebug"
        Me.Text = "AFdebug"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ResText As System.Windows.Forms.TextBox
End Class
