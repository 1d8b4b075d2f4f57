<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_editmod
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_editmod))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_modname = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb_name = New System.Windows.Forms.TextBox()
        Me.bt_cancel = New System.Windows.Forms.Button()
        Me.bt_done = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "选择的压缩档:"
        '
        'l_modname
        '
        Me.l_modname.AutoSize = True
        Me.l_modname.Location = New System.Drawing.Point(109, 13)
        Me.l_modname.Name = "l_modname"
        Me.l_modname.Size = New System.Drawing.Size(322, 13)
        Me.l_modname.TabIndex = 1
        Me.l_modname.Text = "NANANANANANANANANANANANANANANANANANANANANA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "修改后名字︰"
        '
        'tb_name
        '
        Me.tb_name.Location = New System.Drawing.Point(112, 48)
        Me.tb_name.Name = "tb_name"
        Me.tb_name.Size = New System.Drawing.Size(319, 20)
        Me.tb_name.TabIndex = 3
        '
        'bt_cancel
        '
        Me.bt_cancel.Location = New System.Drawing.Point(356, 83)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(75, 23)
        Me.bt_cancel.TabIndex = 4
        Me.bt_cancel.Text = "取消"
        Me.bt_cancel.UseVisualStyleBackColor = True
        '
        'bt_done
        '
        Me.bt_done.Location = New System.Drawing.Point(275, 83)
        Me.bt_done.Name = "bt_done"
        Me.bt_done.Size = New System.Drawing.Size(75, 23)
        Me.bt_done.TabIndex = 5
        Me.bt_done.Text = "完成"
        Me.bt_done.UseVisualStyleBackColor = True
        '
        'fm_editmod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 118)
        Me.Controls.Add(Me.bt_done)
        Me.Controls.Add(Me.bt_cancel)
        Me.Controls.Add(Me.tb_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.l_modname)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_editmod"
        Me.Text = "修改Mod名称"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents l_modname As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb_name As System.Windows.Forms.TextBox
    Friend WithEvents bt_cancel As System.Windows.Forms.Button
    Friend WithEvents bt_done As System.Windows.Forms.Button
End Class
