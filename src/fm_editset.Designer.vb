<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_editset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_editset))
        Me.bt_change = New System.Windows.Forms.Button()
        Me.tb_name = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_oldname = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'bt_change
        '
        Me.bt_change.Location = New System.Drawing.Point(259, 33)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(75, 23)
        Me.bt_change.TabIndex = 12
        Me.bt_change.Text = "修改"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'tb_name
        '
        Me.tb_name.Location = New System.Drawing.Point(99, 35)
        Me.tb_name.Name = "tb_name"
        Me.tb_name.Size = New System.Drawing.Size(154, 20)
        Me.tb_name.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "修改后套装名字︰"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "修改前套装名字︰"
        '
        'l_oldname
        '
        Me.l_oldname.AutoSize = True
        Me.l_oldname.Location = New System.Drawing.Point(99, 9)
        Me.l_oldname.Name = "l_oldname"
        Me.l_oldname.Size = New System.Drawing.Size(157, 13)
        Me.l_oldname.TabIndex = 14
        Me.l_oldname.Text = "NANANANANANANANANANA"
        '
        'fm_editset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 72)
        Me.Controls.Add(Me.l_oldname)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt_change)
        Me.Controls.Add(Me.tb_name)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_editset"
        Me.Text = "修改Mod套装名字"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents tb_name As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents l_oldname As System.Windows.Forms.Label
End Class
