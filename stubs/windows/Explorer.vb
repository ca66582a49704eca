' Stand-in for Windows' explorer.exe and shell32.dll in the stand-in Windows folder: the two PE files
' are this source compiled with the icons that IconGen writes, for the programs that read their icons.
' IconManager's folder-icon library FolderIcon.dll (blank placeholder icons) is made the same way.
Module Explorer
    Sub Main()
    End Sub
End Module
