<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_add_package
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_add_package))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_selected = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb_name = New System.Windows.Forms.TextBox()
        Me.pb_addpack = New System.Windows.Forms.ProgressBar()
        Me.bt_install = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "选择文件:"
        '
        'l_selected
        '
        Me.l_selected.AutoSize = True
        Me.l_selected.Location = New System.Drawing.Point(87, 13)
        Me.l_selected.Name = "l_selected"
        Me.l_selected.Size = New System.Drawing.Size(247, 13)
        Me.l_selected.TabIndex = 1
        Me.l_selected.Text = "NANANANANANANANANANANANANANANANA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Mod名称:"
        '
        'tb_name
        '
        Me.tb_name.Location = New System.Drawing.Point(87, 33)
        Me.tb_name.Name = "tb_name"
        Me.tb_name.Size = New System.Drawing.Size(247, 20)
        Me.tb_name.TabIndex = 3
        '
        'pb_addpack
        '
        Me.pb_addpack.Location = New System.Drawing.Point(12, 59)
        Me.pb_addpack.Name = "pb_addpack"
        Me.pb_addpack.Size = New System.Drawing.Size(241, 23)
        Me.pb_addpack.TabIndex = 4
        '
        'bt_install
        '
        Me.bt_install.Location = New System.Drawing.Point(259, 59)
        Me.bt_install.Name = "bt_install"
        Me.bt_install.Size = New System.Drawing.Size(75, 23)
        Me.bt_install.TabIndex = 5
        Me.bt_install.Text = "添加"
        Me.bt_install.UseVisualStyleBackColor = True
        '
        'fm_add_package
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(342, 99)
        Me.Controls.Add(Me.bt_install)
        Me.Controls.Add(Me.pb_addpack)
        Me.Controls.Add(Me.tb_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.l_selected)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_add_package"
        Me.Text = "添加套装"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents l_selected As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb_name As System.Windows.Forms.TextBox
    Friend WithEvents pb_addpack As System.Windows.Forms.ProgressBar
    Friend WithEvents bt_install As System.Windows.Forms.Button
End Class
