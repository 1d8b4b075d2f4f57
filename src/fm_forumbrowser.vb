''' <summary>
''' Embedded browser for forum topic pages. Loading navigates to whatever browseuri already holds.
''' Each pick in the link list stores one of ten fixed topic addresses in that shared field and then
''' navigates to it, so the last page viewed stays in browseuri for the next time the form opens.
''' </summary>
Public Class fm_forumbrowser

    Private Sub fm_forumbrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps script errors on the forum pages from raising dialogs.
        wb_forumbrowser.ScriptErrorsSuppressed = True
        wb_forumbrowser.Navigate(New System.Uri(browseuri))
    End Sub

    Private Sub lb_links_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_links.SelectedIndexChanged
        ' An index outside 0 to 9, such as -1 when the selection is cleared, matches no case, so
        ' browseuri is unchanged and the current page is loaded again.
        Select Case lb_links.SelectedIndex
            Case 0
                browseuri = "http://www.minecraftforum.net/topic/517360-v13-minemod-omni-tool-mod-manager-backup-tool-web-browser-minecraft-launcher/"
            Case 1
                browseuri = "http://www.minecraftforum.net/topic/75440-v181-risugamis-mods-everything-updated/"
            Case 2
                browseuri = "http://www.minecraftforum.net/topic/604928-173-industrialcraft²-v100/"
            Case 3
                browseuri = "http://www.minecraftforum.net/topic/682920-181-buildcraft-221-pipes-quarry-auto-crafting-building-engines/"
            Case 4
                browseuri = "http://www.minecraftforum.net/topic/249637-181-optifine-hd-a-fps-boost-hd-textures/"
            Case 5
                browseuri = "http://www.minecraftforum.net/topic/182918-181smp-flans-mods-planes-ww2-guns-vehicles-playerapi-moods-mputils-teams/"
            Case 6
                browseuri = "http://www.minecraftforum.net/topic/328725-181wireless-redstone-v14/"
            Case 7
                browseuri = "http://www.minecraftforum.net/topic/364525-181-equivalent-exchange-v416/"
            Case 8
                browseuri = "http://www.minecraftforum.net/topic/542215-181-water-shader-alpha-v4d/"
            Case 9
                browseuri = "http://www.minecraftforum.net/topic/519098-181-the-official-pokemobs-v047/"
        End Select

        wb_forumbrowser.Navigate(New System.Uri(browseuri))
    End Sub
End Class
