<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFcom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AFcom))
        Me.LBcomlist = New System.Windows.Forms.Label
        Me.COMSelect = New System.Windows.Forms.ComboBox
        Me.BNok = New System.Windows.Forms.Button
        Me.BNcancel = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.BNrefind = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LBcomlist
        '
        Me.LBcomlist.Location = New System.Drawing.Point(187, 9)
        Me.LBcomlist.Name = "LBcomlist"
        Me.LBcomlist.Size = New System.Drawing.Size(79, 18)
        Me.LBcomlist.TabIndex = 3
        Me.LBcomlist.Text = "Port:"
        Me.LBcomlist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LBcomlist.Visible = False
        '
        'COMSelect
        '
        Me.COMSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COMSelect.FormattingEnabled = True
        Me.COMSelect.Items.AddRange(New Object() {"English", "中文(Chinese)"})
        Me.COMSelect.Location = New System.Drawing.Point(189, 33)
        Me.COMSelect.Name = "COMSelect"
        Me.COMSelect.Size = New System.Drawing.Size(108, 20)
        Me.COMSelect.TabIndex = 4
        Me.COMSelect.Visible = False
        '
        'BNok
        '
        Me.BNok.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNok.Location = New System.Drawing.Point(102, 12)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(66, 24)
        Me.BNok.TabIndex = 5
        Me.BNok.Text = "&OK"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNcancel.Location = New System.Drawing.Point(102, 100)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(66, 24)
        Me.BNcancel.TabIndex = 6
        Me.BNcancel.Text = "&Cancel"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(23, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(56, 112)
        Me.ListBox1.TabIndex = 7
        '
        'BNrefind
        '
        Me.BNrefind.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNrefind.Location = New System.Drawing.Point(102, 55)
        Me.BNrefind.Name = "BNrefind"
        Me.BNrefind.Size = New System.Drawing.Size(66, 24)
        Me.BNrefind.TabIndex = 8
        Me.BNrefind.Text = "刷新"
        Me.BNrefind.UseVisualStyleBackColor = True
        '
        'AFcom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(188, 141)
        Me.Controls.Add(Me.BNrefind)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.BNcancel)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.COMSelect)
        Me.Controls.Add(Me.LBcomlist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFcom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Communcation Port"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBcomlist As System.Windows.Forms.Label
    Friend WithEvents COMSelect As System.Windows.Forms.ComboBox
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents BNrefind As System.Windows.Forms.Button
End Class
