<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_createpack_items
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_createpack_items))
        Me.bt_cancel = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb_files = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'bt_cancel
        '
        Me.bt_cancel.Location = New System.Drawing.Point(294, 250)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(75, 23)
        Me.bt_cancel.TabIndex = 9
        Me.bt_cancel.Text = "取消"
        Me.bt_cancel.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Location = New System.Drawing.Point(22, 250)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(75, 23)
        Me.bt_remove.TabIndex = 8
        Me.bt_remove.Text = "清空己选择项目"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'bt_add
        '
        Me.bt_add.Location = New System.Drawing.Point(213, 250)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(75, 23)
        Me.bt_add.TabIndex = 7
        Me.bt_add.Text = "添加"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "把选择的项目拖到下面的位置"
        '
        'lb_files
        '
        Me.lb_files.AllowDrop = True
        Me.lb_files.FormattingEnabled = True
        Me.lb_files.Location = New System.Drawing.Point(22, 32)
        Me.lb_files.Name = "lb_files"
        Me.lb_files.Size = New System.Drawing.Size(347, 212)
        Me.lb_files.TabIndex = 5
        '
        'fm_createpack_items
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 283)
        Me.Controls.Add(Me.bt_cancel)
        Me.Controls.Add(Me.bt_remove)
        Me.Controls.Add(Me.bt_add)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb_files)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_createpack_items"
        Me.Text = "选择文件"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_cancel As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb_files As System.Windows.Forms.ListBox
End Class
