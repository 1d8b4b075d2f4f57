<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_createpack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_createpack))
        Me.bt_install = New System.Windows.Forms.Button()
        Me.bt_cancel = New System.Windows.Forms.Button()
        Me.pb_man = New System.Windows.Forms.ProgressBar()
        Me.bt_jar = New System.Windows.Forms.Button()
        Me.bt_texturepacks = New System.Windows.Forms.Button()
        Me.bt_mods = New System.Windows.Forms.Button()
        Me.bt_bin = New System.Windows.Forms.Button()
        Me.bt_resources = New System.Windows.Forms.Button()
        Me.bt_main = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb_name = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'bt_install
        '
        Me.bt_install.Location = New System.Drawing.Point(266, 137)
        Me.bt_install.Name = "bt_install"
        Me.bt_install.Size = New System.Drawing.Size(75, 23)
        Me.bt_install.TabIndex = 23
        Me.bt_install.Text = "添加"
        Me.bt_install.UseVisualStyleBackColor = True
        '
        'bt_cancel
        '
        Me.bt_cancel.Location = New System.Drawing.Point(347, 137)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(75, 23)
        Me.bt_cancel.TabIndex = 22
        Me.bt_cancel.Text = "取消"
        Me.bt_cancel.UseVisualStyleBackColor = True
        '
        'pb_man
        '
        Me.pb_man.Location = New System.Drawing.Point(21, 137)
        Me.pb_man.Name = "pb_man"
        Me.pb_man.Size = New System.Drawing.Size(237, 23)
        Me.pb_man.TabIndex = 21
        '
        'bt_jar
        '
        Me.bt_jar.Location = New System.Drawing.Point(183, 61)
        Me.bt_jar.Name = "bt_jar"
        Me.bt_jar.Size = New System.Drawing.Size(75, 23)
        Me.bt_jar.TabIndex = 20
        Me.bt_jar.Text = "minecraft.jar"
        Me.bt_jar.UseVisualStyleBackColor = True
        '
        'bt_texturepacks
        '
        Me.bt_texturepacks.Location = New System.Drawing.Point(264, 90)
        Me.bt_texturepacks.Name = "bt_texturepacks"
        Me.bt_texturepacks.Size = New System.Drawing.Size(75, 23)
        Me.bt_texturepacks.TabIndex = 19
        Me.bt_texturepacks.Text = "texturepack"
        Me.bt_texturepacks.UseVisualStyleBackColor = True
        '
        'bt_mods
        '
        Me.bt_mods.Location = New System.Drawing.Point(345, 90)
        Me.bt_mods.Name = "bt_mods"
        Me.bt_mods.Size = New System.Drawing.Size(75, 23)
        Me.bt_mods.TabIndex = 18
        Me.bt_mods.Text = "mods"
        Me.bt_mods.UseVisualStyleBackColor = True
        '
        'bt_bin
        '
        Me.bt_bin.Location = New System.Drawing.Point(102, 90)
        Me.bt_bin.Name = "bt_bin"
        Me.bt_bin.Size = New System.Drawing.Size(75, 23)
        Me.bt_bin.TabIndex = 17
        Me.bt_bin.Text = "bin"
        Me.bt_bin.UseVisualStyleBackColor = True
        '
        'bt_resources
        '
        Me.bt_resources.Location = New System.Drawing.Point(183, 90)
        Me.bt_resources.Name = "bt_resources"
        Me.bt_resources.Size = New System.Drawing.Size(75, 23)
        Me.bt_resources.TabIndex = 16
        Me.bt_resources.Text = "resources"
        Me.bt_resources.UseVisualStyleBackColor = True
        '
        'bt_main
        '
        Me.bt_main.Location = New System.Drawing.Point(21, 90)
        Me.bt_main.Name = "bt_main"
        Me.bt_main.Size = New System.Drawing.Size(75, 23)
        Me.bt_main.TabIndex = 15
        Me.bt_main.Text = ".minecraft"
        Me.bt_main.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(306, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "请添加Mod文件到各自的位置"
        '
        'tb_name
        '
        Me.tb_name.Location = New System.Drawing.Point(91, 6)
        Me.tb_name.Name = "tb_name"
        Me.tb_name.Size = New System.Drawing.Size(331, 20)
        Me.tb_name.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Mod名称:"
        '
        'fm_createpack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 176)
        Me.Controls.Add(Me.bt_install)
        Me.Controls.Add(Me.bt_cancel)
        Me.Controls.Add(Me.pb_man)
        Me.Controls.Add(Me.bt_jar)
        Me.Controls.Add(Me.bt_texturepacks)
        Me.Controls.Add(Me.bt_mods)
        Me.Controls.Add(Me.bt_bin)
        Me.Controls.Add(Me.bt_resources)
        Me.Controls.Add(Me.bt_main)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_createpack"
        Me.Text = "创建自动安装包"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_install As System.Windows.Forms.Button
    Friend WithEvents bt_cancel As System.Windows.Forms.Button
    Friend WithEvents pb_man As System.Windows.Forms.ProgressBar
    Friend WithEvents bt_jar As System.Windows.Forms.Button
    Friend WithEvents bt_texturepacks As System.Windows.Forms.Button
    Friend WithEvents bt_mods As System.Windows.Forms.Button
    Friend WithEvents bt_bin As System.Windows.Forms.Button
    Friend WithEvents bt_resources As System.Windows.Forms.Button
    Friend WithEvents bt_main As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb_name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
