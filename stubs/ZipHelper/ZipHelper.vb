' Stand-in for the zip wrapper class KellermanSoftware.SharpZipWrapper.ZipHelper that
' src/fwcompress.vb packs and unpacks firmware packages with. Only the two members fwcompress calls
' are here; the zip work is handed on to SharpZipLib. An empty password means none.
Imports ICSharpCode.SharpZipLib.Zip

Namespace KellermanSoftware.SharpZipWrapper
    Public Class ZipHelper

        ' Adds the files of folder that match fileMask (a name or a mask such as *.bin) to zipPath.
        ' The zip is created when missing; entries it already holds are kept.
        Public Sub AddFilesToZip(ByVal zipPath As String, ByVal folder As String, ByVal fileMask As String, ByVal recurse As Boolean, ByVal password As String)
            Dim zf As ZipFile
            Dim searchOpt As IO.SearchOption = IO.SearchOption.TopDirectoryOnly
            Dim root As String
            Dim file As String

            If folder = "" Then
                folder = "."
            End If
            If recurse Then
                searchOpt = IO.SearchOption.AllDirectories
            End If
            root = IO.Path.GetFullPath(folder).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar

            If IO.File.Exists(zipPath) Then
                zf = New ZipFile(zipPath)
            Else
                zf = ZipFile.Create(zipPath)
            End If
            If password <> "" Then
                zf.Password = password
            End If

            zf.BeginUpdate()
            For Each file In IO.Directory.GetFiles(folder, fileMask, searchOpt)
                ' The entry name is the path below folder.
                zf.Add(file, IO.Path.GetFullPath(file).Substring(root.Length))
            Next
            zf.CommitUpdate()
            zf.Close()
        End Sub

        ' Extracts every entry of zipPath into destFolder, keeping the entries' subfolders.
        Public Sub ExtractFilesFromZip(ByVal zipPath As String, ByVal destFolder As String, ByVal password As String)
            Dim fz As New FastZip

            If password <> "" Then
                fz.Password = password
            End If
            fz.ExtractZip(zipPath, destFolder, Nothing)
        End Sub
    End Class
End Namespace
