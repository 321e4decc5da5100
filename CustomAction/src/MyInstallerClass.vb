' Runs as an installer custom action after the install commits, copying each top-level file from a
' "Zusatzdateien" folder next to the install source into a fixed folder under the all-users data
' root, and reporting problems by message box.
Imports System.Configuration.Install
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Permissions
<System.ComponentModel.RunInstaller(True)> Public Class MyInstallerClass
    Inherits System.Configuration.Install.Installer
    <SecurityPermission(SecurityAction.Demand)> _
    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)

        Dim dir As String = Context.Parameters("source") + "Zusatzdateien"
        ' A path with exactly one leading backslash gets a second one, so it becomes a UNC path
        ' such as \\server\share.
        If (dir.StartsWith("\")) And (Not (dir.Substring(1, 1) = "\")) Then
            dir = "\" + dir
        End If
        Try
            ' The three nested GetDirectoryName calls remove the last three segments of the
            ' all-users application-data path.
            Dim destdir As String = Path.GetDirectoryName(Path.GetDirectoryName(Path.GetDirectoryName(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData))) & "\CalroLix GmbH\UDSProg\"
            If Not Directory.Exists(destdir) Then Directory.CreateDirectory(destdir)
            If Directory.Exists(dir) Then
                For Each Datei As String In Directory.GetFiles(dir)
                    ' Overwrite is True, so a reinstall replaces earlier copies; subfolders are
                    ' skipped.
                    File.Copy(Datei, destdir + Path.GetFileName(Datei), True)
                Next
            Else
                MsgBox("Der Ordner " & dir & " existiert nicht. Die Zusatzdateien konnten nicht kopiert werden. UDSProg wird möglicherweise nicht funktionieren.")
            End If
        Catch ex As Exception
            ' The exception is only shown, never rethrown, so the commit still completes.
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub
End Class
