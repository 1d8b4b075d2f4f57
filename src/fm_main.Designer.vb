<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_main))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ms_main = New System.Windows.Forms.MenuStrip()
        Me.ModsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddPackageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmartAdderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddManuallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreatePackageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunMinecraftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyChangesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForumsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TexturePacksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bt_editbackup = New System.Windows.Forms.Button()
        Me.l_changecount = New System.Windows.Forms.Label()
        Me.pb_backups = New System.Windows.Forms.ProgressBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bt_restorefrombackup = New System.Windows.Forms.Button()
        Me.pb_mod = New System.Windows.Forms.ProgressBar()
        Me.bt_apply = New System.Windows.Forms.Button()
        Me.bt_deletebackup = New System.Windows.Forms.Button()
        Me.bt_schedulebackup = New System.Windows.Forms.Button()
        Me.bt_createbackup = New System.Windows.Forms.Button()
        Me.bt_run = New System.Windows.Forms.Button()
        Me.bt_createset = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lv_backups = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.lb_modset = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt_deletemod = New System.Windows.Forms.Button()
        Me.bt_editmod = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.bt_deleteset = New System.Windows.Forms.Button()
        Me.bt_editset = New System.Windows.Forms.Button()
        Me.bt_createpack = New System.Windows.Forms.Button()
        Me.bt_addmanual = New System.Windows.Forms.Button()
        Me.bt_smartadd = New System.Windows.Forms.Button()
        Me.bt_addpack = New System.Windows.Forms.Button()
        Me.lv_mods = New System.Windows.Forms.ListView()
        Me.ch_name = New System.Windows.Forms.ColumnHeader()
        Me.ch_index = New System.Windows.Forms.ColumnHeader()
        Me.l_cset = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.bt_forumtutorials = New System.Windows.Forms.Button()
        Me.bt_forumtools = New System.Windows.Forms.Button()
        Me.bt_forummaps = New System.Windows.Forms.Button()
        Me.bt_forumtextures = New System.Windows.Forms.Button()
        Me.bt_forummods = New System.Windows.Forms.Button()
        Me.bt_forumhome = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.bt_changeminesource = New System.Windows.Forms.Button()
        Me.bt_readmodloaderlog = New System.Windows.Forms.Button()
        Me.cb_applyonexit = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.bt_helpchangesource = New System.Windows.Forms.Button()
        Me.bt_helpbackup = New System.Windows.Forms.Button()
        Me.bt_helpaddmod = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ms_main.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(149, 501)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 13)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "个操作没有应用"
        '
        'ms_main
        '
        Me.ms_main.Enabled = False
        Me.ms_main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModsToolStripMenuItem, Me.BackupsToolStripMenuItem, Me.ForumsToolStripMenuItem, Me.SettingsToolStripMenuItem})
        Me.ms_main.Location = New System.Drawing.Point(0, 0)
        Me.ms_main.Name = "ms_main"
        Me.ms_main.Size = New System.Drawing.Size(496, 24)
        Me.ms_main.TabIndex = 2
        Me.ms_main.Text = "MenuStrip1"
        '
        'ModsToolStripMenuItem
        '
        Me.ModsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPackageToolStripMenuItem, Me.SmartAdderToolStripMenuItem, Me.AddManuallyToolStripMenuItem, Me.CreatePackageToolStripMenuItem, Me.RunMinecraftToolStripMenuItem, Me.ApplyChangesToolStripMenuItem})
        Me.ModsToolStripMenuItem.Name = "ModsToolStripMenuItem"
        Me.ModsToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.ModsToolStripMenuItem.Text = "Mods"
        '
        'AddPackageToolStripMenuItem
        '
        Me.AddPackageToolStripMenuItem.Name = "AddPackageToolStripMenuItem"
        Me.AddPackageToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AddPackageToolStripMenuItem.Text = "Add Package"
        '
        'SmartAdderToolStripMenuItem
        '
        Me.SmartAdderToolStripMenuItem.Name = "SmartAdderToolStripMenuItem"
        Me.SmartAdderToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SmartAdderToolStripMenuItem.Text = "Smart Adder"
        '
        'AddManuallyToolStripMenuItem
        '
        Me.AddManuallyToolStripMenuItem.Name = "AddManuallyToolStripMenuItem"
        Me.AddManuallyToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AddManuallyToolStripMenuItem.Text = "Add Manually"
        '
        'CreatePackageToolStripMenuItem
        '
        Me.CreatePackageToolStripMenuItem.Name = "CreatePackageToolStripMenuItem"
        Me.CreatePackageToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CreatePackageToolStripMenuItem.Text = "Create Package"
        '
        'RunMinecraftToolStripMenuItem
        '
        Me.RunMinecraftToolStripMenuItem.Name = "RunMinecraftToolStripMenuItem"
        Me.RunMinecraftToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RunMinecraftToolStripMenuItem.Text = "Run Minecraft"
        '
        'ApplyChangesToolStripMenuItem
        '
        Me.ApplyChangesToolStripMenuItem.Name = "ApplyChangesToolStripMenuItem"
        Me.ApplyChangesToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ApplyChangesToolStripMenuItem.Text = "应用修改"
        '
        'BackupsToolStripMenuItem
        '
        Me.BackupsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateToolStripMenuItem})
        Me.BackupsToolStripMenuItem.Name = "BackupsToolStripMenuItem"
        Me.BackupsToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.BackupsToolStripMenuItem.Text = "备份"
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.CreateToolStripMenuItem.Text = "创建"
        '
        'ForumsToolStripMenuItem
        '
        Me.ForumsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HomeToolStripMenuItem, Me.ModsToolStripMenuItem1, Me.TexturePacksToolStripMenuItem, Me.MapsToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.TutorialsToolStripMenuItem})
        Me.ForumsToolStripMenuItem.Name = "ForumsToolStripMenuItem"
        Me.ForumsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ForumsToolStripMenuItem.Text = "论坛"
        '
        'HomeToolStripMenuItem
        '
        Me.HomeToolStripMenuItem.Name = "HomeToolStripMenuItem"
        Me.HomeToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.HomeToolStripMenuItem.Text = "Home"
        '
        'ModsToolStripMenuItem1
        '
        Me.ModsToolStripMenuItem1.Name = "ModsToolStripMenuItem1"
        Me.ModsToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ModsToolStripMenuItem1.Text = "Mods"
        '
        'TexturePacksToolStripMenuItem
        '
        Me.TexturePacksToolStripMenuItem.Name = "TexturePacksToolStripMenuItem"
        Me.TexturePacksToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.TexturePacksToolStripMenuItem.Text = "Texture Packs"
        '
        'MapsToolStripMenuItem
        '
        Me.MapsToolStripMenuItem.Name = "MapsToolStripMenuItem"
        Me.MapsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.MapsToolStripMenuItem.Text = "Maps"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'TutorialsToolStripMenuItem
        '
        Me.TutorialsToolStripMenuItem.Name = "TutorialsToolStripMenuItem"
        Me.TutorialsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.TutorialsToolStripMenuItem.Text = "Tutorials"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewLogFileToolStripMenuItem, Me.ChangeSourceToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "设置"
        '
        'ViewLogFileToolStripMenuItem
        '
        Me.ViewLogFileToolStripMenuItem.Name = "ViewLogFileToolStripMenuItem"
        Me.ViewLogFileToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ViewLogFileToolStripMenuItem.Text = "View Log File"
        '
        'ChangeSourceToolStripMenuItem
        '
        Me.ChangeSourceToolStripMenuItem.Name = "ChangeSourceToolStripMenuItem"
        Me.ChangeSourceToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ChangeSourceToolStripMenuItem.Text = "Change Source"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 518)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(301, 13)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "                  请确保应用修改后才打开Minecraft"
        '
        'bt_editbackup
        '
        Me.bt_editbackup.Location = New System.Drawing.Point(360, 457)
        Me.bt_editbackup.Name = "bt_editbackup"
        Me.bt_editbackup.Size = New System.Drawing.Size(111, 23)
        Me.bt_editbackup.TabIndex = 4
        Me.bt_editbackup.Text = "修改存档名称"
        Me.bt_editbackup.UseVisualStyleBackColor = True
        '
        'l_changecount
        '
        Me.l_changecount.AutoSize = True
        Me.l_changecount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l_changecount.Location = New System.Drawing.Point(110, 501)
        Me.l_changecount.MaximumSize = New System.Drawing.Size(33, 15)
        Me.l_changecount.MinimumSize = New System.Drawing.Size(33, 15)
        Me.l_changecount.Name = "l_changecount"
        Me.l_changecount.Size = New System.Drawing.Size(33, 15)
        Me.l_changecount.TabIndex = 65
        Me.l_changecount.Text = "0"
        Me.l_changecount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pb_backups
        '
        Me.pb_backups.Location = New System.Drawing.Point(9, 518)
        Me.pb_backups.Name = "pb_backups"
        Me.pb_backups.Size = New System.Drawing.Size(471, 23)
        Me.pb_backups.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 501)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "                  目前有"
        '
        'bt_restorefrombackup
        '
        Me.bt_restorefrombackup.Location = New System.Drawing.Point(9, 489)
        Me.bt_restorefrombackup.Name = "bt_restorefrombackup"
        Me.bt_restorefrombackup.Size = New System.Drawing.Size(471, 23)
        Me.bt_restorefrombackup.TabIndex = 6
        Me.bt_restorefrombackup.Text = "还原存档"
        Me.bt_restorefrombackup.UseVisualStyleBackColor = True
        '
        'pb_mod
        '
        Me.pb_mod.Location = New System.Drawing.Point(10, 461)
        Me.pb_mod.Name = "pb_mod"
        Me.pb_mod.Size = New System.Drawing.Size(472, 23)
        Me.pb_mod.TabIndex = 14
        '
        'bt_apply
        '
        Me.bt_apply.Location = New System.Drawing.Point(335, 431)
        Me.bt_apply.Name = "bt_apply"
        Me.bt_apply.Size = New System.Drawing.Size(147, 23)
        Me.bt_apply.TabIndex = 13
        Me.bt_apply.Text = "应用修改"
        Me.bt_apply.UseVisualStyleBackColor = True
        '
        'bt_deletebackup
        '
        Me.bt_deletebackup.Location = New System.Drawing.Point(243, 457)
        Me.bt_deletebackup.Name = "bt_deletebackup"
        Me.bt_deletebackup.Size = New System.Drawing.Size(111, 23)
        Me.bt_deletebackup.TabIndex = 3
        Me.bt_deletebackup.Text = "删除存档"
        Me.bt_deletebackup.UseVisualStyleBackColor = True
        '
        'bt_schedulebackup
        '
        Me.bt_schedulebackup.Enabled = False
        Me.bt_schedulebackup.Location = New System.Drawing.Point(126, 457)
        Me.bt_schedulebackup.Name = "bt_schedulebackup"
        Me.bt_schedulebackup.Size = New System.Drawing.Size(111, 23)
        Me.bt_schedulebackup.TabIndex = 2
        Me.bt_schedulebackup.Text = "排程备份"
        Me.bt_schedulebackup.UseVisualStyleBackColor = True
        '
        'bt_createbackup
        '
        Me.bt_createbackup.Location = New System.Drawing.Point(9, 457)
        Me.bt_createbackup.Name = "bt_createbackup"
        Me.bt_createbackup.Size = New System.Drawing.Size(111, 23)
        Me.bt_createbackup.TabIndex = 1
        Me.bt_createbackup.Text = "创建存档"
        Me.bt_createbackup.UseVisualStyleBackColor = True
        '
        'bt_run
        '
        Me.bt_run.Location = New System.Drawing.Point(335, 402)
        Me.bt_run.Name = "bt_run"
        Me.bt_run.Size = New System.Drawing.Size(147, 23)
        Me.bt_run.TabIndex = 12
        Me.bt_run.Text = "运行Minecraft(正版)"
        Me.bt_run.UseVisualStyleBackColor = True
        '
        'bt_createset
        '
        Me.bt_createset.Location = New System.Drawing.Point(335, 309)
        Me.bt_createset.Name = "bt_createset"
        Me.bt_createset.Size = New System.Drawing.Size(147, 23)
        Me.bt_createset.TabIndex = 11
        Me.bt_createset.Text = "创建Mod套装"
        Me.bt_createset.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.bt_restorefrombackup)
        Me.TabPage2.Controls.Add(Me.pb_backups)
        Me.TabPage2.Controls.Add(Me.bt_editbackup)
        Me.TabPage2.Controls.Add(Me.bt_deletebackup)
        Me.TabPage2.Controls.Add(Me.bt_schedulebackup)
        Me.TabPage2.Controls.Add(Me.bt_createbackup)
        Me.TabPage2.Controls.Add(Me.lv_backups)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(488, 550)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "备份"
        '
        'lv_backups
        '
        Me.lv_backups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lv_backups.FullRowSelect = True
        Me.lv_backups.GridLines = True
        Me.lv_backups.Location = New System.Drawing.Point(9, 7)
        Me.lv_backups.MultiSelect = False
        Me.lv_backups.Name = "lv_backups"
        Me.lv_backups.Size = New System.Drawing.Size(471, 444)
        Me.lv_backups.TabIndex = 0
        Me.lv_backups.UseCompatibleStateImageBehavior = False
        Me.lv_backups.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "存档名称"
        Me.ColumnHeader1.Width = 238
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "存档日期"
        Me.ColumnHeader2.Width = 114
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "存档大小"
        Me.ColumnHeader3.Width = 114
        '
        'lb_modset
        '
        Me.lb_modset.FormattingEnabled = True
        Me.lb_modset.Location = New System.Drawing.Point(336, 221)
        Me.lb_modset.Name = "lb_modset"
        Me.lb_modset.Size = New System.Drawing.Size(144, 82)
        Me.lb_modset.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(381, 205)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Mod套装"
        '
        'bt_deletemod
        '
        Me.bt_deletemod.Location = New System.Drawing.Point(335, 179)
        Me.bt_deletemod.Name = "bt_deletemod"
        Me.bt_deletemod.Size = New System.Drawing.Size(147, 23)
        Me.bt_deletemod.TabIndex = 8
        Me.bt_deletemod.Text = "删除Mod"
        Me.bt_deletemod.UseVisualStyleBackColor = True
        '
        'bt_editmod
        '
        Me.bt_editmod.Location = New System.Drawing.Point(335, 150)
        Me.bt_editmod.Name = "bt_editmod"
        Me.bt_editmod.Size = New System.Drawing.Size(147, 23)
        Me.bt_editmod.TabIndex = 7
        Me.bt_editmod.Text = "修改Mod名称"
        Me.bt_editmod.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(496, 576)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.bt_deleteset)
        Me.TabPage1.Controls.Add(Me.bt_editset)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.l_changecount)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.pb_mod)
        Me.TabPage1.Controls.Add(Me.bt_apply)
        Me.TabPage1.Controls.Add(Me.bt_run)
        Me.TabPage1.Controls.Add(Me.bt_createset)
        Me.TabPage1.Controls.Add(Me.lb_modset)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.bt_deletemod)
        Me.TabPage1.Controls.Add(Me.bt_editmod)
        Me.TabPage1.Controls.Add(Me.bt_createpack)
        Me.TabPage1.Controls.Add(Me.bt_addmanual)
        Me.TabPage1.Controls.Add(Me.bt_smartadd)
        Me.TabPage1.Controls.Add(Me.bt_addpack)
        Me.TabPage1.Controls.Add(Me.lv_mods)
        Me.TabPage1.Controls.Add(Me.l_cset)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(488, 550)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Mods"
        '
        'bt_deleteset
        '
        Me.bt_deleteset.Location = New System.Drawing.Point(335, 367)
        Me.bt_deleteset.Name = "bt_deleteset"
        Me.bt_deleteset.Size = New System.Drawing.Size(147, 23)
        Me.bt_deleteset.TabIndex = 69
        Me.bt_deleteset.Text = "删除Mod套装"
        Me.bt_deleteset.UseVisualStyleBackColor = True
        '
        'bt_editset
        '
        Me.bt_editset.Location = New System.Drawing.Point(335, 338)
        Me.bt_editset.Name = "bt_editset"
        Me.bt_editset.Size = New System.Drawing.Size(147, 23)
        Me.bt_editset.TabIndex = 68
        Me.bt_editset.Text = "修改Mod套装名称"
        Me.bt_editset.UseVisualStyleBackColor = True
        '
        'bt_createpack
        '
        Me.bt_createpack.Location = New System.Drawing.Point(335, 111)
        Me.bt_createpack.Name = "bt_createpack"
        Me.bt_createpack.Size = New System.Drawing.Size(147, 23)
        Me.bt_createpack.TabIndex = 6
        Me.bt_createpack.Text = "创建自动安装包"
        Me.bt_createpack.UseVisualStyleBackColor = True
        '
        'bt_addmanual
        '
        Me.bt_addmanual.Location = New System.Drawing.Point(335, 82)
        Me.bt_addmanual.Name = "bt_addmanual"
        Me.bt_addmanual.Size = New System.Drawing.Size(147, 23)
        Me.bt_addmanual.TabIndex = 5
        Me.bt_addmanual.Text = "手动添加Mod"
        Me.bt_addmanual.UseVisualStyleBackColor = True
        '
        'bt_smartadd
        '
        Me.bt_smartadd.Location = New System.Drawing.Point(335, 53)
        Me.bt_smartadd.Name = "bt_smartadd"
        Me.bt_smartadd.Size = New System.Drawing.Size(147, 23)
        Me.bt_smartadd.TabIndex = 4
        Me.bt_smartadd.Text = "智能安装Mod"
        Me.bt_smartadd.UseVisualStyleBackColor = True
        '
        'bt_addpack
        '
        Me.bt_addpack.Location = New System.Drawing.Point(335, 24)
        Me.bt_addpack.Name = "bt_addpack"
        Me.bt_addpack.Size = New System.Drawing.Size(147, 23)
        Me.bt_addpack.TabIndex = 3
        Me.bt_addpack.Text = "安装Mod(自动安装包)"
        Me.bt_addpack.UseVisualStyleBackColor = True
        '
        'lv_mods
        '
        Me.lv_mods.AllowDrop = True
        Me.lv_mods.AutoArrange = False
        Me.lv_mods.CheckBoxes = True
        Me.lv_mods.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ch_name, Me.ch_index})
        Me.lv_mods.FullRowSelect = True
        Me.lv_mods.GridLines = True
        Me.lv_mods.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv_mods.Location = New System.Drawing.Point(9, 24)
        Me.lv_mods.MultiSelect = False
        Me.lv_mods.Name = "lv_mods"
        Me.lv_mods.Size = New System.Drawing.Size(320, 430)
        Me.lv_mods.TabIndex = 2
        Me.lv_mods.UseCompatibleStateImageBehavior = False
        Me.lv_mods.View = System.Windows.Forms.View.Details
        '
        'ch_name
        '
        Me.ch_name.Text = "名称"
        Me.ch_name.Width = 270
        '
        'ch_index
        '
        Me.ch_index.Text = "排序"
        Me.ch_index.Width = 45
        '
        'l_cset
        '
        Me.l_cset.AutoSize = True
        Me.l_cset.Location = New System.Drawing.Point(108, 7)
        Me.l_cset.Name = "l_cset"
        Me.l_cset.Size = New System.Drawing.Size(202, 13)
        Me.l_cset.TabIndex = 1
        Me.l_cset.Text = "NANANANANANANANANANANANANA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "当前选择Mod套装:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.omnitoolicon
        Me.PictureBox1.Location = New System.Drawing.Point(343, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.TabIndex = 70
        Me.PictureBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackgroundImage = My.Resources.Resources.minecraftforums
        Me.TabPage3.Controls.Add(Me.bt_forumtutorials)
        Me.TabPage3.Controls.Add(Me.bt_forumtools)
        Me.TabPage3.Controls.Add(Me.bt_forummaps)
        Me.TabPage3.Controls.Add(Me.bt_forumtextures)
        Me.TabPage3.Controls.Add(Me.bt_forummods)
        Me.TabPage3.Controls.Add(Me.bt_forumhome)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(488, 550)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "论坛"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'bt_forumtutorials
        '
        Me.bt_forumtutorials.Location = New System.Drawing.Point(8, 491)
        Me.bt_forumtutorials.Name = "bt_forumtutorials"
        Me.bt_forumtutorials.Size = New System.Drawing.Size(472, 34)
        Me.bt_forumtutorials.TabIndex = 5
        Me.bt_forumtutorials.Text = "Tutorials"
        Me.bt_forumtutorials.UseVisualStyleBackColor = True
        '
        'bt_forumtools
        '
        Me.bt_forumtools.Location = New System.Drawing.Point(8, 451)
        Me.bt_forumtools.Name = "bt_forumtools"
        Me.bt_forumtools.Size = New System.Drawing.Size(472, 34)
        Me.bt_forumtools.TabIndex = 4
        Me.bt_forumtools.Text = "Tools"
        Me.bt_forumtools.UseVisualStyleBackColor = True
        '
        'bt_forummaps
        '
        Me.bt_forummaps.Location = New System.Drawing.Point(8, 411)
        Me.bt_forummaps.Name = "bt_forummaps"
        Me.bt_forummaps.Size = New System.Drawing.Size(472, 34)
        Me.bt_forummaps.TabIndex = 3
        Me.bt_forummaps.Text = "Maps"
        Me.bt_forummaps.UseVisualStyleBackColor = True
        '
        'bt_forumtextures
        '
        Me.bt_forumtextures.Location = New System.Drawing.Point(8, 371)
        Me.bt_forumtextures.Name = "bt_forumtextures"
        Me.bt_forumtextures.Size = New System.Drawing.Size(472, 34)
        Me.bt_forumtextures.TabIndex = 2
        Me.bt_forumtextures.Text = "Texture Packs"
        Me.bt_forumtextures.UseVisualStyleBackColor = True
        '
        'bt_forummods
        '
        Me.bt_forummods.Location = New System.Drawing.Point(8, 331)
        Me.bt_forummods.Name = "bt_forummods"
        Me.bt_forummods.Size = New System.Drawing.Size(472, 34)
        Me.bt_forummods.TabIndex = 1
        Me.bt_forummods.Text = "Mods"
        Me.bt_forummods.UseVisualStyleBackColor = True
        '
        'bt_forumhome
        '
        Me.bt_forumhome.Location = New System.Drawing.Point(8, 291)
        Me.bt_forumhome.Name = "bt_forumhome"
        Me.bt_forumhome.Size = New System.Drawing.Size(472, 34)
        Me.bt_forumhome.TabIndex = 0
        Me.bt_forumhome.Text = "Home"
        Me.bt_forumhome.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.WebBrowser1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(488, 550)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "聊天室"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(482, 544)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("http://chat.example/", System.UriKind.Absolute)
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.RichTextBox1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(488, 550)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "制作者名单"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 518)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(382, 26)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "MineMod Omni-Tool by examplecreator is licensed under a Creative Commons" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attribution-NonCommercial-NonDerivs 3.0 Unported License" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Enabled = False
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 7)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(471, 508)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.bt_changeminesource)
        Me.TabPage6.Controls.Add(Me.bt_readmodloaderlog)
        Me.TabPage6.Controls.Add(Me.cb_applyonexit)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(488, 550)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "设置"
        '
        'bt_changeminesource
        '
        Me.bt_changeminesource.Location = New System.Drawing.Point(9, 83)
        Me.bt_changeminesource.Name = "bt_changeminesource"
        Me.bt_changeminesource.Size = New System.Drawing.Size(154, 23)
        Me.bt_changeminesource.TabIndex = 3
        Me.bt_changeminesource.Text = "请勿点击"
        Me.bt_changeminesource.UseVisualStyleBackColor = True
        '
        'bt_readmodloaderlog
        '
        Me.bt_readmodloaderlog.Location = New System.Drawing.Point(9, 53)
        Me.bt_readmodloaderlog.Name = "bt_readmodloaderlog"
        Me.bt_readmodloaderlog.Size = New System.Drawing.Size(154, 23)
        Me.bt_readmodloaderlog.TabIndex = 2
        Me.bt_readmodloaderlog.Text = "查看Modloader日志"
        Me.bt_readmodloaderlog.UseVisualStyleBackColor = True
        '
        'cb_applyonexit
        '
        Me.cb_applyonexit.AutoSize = True
        Me.cb_applyonexit.Location = New System.Drawing.Point(9, 29)
        Me.cb_applyonexit.Name = "cb_applyonexit"
        Me.cb_applyonexit.Size = New System.Drawing.Size(210, 17)
        Me.cb_applyonexit.TabIndex = 1
        Me.cb_applyonexit.Text = "软件关闭时应用修改"
        Me.cb_applyonexit.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Mod管理器设置"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.Button8)
        Me.TabPage7.Controls.Add(Me.Button7)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Button6)
        Me.TabPage7.Controls.Add(Me.Button5)
        Me.TabPage7.Controls.Add(Me.bt_helpchangesource)
        Me.TabPage7.Controls.Add(Me.bt_helpbackup)
        Me.TabPage7.Controls.Add(Me.bt_helpaddmod)
        Me.TabPage7.Controls.Add(Me.Label9)
        Me.TabPage7.Controls.Add(Me.Button1)
        Me.TabPage7.Controls.Add(Me.Label8)
        Me.TabPage7.Controls.Add(Me.TextBox1)
        Me.TabPage7.Controls.Add(Me.Label4)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(488, 550)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "帮助"
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(33, 385)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(410, 23)
        Me.Button8.TabIndex = 12
        Me.Button8.Text = "聊天室"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(33, 356)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(410, 23)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "Forum Browser"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 270)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(225, 25)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Technical Documents:"
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(33, 327)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(410, 23)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "Backup System"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(33, 298)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(410, 23)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Mod Management"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'bt_helpchangesource
        '
        Me.bt_helpchangesource.Location = New System.Drawing.Point(33, 225)
        Me.bt_helpchangesource.Name = "bt_helpchangesource"
        Me.bt_helpchangesource.Size = New System.Drawing.Size(410, 23)
        Me.bt_helpchangesource.TabIndex = 7
        Me.bt_helpchangesource.Text = "How to reset the source of .minecraft?"
        Me.bt_helpchangesource.UseVisualStyleBackColor = True
        '
        'bt_helpbackup
        '
        Me.bt_helpbackup.Location = New System.Drawing.Point(33, 196)
        Me.bt_helpbackup.Name = "bt_helpbackup"
        Me.bt_helpbackup.Size = New System.Drawing.Size(410, 23)
        Me.bt_helpbackup.TabIndex = 6
        Me.bt_helpbackup.Text = "How to backup my files?"
        Me.bt_helpbackup.UseVisualStyleBackColor = True
        '
        'bt_helpaddmod
        '
        Me.bt_helpaddmod.Location = New System.Drawing.Point(33, 167)
        Me.bt_helpaddmod.Name = "bt_helpaddmod"
        Me.bt_helpaddmod.Size = New System.Drawing.Size(410, 23)
        Me.bt_helpaddmod.TabIndex = 5
        Me.bt_helpaddmod.Text = "How to add a mod?"
        Me.bt_helpaddmod.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(195, 25)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Popular Questions:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(368, 62)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Search"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(9, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(222, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Try search for help by typing keywords below:"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(9, 64)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(353, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(333, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "MineMod Omni Tool User Manual"
        '
        'fm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 602)
        Me.Controls.Add(Me.ms_main)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_main"
        Me.Text = "MineMod Omni-Tool Reborn (Version 1.0F5汉化版)"
        Me.ms_main.ResumeLayout(False)
        Me.ms_main.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ms_main As System.Windows.Forms.MenuStrip
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bt_editbackup As System.Windows.Forms.Button
    Friend WithEvents l_changecount As System.Windows.Forms.Label
    Friend WithEvents pb_backups As System.Windows.Forms.ProgressBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt_restorefrombackup As System.Windows.Forms.Button
    Friend WithEvents pb_mod As System.Windows.Forms.ProgressBar
    Friend WithEvents bt_apply As System.Windows.Forms.Button
    Friend WithEvents bt_deletebackup As System.Windows.Forms.Button
    Friend WithEvents bt_schedulebackup As System.Windows.Forms.Button
    Friend WithEvents bt_createbackup As System.Windows.Forms.Button
    Friend WithEvents bt_run As System.Windows.Forms.Button
    Friend WithEvents bt_createset As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lv_backups As System.Windows.Forms.ListView
    Friend WithEvents lb_modset As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt_deletemod As System.Windows.Forms.Button
    Friend WithEvents bt_editmod As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents bt_createpack As System.Windows.Forms.Button
    Friend WithEvents bt_addmanual As System.Windows.Forms.Button
    Friend WithEvents bt_smartadd As System.Windows.Forms.Button
    Friend WithEvents bt_addpack As System.Windows.Forms.Button
    Friend WithEvents l_cset As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lv_mods As System.Windows.Forms.ListView
    Friend WithEvents ch_name As System.Windows.Forms.ColumnHeader
    Friend WithEvents ch_index As System.Windows.Forms.ColumnHeader
    Friend WithEvents bt_deleteset As System.Windows.Forms.Button
    Friend WithEvents bt_editset As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents bt_forumtutorials As System.Windows.Forms.Button
    Friend WithEvents bt_forumtools As System.Windows.Forms.Button
    Friend WithEvents bt_forummaps As System.Windows.Forms.Button
    Friend WithEvents bt_forumtextures As System.Windows.Forms.Button
    Friend WithEvents bt_forummods As System.Windows.Forms.Button
    Friend WithEvents bt_forumhome As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents bt_changeminesource As System.Windows.Forms.Button
    Friend WithEvents bt_readmodloaderlog As System.Windows.Forms.Button
    Friend WithEvents cb_applyonexit As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents bt_helpchangesource As System.Windows.Forms.Button
    Friend WithEvents bt_helpbackup As System.Windows.Forms.Button
    Friend WithEvents bt_helpaddmod As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ModsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddPackageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmartAdderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddManuallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreatePackageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunMinecraftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplyChangesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForumsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TexturePacksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutorialsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
