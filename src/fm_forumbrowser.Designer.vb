<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fm_forumbrowser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm_forumbrowser))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb_links = New System.Windows.Forms.ListBox()
        Me.wb_forumbrowser = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Popular Pages"
        '
        'lb_links
        '
        Me.lb_links.FormattingEnabled = True
        Me.lb_links.Items.AddRange(New Object() {"MineMod Omni Tool", "Risugami's Modloader", "IndustrialCraft2", "BuildCraft", "Optifine", "Flan's Mods", "Wireless Redstone", "Equivalent Exchange", "Water Shader Alpha", "PokeMods"})
        Me.lb_links.Location = New System.Drawing.Point(13, 30)
        Me.lb_links.Name = "lb_links"
        Me.lb_links.Size = New System.Drawing.Size(120, 433)
        Me.lb_links.TabIndex = 1
        '
        'wb_forumbrowser
        '
        Me.wb_forumbrowser.Location = New System.Drawing.Point(140, 13)
        Me.wb_forumbrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb_forumbrowser.Name = "wb_forumbrowser"
        Me.wb_forumbrowser.Size = New System.Drawing.Size(600, 449)
        Me.wb_forumbrowser.TabIndex = 2
        '
        'fm_forumbrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 474)
        Me.Controls.Add(Me.wb_forumbrowser)
        Me.Controls.Add(Me.lb_links)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "fm_forumbrowser"
        Me.Text = "Omni-Browser"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb_links As System.Windows.Forms.ListBox
    Friend WithEvents wb_forumbrowser As System.Windows.Forms.WebBrowser
End Class
