' Stand-in for Windows' regedit.exe. Only what Info > Export Config (exportconf in
' src/APSINGui.ConfigFirmwareTrigger.vb) runs is here: "regedit /e file key" writes the key, all its
' subkeys and their values to file in the text form of a Windows registry export. The registry is
' read through Microsoft.Win32.Registry.
Imports Microsoft.Win32

Module regedit

    Function Main(ByVal args As String()) As Integer
        Dim path As String
        Dim subpath As String
        Dim rk As RegistryKey
        Dim sb As New Text.StringBuilder

        If args.Length < 3 OrElse args(0).ToLower <> "/e" Then
            Console.Error.WriteLine("usage: regedit /e file HKEY_LOCAL_MACHINE\key")
            Return 1
        End If

        ' A trailing backslash is allowed; Windows argument splitting may also leave a quote there.
        path = args(2).TrimEnd(""""c, "\"c)
        If Not path.ToUpper.StartsWith("HKEY_LOCAL_MACHINE\") Then
            Console.Error.WriteLine("only keys below HKEY_LOCAL_MACHINE can be exported")
            Return 1
        End If
        subpath = path.Substring("HKEY_LOCAL_MACHINE\".Length)

        ' Mono keeps a changed key in the writing process and saves it to its file 3 seconds after
        ' the change, so the values the program has just set are on disk only after that.
        Threading.Thread.Sleep(4000)

        rk = Registry.LocalMachine.OpenSubKey(subpath)
        If rk Is Nothing Then
            Console.Error.WriteLine("The specified key name does not exist: " & path)
            Return 1
        End If

        sb.Append("Windows Registry Editor Version 5.00" & vbCrLf & vbCrLf)
        writekey(sb, rk, path)
        rk.Close()

        ' Windows writes these files as UTF-16 with a byte order mark.
        IO.File.WriteAllText(args(1), sb.ToString, Text.Encoding.Unicode)
        Return 0
    End Function

    Private Sub writekey(ByVal sb As Text.StringBuilder, ByVal rk As RegistryKey, ByVal path As String)
        Dim valname As String
        Dim subname As String
        Dim names As String()
        Dim sk As RegistryKey

        sb.Append("[" & path & "]" & vbCrLf)
        For Each valname In rk.GetValueNames
            If valname = "" Then
                sb.Append("@=")
            Else
                sb.Append("""" & escape(valname) & """=")
            End If
            If rk.GetValueKind(valname) = RegistryValueKind.DWord Then
                sb.Append("dword:" & CInt(rk.GetValue(valname)).ToString("x8"))
            Else
                sb.Append("""" & escape(rk.GetValue(valname).ToString) & """")
            End If
            sb.Append(vbCrLf)
        Next
        sb.Append(vbCrLf)

        names = rk.GetSubKeyNames
        Array.Sort(names, StringComparer.OrdinalIgnoreCase)
        For Each subname In names
            sk = rk.OpenSubKey(subname)
            writekey(sb, sk, path & "\" & subname)
            sk.Close()
        Next
    End Sub

    Private Function escape(ByVal s As String) As String
        Return s.Replace("\", "\\").Replace("""", "\""")
    End Function
End Module
