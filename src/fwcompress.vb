''' <summary>
''' Builds and unpacks firmware packages, which are zip archives whose bytes are shifted in place by
''' a position-dependent amount. compress adds each source file to the zip at dest and then
''' scrambles dest. uncompress copies the package into the dest folder, unscrambles that copy and
''' extracts it there; it returns -1 when unscrambling fails.
''' </summary>
Public Class fwcompress
    Public Shared Function compress(ByVal src As String(), ByVal dest As String) As Integer

        Dim zip = New KellermanSoftware.SharpZipWrapper.ZipHelper
        Dim zfile As String
        For Each zfile In src
            zip.AddFilesToZip(dest, _
                              IO.Path.GetDirectoryName(zfile), _
                              IO.Path.GetFileName(zfile), _
                              False, _
                              "")
        Next

        ' Runs only after every file is in the archive, since the scrambled file is no longer a
        ' readable zip.
        ScrambleFWPackage(dest)

        MessageBox.Show("Finished")
        Return (0)
    End Function

    Public Shared Function uncompress(ByVal src As String, ByVal dest As String) As Integer

        Dim tmppkgnm As String
        ' Working copy in the target folder. A copy left there by an earlier unpacking is
        ' overwritten.
        tmppkgnm = dest & IO.Path.DirectorySeparatorChar & "alrolor_apsin_tmppkg"
        Dim finfo As System.IO.FileInfo
        finfo = New IO.FileInfo(src)
        finfo.CopyTo(tmppkgnm, True)
        finfo = New IO.FileInfo(tmppkgnm)
        ' The copy can keep a read-only flag from src; clearing it lets the unscramble step reopen
        ' the copy for writing.
        finfo.IsReadOnly = False
        If deScrambleFWPackage(tmppkgnm) <> 0 Then Return (-1)

        Dim zip = New KellermanSoftware.SharpZipWrapper.ZipHelper
        zip.ExtractFilesFromZip(tmppkgnm, dest, "")

        Return (0)
    End Function
    Private Shared Function ScrambleFWPackage(ByVal file As String) As Integer
        Dim br As System.IO.BinaryReader
        Dim bw As System.IO.BinaryWriter
        Dim i As Integer
        Dim finfo As New System.IO.FileInfo(file)
        Dim fs As System.IO.FileStream
        Dim inbuf() As Byte
        Dim len As Integer
        Dim flen As Long = finfo.Length

        ' Empty files and files over Integer.MaxValue bytes are refused, so len fits an Integer
        ' and the loops run at least once.
        If (flen > &H7FFFFFFF Or flen <= 0) Then
            MsgBox("File size error while assembling firmware package")
            Return (-1)
        End If
        len = CInt(flen)

        ReDim inbuf(len)
        ' The whole file is read into memory first because reopening it with Create truncates it.
        fs = finfo.Open(IO.FileMode.Open, IO.FileAccess.Read)
        br = New System.IO.BinaryReader(fs)
        For i = 0 To len - 1
            ' Adds the position modulo 256 plus 90, wrapping at 256. Byte 16 at position 3 becomes
            ' (16+3+90) And 255 = 109; at position 256 the position part restarts at 0.
            inbuf(i) = (br.ReadByte + (i And &HFF) + 90) And &HFF
        Next

        br.Close()
        fs.Close()
        fs = finfo.Open(IO.FileMode.Create, IO.FileAccess.Write)
        bw = New System.IO.BinaryWriter(fs)
        For i = 0 To len - 1
            bw.Write(inbuf(i))
        Next

        bw.Close()
        fs.Close()

        Return (0)
    End Function

    Private Shared Function deScrambleFWPackage(ByVal file As String) As Integer
        Dim br As System.IO.BinaryReader
        Dim bw As System.IO.BinaryWriter
        Dim i As Integer
        Dim finfo As New System.IO.FileInfo(file)
        Dim fs As System.IO.FileStream
        Dim inbuf() As Byte
        Dim len As Integer
        Dim flen As Long = finfo.Length

        If (flen > &H7FFFFFFF Or flen <= 0) Then
            MsgBox("File size error while disassembling firmware package")
            Return (-1)
        End If
        len = CInt(flen)

        ReDim inbuf(len)
        fs = finfo.Open(IO.FileMode.Open, IO.FileAccess.Read)
        br = New System.IO.BinaryReader(fs)
        For i = 0 To len - 1
            ' Subtracts the same shift, and the 512 keeps the sum positive before masking. 109 at
            ' position 3 gives (109+512-3-90) And 255 = 528 And 255 = 16, the original byte.
            inbuf(i) = (br.ReadByte + 512 - (i And &HFF) - 90) And &HFF
        Next

        br.Close()
        fs.Close()
        fs = finfo.Open(IO.FileMode.Create, IO.FileAccess.Write)
        bw = New System.IO.BinaryWriter(fs)
        For i = 0 To len - 1
            bw.Write(inbuf(i))
        Next

        bw.Close()
        fs.Close()

        Return (0)
    End Function
End Class
