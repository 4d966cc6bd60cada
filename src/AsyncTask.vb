' Runs instrument operations as background tasks, each derived from APSINAsyncFun, over the
' connection identified by Caller.sock_id. AsyncSub does the blocking I/O and records a status in
' Result, and CallbSub hands that status (and a reply string for some tasks) to an optional
' delegate through Caller.Parent.Invoke. When a socket call returns VI_ERROR_TMO, the task invokes
' Caller.RaiseTimeoutSync and stops its sequence early. The commands are text lines, with
' Environment.NewLine appended and encoded with Encoding.Default. The firmware tasks add file
' uploads, a progress loop that parses "x/y" lines into p_obj.Fraction, and a serial-number-based
' choice of binaries.
Imports System.Threading

''' <summary>
''' Sends one command built by APSINcomm.assemble_command from two strings and four integers, and
''' reports only the resulting status.
''' </summary>
Public Class ASSEMBLE_COMMAND
    Inherits APSINAsyncFun
    Dim s_value As String
    Dim s_value2 As String
    Dim len As Integer
    Dim device As Integer
    Dim identifier As Integer
    Dim flag As Integer
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As Integer)
    Public Sub New(ByVal s_value As String, ByVal s_value2 As String, ByVal len As Integer, ByVal device As Integer, ByVal identifier As Integer, ByVal flag As Integer, ByVal Callback As CallbackDel)
        Me.s_value = s_value
        Me.s_value2 = s_value2
        Me.len = len
        Me.device = device
        Me.identifier = identifier
        Me.flag = flag
        Me.Callback = Callback
        ' Every constructor in this file presets Result to VI_ERROR_SYSTEM_ERROR, so a callback
        ' fired for a task whose AsyncSub never assigned Result reports a system error.
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        ' Note: assemble_command() returns a Status for itself! The task result, the *assembled* result, will be stored in value
        Me.Result = APSINcomm.assemble_command(Me.Caller.sock_id, s_value, s_value2, Me.len, Me.device, Me.identifier, Me.flag, False)
        ' The timeout is raised on the parent through Invoke; any other status is passed unchanged
        ' to CallbSub.
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
        End If
    End Sub
    ''' <summary>
    ''' Callback is optional; when it is Nothing the result is dropped, and when set it is called on
    ''' the parent with Result boxed in an object array.
    ''' </summary>
    Public Overrides Sub CallbSub()
        If Not Callback Is Nothing Then
            Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result})
        End If
    End Sub
End Class

''' <summary>
''' Writes one command line, then reads a single reply line of up to 1024 bytes and passes the
''' status and decoded reply to the callback.
''' </summary>
Public Class APQUERY
    Inherits APSINAsyncFun
    Public sndBuf(0) As Byte
    Dim retCount As Integer
    Dim rcvBuf(0) As Byte
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As ViStatus, ByVal rcvStr As String)
    Public Sub New(ByVal sndStr As String, ByVal callback As CallbackDel)
        MyBase.New()
        MyType = APSINAsyncFunTypes.QUERY
        ' The newline terminator is appended here, so callers pass the bare command text.
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr & System.Environment.NewLine)
        Me.Callback = callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' The receive buffer is grown to 1024 bytes just before the read and then cut to the count
        ' actually received.
        Array.Resize(rcvBuf, 1024)
        Me.Result = APSINcomm.apsin_sock_gets(Me.Caller.sock_id, rcvBuf, rcvBuf.Length, retCount)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' A 12-byte reply, for example, leaves retCount = 12 and a 12-byte buffer. On a timeout
        ' this step is skipped, so the buffer keeps its earlier length.
        Array.Resize(rcvBuf, retCount)
    End Sub
    Public Overrides Sub CallbSub()
        If Not Callback Is Nothing Then
            ' The reply bytes are decoded with the same Default encoding used to send, including
            ' any line terminator that apsin_sock_gets left in the buffer.
            Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result, System.Text.Encoding.Default.GetString(rcvBuf)})
        End If
    End Sub
    ''' <summary>
    ''' Empty handler with the callback's shape; pass it when the reply should be ignored.
    ''' </summary>
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)
    End Sub
End Class

''' <summary>
''' Writes one command line without reading a reply, and reports only the status of the write.
''' </summary>
Public Class APWRITE
    Inherits APSINAsyncFun
    Public sndBuf(0) As Byte
    Public MyRid As ReplaceID
    Dim retCount As Integer
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As ViStatus)
    ''' <summary>
    ''' rid defaults to ReplaceID.NONE when the caller gives none; it is stored in MyRid together
    ''' with MyType = WRITE.
    ''' </summary>
    Public Sub New(ByVal sndStr As String, ByVal callback As CallbackDel, Optional ByVal rid As ReplaceID = ReplaceID.NONE)
        MyBase.New()
        MyType = APSINAsyncFunTypes.WRITE
        MyRid = rid
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr & System.Environment.NewLine)
        Me.Callback = callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
    End Sub
    Public Overrides Sub CallbSub()
        If Not Callback Is Nothing Then
            Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result})
        End If
    End Sub
    Public Shared Sub DiscResp(ByVal result As ViStatus, ByVal rcvStr As String)
    End Sub
End Class

''' <summary>
''' Sends a command line, uploads a local file on the same socket, and then returns one reply line,
''' in the order described on AsyncSub.
''' </summary>
Public Class WRITEFROMFILERABBIT
    Inherits APSINAsyncFun
    Dim sndBuf(0) As Byte
    Dim Path(0) As Byte
    Dim p_obj As Progress
    Dim retCount As Integer
    Dim rcvBuf(0) As Byte
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As ViStatus, ByVal rcvStr As String)
    Public Sub New(ByVal sndStr As String, ByVal Path As String, ByVal p_obj As Progress, ByVal Callback As CallbackDel)
        MyBase.New()
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr & System.Environment.NewLine)
        ' The file path is encoded as bytes without a terminator, unlike the command, which gets a
        ' newline.
        Me.Path = System.Text.Encoding.Default.GetBytes(Path)
        Me.p_obj = p_obj
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub

    ''' <summary>
    ''' Sequence: command line, file upload with progress in p_obj.Fraction, then one reply line
    ''' of up to 1024 bytes.
    ''' </summary>
    Public Overrides Sub AsyncSub()
        Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        Me.Result = APSINcomm.apsin_sock_putfile(Me.Caller.sock_id, Path, Me.p_obj.Fraction)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            ' Later stages run only if the earlier ones did not time out; a non-timeout error from
            ' putfile still goes on to the reply read, which overwrites Result.
            MsgBox("Timeout in sock_putfile()")
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        Array.Resize(rcvBuf, 1024)
        Me.Result = APSINcomm.apsin_sock_gets(Me.Caller.sock_id, rcvBuf, rcvBuf.Length, retCount)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Timeout in sock_gets()")
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        Array.Resize(rcvBuf, retCount)
    End Sub
    Public Overrides Sub CallbSub()
        If Not Callback Is Nothing Then
            Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result, System.Text.Encoding.Default.GetString(rcvBuf)})
        End If
    End Sub
End Class


''' <summary>
''' Sends a command line and then receives the instrument's output into a local file; no reply line
''' is read afterwards.
''' </summary>
Public Class READTOFILERABBIT
    Inherits APSINAsyncFun
    Dim sndBuf(0) As Byte
    Dim Path(0) As Byte
    Dim p_obj As Progress
    Dim retCount As Integer
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As ViStatus)
    Public Sub New(ByVal sndStr As String, ByVal Path As String, ByVal p_obj As Progress, ByVal Callback As CallbackDel)
        MyBase.New()
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr & System.Environment.NewLine)
        Me.Path = System.Text.Encoding.Default.GetBytes(Path)
        Me.p_obj = p_obj
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub

    Public Overrides Sub AsyncSub()
        Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' The byte and line counters in p_obj are handed to apsin_sock_getfile together with the
        ' encoded path. Result is its status, timeout aside.
        Me.Result = APSINcomm.apsin_sock_getfile(Me.Caller.sock_id, Path, Me.p_obj.Bytes, Me.p_obj.Lines)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Timeout in sock_getfile()")
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
    End Sub
    Public Overrides Sub CallbSub()
        If Not Callback Is Nothing Then
            Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result})
        End If
    End Sub

End Class

''' <summary>
''' Full firmware update: it reads the serial number, unpacks the package into a temp folder, picks
''' the binaries that fit the hardware, optionally uploads the HC file over the socket, and finally
''' runs the loader for the RCM binary.
''' </summary>
Public Class FWUPLOAD
    Inherits APSINAsyncFun
    ''' <summary>
    ''' One Progress object per task; the HC upload, its progress loop and the loader all report
    ''' into its Fraction.
    ''' </summary>
    Public p_obj As New Progress
    Dim ip(0) As Byte
    Dim path(0) As Byte
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As Integer)
    Public Sub New(ByVal ip As String, ByVal path As String, ByVal Callback As CallbackDel)
        MyBase.new()
        Me.NoConn = True
        Me.ip = System.Text.Encoding.Default.GetBytes(ip)
        Me.path = System.Text.Encoding.Default.GetBytes(path)
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Dim sndBuf(0) As Byte
        Dim rcvBuf(0) As Byte
        Dim ret_bytes As Integer
        Dim files() As String
        Dim temp_path As String

        Dim split_array() As String
        ' get serial number ... send *IDN? and wait for SN response
        sndBuf = System.Text.Encoding.Default.GetBytes("*IDN?" & System.Environment.NewLine)
        Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, ret_bytes)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            ' actually, this is not exactly nec., but we need to stop _here_ ...
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        Array.Resize(rcvBuf, 1024)
        Me.Result = APSINcomm.apsin_sock_gets(Me.Caller.sock_id, rcvBuf, rcvBuf.Length, ret_bytes)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            ' actually, this is not exactly nec., but we need to stop _here_ ...
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        Array.Resize(rcvBuf, ret_bytes)
        ' If the reply has fewer than three fields, split_array(2) throws inside the Try below,
        ' which ends the update with a system error.
        split_array = System.Text.Encoding.Default.GetString(rcvBuf).Split(",")
        ' GetDirectoryName strips the trailing separator that GetTempPath returns, so exactly one
        ' separator sits before the folder name.
        temp_path = System.IO.Path.GetDirectoryName(System.IO.Path.GetTempPath) & System.IO.Path.DirectorySeparatorChar & "alrolor_apsin_tmpfw"
        ' create firmware folder in %TEMP% ...
        Try
            IO.Directory.CreateDirectory(temp_path)

            ' now check if we can create a file in that directory. If we dont have the permissions to do so, put an  exception
            Dim fs As IO.FileStream = IO.File.Create(temp_path & System.IO.Path.DirectorySeparatorChar & "check_permission")
            fs.Close()
            IO.File.Delete(temp_path & System.IO.Path.DirectorySeparatorChar & "check_permission")
            ' Everything was ok


            ' ... to be able to unzip new FWs  there. Delte everything before
            Dim old_file As String
            ' Only files are removed; subdirectories left from an earlier run stay until the
            ' recursive delete after RunFWUpdate.
            files = IO.Directory.GetFiles(temp_path)
            For Each old_file In files
                IO.File.Delete(old_file)
            Next


            ' and run FW Update. RunFWUpdate sets Result itself, also on its early exits.
            RunFWUpdate(temp_path, split_array(2))
            ' now delete temp dir.
            IO.Directory.Delete(temp_path, True)

        Catch e As Exception
            ' something went wrong
            MsgBox("FW update failed: " + e.Message)
            ' Any exception from the folder steps, the serial lookup, unpacking or selection lands
            ' here, and Result is overwritten with a system error whatever RunFWUpdate had set.
            Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
        End Try
    End Sub
    ''' <summary>
    ''' Unpacks the package at path into FWPath, checks that the selected binaries exist, streams
    ''' the HC file when one is needed, then runs the loader. Each failure sets Result and returns
    ''' early, so the loader is reached only if every earlier stage succeeded.
    ''' </summary>
    Private Function RunFWUpdate(ByVal FWPath As String, ByVal SN As String) As Integer

        Dim sndBuf(0) As Byte
        Dim rcvBuf(0) As Byte
        Dim ret_bytes As Integer
        Dim HCbin As String
        Dim RCMbin As String
        HCbin = ""
        RCMbin = ""
        ' keep calm and carry on ... unpack FW
        fwcompress.uncompress(System.Text.Encoding.Default.GetString(path), FWPath)
        ' find matching binaries
        Dim sel_fw_res As Integer
        ' Return codes come from SelectFWBinaries: 0 ok, -1 no binary for this hardware, -2 bad
        ' serial number; any other value gets the generic message.
        sel_fw_res = SelectFWBinaries(FWPath, SN, RCMbin, HCbin)
        If sel_fw_res <> 0 Then
            If sel_fw_res = -1 Then
                MsgBox("Firmware Package contains no Binary for specified HW version")
            ElseIf sel_fw_res = -2 Then
                MsgBox("Invalid Serial Number - unable to determine HW version")
            Else
                MsgBox("Unknown Error while opening Firmware Package")
            End If
            Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
            Exit Function
        End If

        If HCbin <> "" Then
            HCbin = FWPath & "\" & HCbin
        End If
        ' The names from SelectFWBinaries are bare file names, so both are joined to the unpack
        ' folder. HCbin stays empty when no HC file is required.
        RCMbin = FWPath & "\" & RCMbin

        ' check if specified files exist. Try to open them, if it works, it means they do exist ;)
        Dim my_fstream As IO.FileStream
        Try
            ' Opening and closing the file is the existence test; any exception, not only a
            ' missing file, is reported as no matching binary.
            my_fstream = IO.File.Open(RCMbin, IO.FileMode.Open)
            my_fstream.Close()
        Catch
            MsgBox("could not open " & RCMbin & System.Environment.NewLine & "Firmware Package contains no Binary for specified HW version")
            Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
            Exit Function
        End Try
        If HCbin <> "" Then
            Try
                my_fstream = IO.File.Open(HCbin, IO.FileMode.Open)
                my_fstream.Close()
            Catch
                MsgBox("could not open " & HCbin & System.Environment.NewLine & "Firmware Package contains no Binary for specified HW version")
                Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
                Exit Function
            End Try
        End If

        ' The HC stage runs only for serial numbers whose second character is "2", the only case
        ' in which SelectFWBinaries names an HC file.
        If HCbin <> "" Then
            ' Send mdispfw/ command
            sndBuf = System.Text.Encoding.Default.GetBytes("mdispfw/" & System.Environment.NewLine)
            Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, ret_bytes)
            If Me.Result = ViStatus.VI_ERROR_TMO Then
                MsgBox("Timeout while initiating HC FW upload")
                Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
                Exit Function
            End If

            Me.Result = APSINcomm.apsin_sock_putfile(Me.Caller.sock_id, System.Text.Encoding.Default.GetBytes(HCbin), Me.p_obj.Fraction)
            If Me.Result = ViStatus.VI_ERROR_TMO Then
                MsgBox("Timeout while sending AVR FW file")
                Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
                Exit Function
            End If

            ' and sock_gets() for download progress ...
            Dim curr_string As String
            ' The loop ends only on a "done" line, a timeout, or a line that splits into something
            ' other than two parts; there is no iteration limit.
            While True
                Array.Resize(rcvBuf, 1024)
                Me.Result = APSINcomm.apsin_sock_gets(Me.Caller.sock_id, rcvBuf, rcvBuf.Length, ret_bytes)
                If Me.Result = ViStatus.VI_ERROR_TMO Then
                    MsgBox("Timeout while waiting for HC FW upload progress message")
                    Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
                    Exit Function
                End If
                Array.Resize(rcvBuf, ret_bytes)
                ' scan for "done" string
                curr_string = System.Text.Encoding.Default.GetString(rcvBuf)
                ' Lines for which IsMsg finds "/" are skipped; every other line is parsed as a
                ' count and a total separated by "/".
                If APSINGui.IsMsg(curr_string, "done") Then
                    Exit While
                ElseIf Not APSINGui.IsMsg(curr_string, "/") Then
                    ' update progress
                    Dim arr() As String
                    Dim delim(0) As Char
                    Try
                        delim(0) = "/"
                        arr = curr_string.Split(delim)
                        ' Anything not split into exactly two parts ends the update with a system
                        ' error, and the loader below does not run.
                        If arr.Length <> 2 Then
                            Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
                            Exit Function
                        End If
                        ' For "512/2048" Fraction is 512/2048 = 0.25. Values outside 0..1 are
                        ' clamped, and a parse error or division failure is swallowed, leaving
                        ' Fraction unchanged.
                        Me.p_obj.Fraction = Convert.ToDouble(arr(0)) / Convert.ToDouble(arr(1))
                        If Me.p_obj.Fraction < 0 Then
                            Me.p_obj.Fraction = 0
                        ElseIf Me.p_obj.Fraction > 1 Then
                            Me.p_obj.Fraction = 1
                        End If
                    Catch MyException As Exception
                    End Try
                    ' Else: do nothing
                End If
            End While
        End If

        ' The loader works from the IP bytes and the full RCM path rather than the open socket,
        ' and updates p_obj.Fraction as it goes.
        Me.Result = APSINcomm.loader(Me.ip, System.Text.Encoding.Default.GetBytes(RCMbin), Me.p_obj.Fraction)

        ' The returned status mirrors Result; AsyncSub ignores it and reads Result instead.
        Return CInt(Me.Result)
    End Function
    Public Overrides Sub CallbSub()
        Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result})
    End Sub

    ''' <summary>
    ''' Maps a 14-character serial number to an RCM binary name "rcm" + two type characters + eight
    ''' digits + ".bin", and to an HC file name. Example: a package with only rcm3112340000.bin and
    ''' SN "3123450000XXXX" gives searched digits 23450000. Digit 2 falls back to 1, 3 to 2, 4 to 3,
    ''' 5 to 4, and the rest stay 0, so RCMfile = "rcm3112340000.bin" and HCfile = "" because SN(1)
    ''' is "1".
    ''' </summary>
    Public Shared Function SelectFWBinaries(ByVal Path As String, ByVal SN As String, ByRef RCMfile As String, ByRef HCfile As String) As Integer
        ' check formal correctness of SN
        If (SN.Length <> 14) Then Return -2 ' error -2: Invalid SN

        ' Initialize Array for FW files
        Dim fw_files(8, 10) As Boolean
        For Each dummy_bool As Boolean In fw_files
            dummy_bool = False
        Next
        ' scan directory ...
        Dim files() As String = IO.Directory.GetFiles(Path, "rcm*.bin")
        ' Characters 5..12 of each file name are its eight digits; a name shorter than 13
        ' characters makes Substring throw to the caller.
        For Each curr_file As String In files
            ' select serial number substring ...
            curr_file = IO.Path.GetFileName(curr_file).Substring(5, 8)
            ' and set particular elements of the array to true
            Dim idx As Integer
            Dim char_val As Integer
            For idx = 0 To 7
                ' Val gives 0 for "0" and for non-digits, and those are never recorded.
                ' fw_files(pos, d) records that some file has digit d at position pos.
                char_val = Val(curr_file.Chars(idx))
                If ((char_val <= 9) And (char_val >= 1)) Then
                    fw_files(idx, char_val) = True
                End If
            Next
        Next

        ' Now, find matching full serial number, but with HWrev 0 (lowest) available!
        Dim matching_SN(8) As Char
        ' Characters 2..9 of the serial number are compared; the first two only select the type,
        ' and the last four are not used.
        Dim searched_SN = SN.Substring(2, 8)
        Dim idx2, char_val2 As Integer
        For idx2 = 0 To 7
            char_val2 = Val(searched_SN.Chars(idx2))
            ' Positions 6 and 7 are forced to 0, so they always come out as "0" in the file name
            ' whatever the serial number holds there.
            If (idx2 = 6 Or idx2 = 7) Then char_val2 = 0  ' hack for not changing the last 2 digits!
            matching_SN(idx2) = "0"
            If (char_val2 <> 0) Then
                ' Searches downward from the serial's digit to 1 for a digit some file has at this
                ' position. Each position is matched independently across all files.
                For char_val2 = char_val2 To 1 Step -1
                    If (fw_files(idx2, char_val2) = True) Then
                        matching_SN(idx2) = char_val2.ToString.Chars(0)
                        Exit For
                    End If
                Next
                ' A nonzero serial digit with no file digit at or below it means no usable binary,
                ' so the function returns -1.
                If (matching_SN(idx2) = "0") Then
                    Return -1
                End If
            End If
        Next

        Dim type(2) As Char
        ' Any first character other than "6" becomes "3", and any second character other than "2"
        ' becomes "1".
        If (SN.Chars(0) = "6") Then
            type(0) = "6"
        Else
            type(0) = "3"
        End If
        If (SN.Chars(1) = "2") Then
            type(1) = "2"
        Else
            type(1) = "1"
        End If

        ' Both char arrays have one slot more than used, so Substring drops the unfilled last
        ' slot.
        RCMfile = "rcm" & (New String(type)).Substring(0, 2) & (New String(matching_SN)).Substring(0, 8) & ".bin"
        ' Only type "x2" serial numbers get the fixed HC file name; otherwise HCfile is empty,
        ' which makes RunFWUpdate skip the HC stage.
        If (SN.Chars(1) = "2") Then
            HCfile = "hc0000000000.hex"
        Else
            HCfile = ""
        End If
        Return 0
    End Function
End Class

' This should only be a temporary version of FWUPLOAD. Therefore i'm not going to put any more effort into it ...
Public Class AVRFWUPLOAD
    Inherits APSINAsyncFun
    Public p_obj As New Progress
    Dim ip(0) As Byte
    Dim path(0) As Byte
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As Integer)
    Public Sub New(ByVal ip As String, ByVal path As String, ByVal Callback As CallbackDel)
        MyBase.new()
        Me.NoConn = True
        Me.ip = System.Text.Encoding.Default.GetBytes(ip)
        Me.path = System.Text.Encoding.Default.GetBytes(path)
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    ''' <summary>
    ''' Repeats the HC stage of RunFWUpdate with the given file path used as is: no unpacking, no
    ''' serial check and no loader run afterwards.
    ''' </summary>
    Public Overrides Sub AsyncSub()
        Dim sndBuf(0) As Byte
        Dim rcvBuf(0) As Byte
        Dim ret_bytes As Integer
        Dim currstring As String

        ' Send mdispfw/ command
        sndBuf = System.Text.Encoding.Default.GetBytes("mdispfw/" & System.Environment.NewLine)
        Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, ret_bytes)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Timeout while sending mdispfw/ command")
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If

        ' The path passed to the constructor goes straight to putfile, so it must name an existing
        ' local file.
        Me.Result = APSINcomm.apsin_sock_putfile(Me.Caller.sock_id, Me.path, Me.p_obj.Fraction)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Timeout while sending AVR FW file")
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If

        ' and sock_gets() for download progress ...

        While True
            Array.Resize(rcvBuf, 1024)
            Me.Result = APSINcomm.apsin_sock_gets(Me.Caller.sock_id, rcvBuf, rcvBuf.Length, ret_bytes)
            If Me.Result = ViStatus.VI_ERROR_TMO Then
                MsgBox("Timeout while waiting for HC upload progress message")
                Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
                Exit Sub
            End If
            Array.Resize(rcvBuf, ret_bytes)
            ' scan for "done" string
            currstring = System.Text.Encoding.Default.GetString(rcvBuf)
            ' Same line handling as in RunFWUpdate: "done" ends the loop, lines matching "/" are
            ' skipped, others are parsed as "x/y" and clamped to 0..1.
            If APSINGui.IsMsg(currstring, "done") Then
                Exit While
            ElseIf Not APSINGui.IsMsg(currstring, "/") Then
                ' update progress
                Dim arr() As String
                Dim delim(0) As Char
                Try
                    delim(0) = "/"
                    ' Same "x/y" progress format as in FWUPLOAD; any other shape ends the upload
                    ' with a system error.
                    arr = currstring.Split(delim)
                    If arr.Length <> 2 Then
                        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
                        Exit Sub
                    End If
                    Me.p_obj.Fraction = Convert.ToDouble(arr(0)) / Convert.ToDouble(arr(1))
                    If Me.p_obj.Fraction < 0 Then
                        Me.p_obj.Fraction = 0
                    ElseIf Me.p_obj.Fraction > 1 Then
                        Me.p_obj.Fraction = 1
                    End If
                Catch MyException As Exception
                End Try
                ' Else: do nothing
            End If
        End While

        ' Success is recorded only after "done"; every early exit leaves the timeout status or the
        ' system error in Result.
        Me.Result = ViStatus.VI_SUCCESS
    End Sub
    Public Overrides Sub CallbSub()
        Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result})
    End Sub
End Class


''' <summary>
''' Runs only the RCM loader for a given binary and IP, with no serial check and no HC stage.
''' </summary>
Public Class RCMFWUPLOAD
    Inherits APSINAsyncFun
    Public p_obj As New Progress
    Dim ip(0) As Byte
    Dim path(0) As Byte
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As Integer)
    Public Sub New(ByVal ip As String, ByVal path As String, ByVal Callback As CallbackDel)
        MyBase.new()
        Me.NoConn = True
        Me.ip = System.Text.Encoding.Default.GetBytes(ip)
        Me.path = System.Text.Encoding.Default.GetBytes(path)
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        ' Uses the IP and path directly and reports progress through p_obj.Fraction.
        Me.Result = APSINcomm.loader(Me.ip, Me.path, Me.p_obj.Fraction)
    End Sub
    Public Overrides Sub CallbSub()
        Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result})
    End Sub
End Class

''' <summary>
''' Starts the auto-calibration command and then follows the progress lines it sends, reporting the
''' whole-number percentage through AutoProgressCallback until "done" arrives.
''' </summary>
Public Class APAUTOCAL
    Inherits APSINAsyncFun
    Public p_obj As New Progress
    Public Progress As Integer

    Dim Callback As CallbackDel
    Dim AutoProgressCallback As AutoProgressCallbackDel

    Public Delegate Sub CallbackDel(ByVal result As Integer)
    Public Delegate Sub AutoProgressCallbackDel(ByVal result As Integer)

    Public Sub New(ByVal Callback As CallbackDel, ByVal AutoProgressCallback As AutoProgressCallbackDel)
        MyBase.new()
        Me.Callback = Callback
        Me.AutoProgressCallback = AutoProgressCallback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Dim rcvBuf(0) As Byte
        Dim ret_bytes As Integer
        Dim currstring As String

        ' The status of this command is not checked; the first read in the loop overwrites Result.
        Me.Result = APSINcomm.assemble_command(Me.Caller.sock_id, "", "", 0, 0, 17, 0, False)

        Me.Progress = 0
        ' Waits APSINConst.AUTOCAL_DELAY milliseconds before reading the first progress line.
        Thread.Sleep(APSINConst.AUTOCAL_DELAY)
        While True
            ' ReDim with upper bound 1024 gives a 1025-byte buffer, and the read may fill all of
            ' it.
            ReDim rcvBuf(1024)
            Me.Result = APSINcomm.apsin_sock_gets(Me.Caller.sock_id, rcvBuf, rcvBuf.Length, ret_bytes)
            If Me.Result = ViStatus.VI_SUCCESS Then
                Array.Resize(rcvBuf, ret_bytes)
                ' scan for "done" string
                currstring = System.Text.Encoding.Default.GetString(rcvBuf)
                If APSINGui.IsMsg(currstring, "done") Then
                    MsgBox("got done")
                    Me.Result = ViStatus.VI_SUCCESS
                    Exit While
                Else
                    Dim partarr() As String
                    Dim delimarr(1) As Char
                    Try
                        delimarr(0) = "?"
                        delimarr(1) = "/"
                        partarr = currstring.Split(delimarr)
                        ' The line is split on both "?" and "/"; for "30/120" the parts are 30 and
                        ' 120, giving Fraction 0.25. Lines that do not parse leave Fraction
                        ' unchanged.
                        Me.p_obj.Fraction = Convert.ToDouble(partarr(0)) / Convert.ToDouble(partarr(1))
                    Catch MyException As Exception
                    End Try
                End If
                ' Result holds the percentage during the loop (0.25 becomes 25); only "done", a
                ' timeout or another error status ends the loop with a different value.
                Me.Result = Convert.ToInt32(Me.p_obj.Fraction * 100)

                ' The progress callback fires only when the percentage changes, so repeated
                ' identical lines cause no extra Invoke calls.
                If Me.Result <> Me.Progress And Not AutoProgressCallback Is Nothing Then
                    Me.Progress = Me.Result
                    Me.Caller.Parent.Invoke(AutoProgressCallback, New Object() {Me.Progress})
                End If
            ElseIf Me.Result = ViStatus.VI_ERROR_TMO Then
                ' On a timeout the loop ends with Result = VI_ERROR_TMO; another status ends it
                ' with that code kept in Result.
                Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
                Exit While
            Else
                ' some other error code (unrealistic!)
                Exit While
            End If

        End While
    End Sub
    Public Overrides Sub CallbSub()
        If Not Callback Is Nothing Then
            Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result})
        End If
    End Sub
End Class

''' <summary>
''' Sends a command line and then pushes the contents of the given path as binary data with
''' apsin_sock_sendbinary.
''' </summary>
Public Class SENDBINARY
    Inherits APSINAsyncFun
    Dim sndBuf(0) As Byte
    Dim Path(0) As Byte
    Dim retCount As Integer
    Dim rcvBuf(0) As Byte
    Dim Callback As CallbackDel
    Public Delegate Sub CallbackDel(ByVal result As ViStatus, ByVal rcvStr As String)

    Public Sub New(ByVal sndStr As String, ByVal Path As String, ByVal Callback As CallbackDel)
        MyBase.New()
        sndBuf = System.Text.Encoding.Default.GetBytes(sndStr & System.Environment.NewLine)
        Me.Path = System.Text.Encoding.Default.GetBytes(Path)
        Me.Callback = Callback
        Me.Result = ViStatus.VI_ERROR_SYSTEM_ERROR
    End Sub
    Public Overrides Sub AsyncSub()
        Me.Result = APSINcomm.apsin_sock_puts(Me.Caller.sock_id, sndBuf, sndBuf.Length, retCount)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If
        ' Runs only if the command line was written without a timeout; its status becomes the
        ' final Result.
        Me.Result = APSINcomm.apsin_sock_sendbinary(Me.Caller.sock_id, Path)
        If Me.Result = ViStatus.VI_ERROR_TMO Then
            MsgBox("Timeout in sock_putfile()")
            Me.Caller.Parent.Invoke(Me.Caller.RaiseTimeoutSync)
            Exit Sub
        End If

    End Sub
    Public Overrides Sub CallbSub()
        If Not Callback Is Nothing Then
            Me.Caller.Parent.Invoke(Callback, New Object() {Me.Result, System.Text.Encoding.Default.GetString(rcvBuf)})
        End If
    End Sub

End Class
