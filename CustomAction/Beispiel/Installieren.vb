' Example host of the custom action, doing the setup's part and no more (Mono's installutil cannot host it):
' it makes a MyInstallerClass, gives it the setup's source folder (the first argument) as the Context
' parameter "source", ending in a separator, and calls Commit.
Module Installieren
    Sub Main(ByVal args() As String)
        Dim loc_Installer As New CustomAction.MyInstallerClass
        Dim loc_Quelle As String = IO.Path.GetFullPath(args(0)).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        loc_Installer.Context = New Configuration.Install.InstallContext()
        loc_Installer.Context.Parameters("source") = loc_Quelle
        loc_Installer.Commit(New Collections.Hashtable)
    End Sub
End Module
