<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_addsmart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_addsmart))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_selected = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tb_name = New System.Windows.Forms.TextBox()
        Me.pb_smart = New System.Windows.Forms.ProgressBar()
        Me.bt_install = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "选择的压缩档:"
        '
        'l_selected
        '
        Me.l_selected.AutoSize = True
        Me.l_selected.Location = New System.Drawing.Point(95, 13)
        Me.l_selected.Name = "l_selected"
        Me.l_selected.Size = New System.Drawing.Size(247, 13)
        Me.l_selected.TabIndex = 1
        Me.l_selected.Text = "NANANANANANANANANANANANANANANANA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Mod名称:"
        '
        'tb_name
        '
        Me.tb_name.Location = New System.Drawing.Point(98, 37)
        Me.tb_name.Name = "tb_name"
        Me.tb_name.Size = New System.Drawing.Size(244, 20)
        Me.tb_name.TabIndex = 3
        '
        'pb_smart
        '
        Me.pb_smart.Location = New System.Drawing.Point(16, 74)
        Me.pb_smart.Name = "pb_smart"
        Me.pb_smart.Size = New System.Drawing.Size(245, 23)
        Me.pb_smart.TabIndex = 4
        '
        'bt_install
        '
        Me.bt_install.Location = New System.Drawing.Point(267, 74)
        Me.bt_install.Name = "bt_install"
        Me.bt_install.Size = New System.Drawing.Size(75, 23)
        Me.bt_install.TabIndex = 5
        Me.bt_install.Text = "添加"
        Me.bt_install.UseVisualStyleBackColor = True
        '
        'fm_addsmart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 113)
        Me.Controls.Add(Me.bt_install)
        Me.Controls.Add(Me.pb_smart)
        Me.Controls.Add(Me.tb_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.l_selected)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_addsmart"
        Me.Text = "智能安装Mod"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents l_selected As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb_name As System.Windows.Forms.TextBox
    Friend WithEvents pb_smart As System.Windows.Forms.ProgressBar
    Friend WithEvents bt_install As System.Windows.Forms.Button
End Class
