' Shared state for the whole program: folder and file paths under the roaming application data
' folder, string collections, and fields that forms use to hand values to each other, such as
' selecteditem for fm_editset, browseuri for fm_forumbrowser and pickedhelp for fm_helpviewer.
Imports System.Collections.Specialized

Module md_variables

    ''' <summary>
    ''' Only the first character of the system directory, the drive letter, e.g. "C" from
    ''' "C:\Windows\system32", or "" where the system directory is empty, as under Mono.
    ''' </summary>
    Public drive As String = Left(System.Environment.SystemDirectory, 1)
    Public appdata As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

    ''' <summary>
    ''' Initializers run in declaration order, so appdata must come before root and root before the
    ''' folders. With appdata "C:\Users\name\AppData\Roaming", sets becomes
    ''' "C:\Users\name\AppData\Roaming\omnitool\sets".
    ''' </summary>
    Public root As String = appdata & "\omnitool"
    Public temp As String = root & "\temp"
    Public core As String = root & "\core"
    Public mods As String = root & "\mods"
    Public library As String = root & "\library"
    Public config As String = root & "\config"
    Public template As String = root & "\template"
    Public sets As String = root & "\sets"
    Public backups As String = root & "\backups"
    Public docs As String = root & "\docs"
    ''' <summary>
    ''' These four are file paths inside config, not folders.
    ''' </summary>
    Public currentset As String = config & "\currentset.txt"
    Public minelocate As String = config & "\minelocate.txt"
    Public version As String = config & "\version.txt"
    Public saveonexit As String = config & "\saveonexit.txt"

    Public userpath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
    Public desktop As String = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    Public user As String = System.Environment.UserName

    Public space As String = " "
    ''' <summary>
    ''' Chr(34) is the double-quote character, kept so it can be concatenated into strings.
    ''' </summary>
    Public quote As String = Chr(34)

    ''' <summary>
    ''' Each collection is created once when the module initializes and is shared by every user of
    ''' it.
    ''' </summary>
    Public modnames As New StringCollection

    Public manjar As New StringCollection
    Public manmain As New StringCollection
    Public manbin As New StringCollection
    Public manresources As New StringCollection
    Public mantexture As New StringCollection
    Public manmods As New StringCollection
    Public something As New StringCollection

    ''' <summary>
    ''' These have no initializer and hold Nothing until assigned.
    ''' </summary>
    Public minemain As String
    Public minebin As String
    Public mineconfig As String
    Public minemods As String
    Public mineresources As String
    Public minesaves As String
    Public minescreenshots As String
    Public minestats As String
    Public texturepacks As String

    Public packpath As String

    Public smartmod As String

    Public mantype As Integer

    Public selecteditem As String
    Public selectedid As Integer

    Public nochanges As ULong

    Public pickedhelp As String

    Public browseuri As String

    Public mcram As ULong
    Public cram As ULong
    Public uram As ULong
    Public optip As String

End Module
