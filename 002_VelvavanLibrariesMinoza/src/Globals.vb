''' <summary>
''' Values shared by the library's classes and dialogs. DataPath holds the library's
''' configuration files; Config.New replaces it with the folder named in datapath.txt.
''' AppIcon is the icon of the library's dialogs; MinozaController sets it from its parent form.
''' </summary>
Public Module Globals
    Public DataPath As String = My.Application.Info.DirectoryPath()
    Public AppIcon As System.Drawing.Icon
End Module
