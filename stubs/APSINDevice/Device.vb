' Part of the signal generator stand-in: the device state and its commands. All connections share
' one Device. Settings are stored in base units (Hz, dBm, s, percent, V, rad); queries read them
' back as plain invariant numbers, 1/0 for states and the short word for choices. *RST restores the
' defaults (not the LAN settings, lists, memories or tables). An unknown header or a bad value queues
' an error for SYST:ERR? (-113 undefined header, -109 missing parameter, -104 data type, -131 suffix,
' -222 out of range, -224 illegal value); an unknown header gets no reply, a known query always one.
'
' Rules for the status queries:
'   Max leveled power: 20 dBm up to 3 GHz, 15 dBm above. Min power: -70 dBm, -150 dBm with PE
'   (serial digit 8 >= 1). Max frequency: 6.5 GHz if the serial starts with 6, else 3.4 GHz.
'   STAT:QUES:COND? (QUESflags)
'     POW  (8)    the set power is above the max leveled power at the set frequency (in sweep mode
'                 the higher of STAR/STOP is used for each).
'     FREQ (&H20) ROSC:SOUR EXT and ROSC:EXT:FREQ is neither 10 MHz nor 100 MHz.
'     MODulation (&H80) whenever STAT:QUES:MOD:COND? is not 0.
'   STAT:QUES:MOD:COND? (QUES_MODflags), each only while that modulation is on:
'     AM_POW_MAX (16) POW + 20*log10(1 + depth) is above the max leveled power.
'     AM_POW_MIN (32) POW + 20*log10(max(1 - depth, 0.01)) is below -70 dBm.
'     FM_SENS_MAX (1) / FM_SENS_MIN (2) FM value above 10 MHz / below 10 Hz.
'     PM_SENS_MAX (4) / PM_SENS_MIN (8) PM value above 10 rad / below 0.01 rad.
'     (The FM/PM value is FM:SENS / PM:SENS with FM:SOUR EXT, else FM:DEV / PM:DEV.)
'   DIAG:ADC? and "@13": round((POW + 70) / 95 * 16383), limited to 0..16383.
'   fmpmset/: "lfg: a, fmpm: b" with a = LFO:FREQ / 100 kHz * 4095 and b = FM value / 10 MHz * 4095
'     (FM on), PM value / 10 rad * 4095 (PM on) or 0, each limited to 0..4095.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Public Class Device
    Public Address As String = "127.0.0.1"
    Public Serial As String = "62153300100001"
    Public Name As String = "SG-StandIn"
    Public Mac As String = "02:00:00:00:00:01"
    Public Firmware As String = "1.00"

    Private Enum Kind
        Num
        Int
        Word
        Count
        Text
    End Enum

    Private Class Setting
        Public Kind As Kind
        Public Unit As String = ""
        Public Words() As String
        Public MinV As Double = Double.NegativeInfinity
        Public MaxV As Double = Double.PositiveInfinity
        Public Def As String
        Public Value As String
        Public Keep As Boolean
    End Class

    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly NumRe As New Regex("^([+-]?(\d+\.?\d*|\.\d+)([eE][+-]?\d+)?)\s*([A-Za-z]*)$")

    Private Settings As New Dictionary(Of String, Setting)
    Private Errors As New Queue(Of String)
    Private RamList As New List(Of Double())
    Private MemList(13) As List(Of Double())
    Private XmemFreq(9) As String
    Private XmemPow(9) As String
    Private CalTable() As Byte
    Private AttTable() As Byte
    Private SynthLut() As Byte
    Private HcFirmware() As Byte = {}
    Private RcmFirmware() As Byte = {}
    Private FwData() As Byte = {}
    Private ExtAtt As Integer = 0
    Private DdsValue As String = ""
    Private AvrCommand As String = ""

    Public Sub New()
        AddNum("FREQ", "HZ", 1000000000.0, 9000.0)
        AddNum("POW", "DBM", 0, Double.NegativeInfinity, 25)
        AddWord("OUTP:STAT", "0", "1", "0")
        AddWord("FREQ:MODE", "FIX", "FIX", "SWE", "LIST")
        AddWord("POW:MODE", "FIX", "FIX", "SWE", "LIST")
        AddWord("POW:ALC", "1", "1", "0", "HOLD")
        AddNum("FREQ:STAR", "HZ", 1000000000.0, 9000.0)
        AddNum("FREQ:STOP", "HZ", 2000000000.0, 9000.0)
        AddNum("POW:STAR", "DBM", -10, Double.NegativeInfinity, 25)
        AddNum("POW:STOP", "DBM", 0, Double.NegativeInfinity, 25)
        AddInt("SWE:POIN", 11, 2, 3855)
        AddNum("SWE:DWEL", "S", 0.01, 0.00005, 60)
        AddNum("SWE:DEL", "S", 0.0003, 0, 60)
        AddWord("SWE:SPAC", "LIN", "LIN", "LOG")
        AddWord("SWE:DIR", "UP", "UP", "DOWN", "RAND")
        AddCount("SWE:COUN", "INF")
        AddWord("LIST:DIR", "UP", "UP", "DOWN", "RAND")
        AddCount("LIST:COUN", "INF")
        AddWord("LIST:DWEL:TYPE", "LIST", "LIST", "STEP")
        AddWord("LIST:DEL:TYPE", "LIST", "LIST", "STEP")
        AddWord("PULM:STAT", "0", "1", "0")
        AddWord("PULM:SOUR", "INT", "INT", "EXT")
        AddWord("PULM:POL", "NORM", "NORM", "INV")
        AddNum("PULM:INT:PER", "S", 0.001, 0, 60)
        AddNum("PULM:INT:WIDT", "S", 0.0001, 0, 60)
        AddWord("AM:STAT", "0", "1", "0")
        AddWord("AM:INT:SHAP", "SINE", "SINE", "SQU")
        AddNum("AM:INT:FREQ", "HZ", 1000, 0)
        AddNum("AM:DEPT", "PCT", 50, 0, 100)
        AddWord("FM:STAT", "0", "1", "0")
        AddWord("FM:SOUR", "EXT", "EXT", "LFG")
        AddNum("FM:SENS", "", 100000)
        AddNum("FM:DEV", "HZ", 100000)
        AddWord("PM:STAT", "0", "1", "0")
        AddNum("PM:SENS", "", 1)
        AddNum("PM:DEV", "RAD", 1)
        AddWord("LFO:STAT", "0", "1", "0")
        AddWord("LFO:SOUR", "LFG", "LFG", "PULM", "TRIG")
        AddNum("LFO:FREQ", "HZ", 400, 0)
        AddNum("LFO:AMPL", "V", 1)
        AddWord("LFO:SHAP", "SINE", "SINE", "TRI", "SQU")
        AddWord("ROSC:SOUR", "INT", "INT", "EXT")
        AddNum("ROSC:EXT:FREQ", "HZ", 10000000.0, 0)
        AddWord("TRIG:SOUR", "IMM", "IMM", "KEY", "BUS", "EXT")
        AddWord("TRIG:SLOP", "POS", "POS", "NEG")
        AddWord("TRIG:TYPE", "NORM", "NORM", "POIN", "GATE")
        AddInt("TRIG:ECO", 1, 1, 256)
        AddNum("TRIG:DEL", "S", 0, 0, 60)
        AddWord("INIT:CONT", "1", "1", "0")
        AddWord("SYST:COMM:SOCK:ECHO", "0", "1", "0")
        AddNum("PHAS", "", 0)
        AddInt("DIAG:BAND", 0)
        Add("DIAG:SPIW", Kind.Text, "")
        Add("SYST:COMM:LAN:CONF", Kind.Word, "MAN").Words = {"AUTO", "DHCP", "MAN"}
        Add("SYST:COMM:LAN:IP", Kind.Text, "")
        Add("SYST:COMM:LAN:SUBN", Kind.Text, "255.255.255.0")
        Add("SYST:COMM:LAN:GATE", Kind.Text, "0.0.0.0")
        Add("SYST:COMM:LAN:HOST", Kind.Text, "")
        For Each h As String In {"SYST:COMM:LAN:CONF", "SYST:COMM:LAN:IP", "SYST:COMM:LAN:SUBN", "SYST:COMM:LAN:GATE", "SYST:COMM:LAN:HOST"}
            Settings(h).Keep = True
        Next
        For i As Integer = 0 To 13
            MemList(i) = New List(Of Double())
        Next
        For i As Integer = 0 To 9
            XmemFreq(i) = " "
            XmemPow(i) = " "
        Next

        Dim sb As New StringBuilder
        For i As Integer = 1 To 13
            sb.Append(Fmt(i * 500000000.0) & ";" & Fmt(-0.25 * i) & vbLf)
        Next
        CalTable = Encoding.ASCII.GetBytes(sb.ToString)
        AttTable = Encoding.ASCII.GetBytes("0;0" & vbLf & "1;10" & vbLf & "2;20" & vbLf & "3;30" & vbLf)
        sb.Clear()
        For i As Integer = 0 To 15
            sb.Append(i.ToString & ";" & (3000 + 250 * i).ToString & vbLf)
        Next
        SynthLut = Encoding.ASCII.GetBytes(sb.ToString)
    End Sub

#Region "Settings table"
    Private Function Add(ByVal header As String, ByVal k As Kind, ByVal def As String) As Setting
        Dim s As New Setting
        s.Kind = k
        s.Def = def
        s.Value = def
        Settings(header) = s
        Return s
    End Function

    Private Sub AddNum(ByVal header As String, ByVal unit As String, ByVal def As Double,
                       Optional ByVal minV As Double = Double.NegativeInfinity, Optional ByVal maxV As Double = Double.PositiveInfinity)
        Dim s As Setting = Add(header, Kind.Num, Fmt(def))
        s.Unit = unit
        s.MinV = minV
        s.MaxV = maxV
    End Sub

    Private Sub AddInt(ByVal header As String, ByVal def As Integer,
                       Optional ByVal minV As Double = Double.NegativeInfinity, Optional ByVal maxV As Double = Double.PositiveInfinity)
        Dim s As Setting = Add(header, Kind.Int, Fmt(def))
        s.MinV = minV
        s.MaxV = maxV
    End Sub

    Private Sub AddWord(ByVal header As String, ByVal def As String, ByVal ParamArray words() As String)
        Add(header, Kind.Word, def).Words = words
    End Sub

    Private Sub AddCount(ByVal header As String, ByVal def As String)
        Add(header, Kind.Count, def)
    End Sub

    Public Sub Reset(ByVal all As Boolean)
        SyncLock Me
            For Each s As Setting In Settings.Values
                If all Or Not s.Keep Then s.Value = s.Def
            Next
            If all Then
                Settings("SYST:COMM:LAN:IP").Value = Address
                Settings("SYST:COMM:LAN:HOST").Value = Name
            End If
        End SyncLock
    End Sub

    Private Shared Function Fmt(ByVal v As Double) As String
        Return v.ToString(Inv)
    End Function

    Private Function Num(ByVal header As String) As Double
        Return Double.Parse(Settings(header).Value, Inv)
    End Function

    Private Function Cur(ByVal header As String) As String
        Return Settings(header).Value
    End Function

    ''' <summary>
    ''' The queue here grows without limit, whereas SCPI gives the error queue a fixed length and,
    ''' once it is full, replaces its last entry with -350 "Queue overflow".
    ''' </summary>
    Private Sub AddError(ByVal code As Integer, ByVal text As String)
        Errors.Enqueue(code.ToString & ",""" & text & """")
    End Sub

    ' Number with an optional unit suffix, converted to the base unit of the setting.
    Private Function ParseNumber(ByVal text As String, ByVal unit As String, ByRef v As Double) As Boolean
        Dim m As Match = NumRe.Match(text.Trim)
        If Not m.Success Then
            AddError(-104, "Data type error")
            Return False
        End If
        v = Double.Parse(m.Groups(1).Value, NumberStyles.Float, Inv)
        Dim suffix As String = m.Groups(4).Value.ToUpperInvariant
        If suffix = "" Then Return True
        Dim sufUnit As String = ""
        Dim factor As Double = 1
        Select Case suffix
            Case "GHZ" : sufUnit = "HZ" : factor = 1000000000.0
            Case "MHZ" : sufUnit = "HZ" : factor = 1000000.0
            Case "KHZ" : sufUnit = "HZ" : factor = 1000.0
            Case "HZ" : sufUnit = "HZ"
            Case "DBM" : sufUnit = "DBM"
            Case "S" : sufUnit = "S"
            Case "MS" : sufUnit = "S" : factor = 0.001
            Case "US" : sufUnit = "S" : factor = 0.000001
            Case "NS" : sufUnit = "S" : factor = 0.000000001
            Case "PCT" : sufUnit = "PCT"
            Case "V" : sufUnit = "V"
            Case "MV" : sufUnit = "V" : factor = 0.001
            Case "RAD" : sufUnit = "RAD"
        End Select
        If sufUnit = "" Or sufUnit <> unit Then
            AddError(-131, "Invalid suffix")
            Return False
        End If
        v *= factor
        Return True
    End Function

    Private Sub SetValue(ByVal header As String, ByVal s As Setting, ByVal param As String)
        Select Case s.Kind
            Case Kind.Text
                s.Value = param.Trim.Trim(""""c)
            Case Kind.Word
                Dim w As String = param.Trim.ToUpperInvariant
                If w = "ON" Then w = "1"
                If w = "OFF" Then w = "0"
                If Array.IndexOf(s.Words, w) < 0 Then
                    AddError(-224, "Illegal parameter value")
                Else
                    s.Value = w
                End If
            Case Kind.Count
                Dim n As Integer
                If param.Trim.ToUpperInvariant = "INF" Then
                    s.Value = "INF"
                ElseIf Integer.TryParse(param.Trim, NumberStyles.Integer, Inv, n) AndAlso n >= 1 Then
                    s.Value = n.ToString(Inv)
                Else
                    AddError(-224, "Illegal parameter value")
                End If
            Case Else
                Dim v As Double
                If Not ParseNumber(param, s.Unit, v) Then Exit Sub
                Dim lo As Double = s.MinV
                Dim hi As Double = s.MaxV
                If s.Unit = "HZ" And header.StartsWith("FREQ") Then hi = FreqMax()
                If s.Unit = "DBM" Then lo = PowMin()
                If v < lo Or v > hi Then
                    AddError(-222, "Data out of range")
                    Exit Sub
                End If
                If s.Kind = Kind.Int Then v = Math.Round(v)
                s.Value = Fmt(v)
        End Select
    End Sub

    Private Function QueryValue(ByVal s As Setting) As String
        If s.Kind = Kind.Text Then Return """" & s.Value & """"
        Return s.Value
    End Function
#End Region

#Region "Model and status rules"
    Private Function FreqMax() As Double
        If Serial.StartsWith("6") Then Return 6500000000.0
        Return 3400000000.0
    End Function

    Private Function PowMin() As Double
        If Serial.Length > 8 AndAlso Serial(8) >= "1"c AndAlso Serial(8) <= "9"c Then Return -150
        Return -70
    End Function

    Private Function PowLeveledMax(ByVal f As Double) As Double
        If f > 3000000000.0 Then Return 15
        Return 20
    End Function

    Private Function FmValue() As Double
        If Cur("FM:SOUR") = "EXT" Then Return Num("FM:SENS")
        Return Num("FM:DEV")
    End Function

    Private Function PmValue() As Double
        If Cur("FM:SOUR") = "EXT" Then Return Num("PM:SENS")
        Return Num("PM:DEV")
    End Function

    Private Function QuesModCond() As Integer
        Dim bits As Integer = 0
        If Cur("AM:STAT") = "1" Then
            Dim d As Double = Num("AM:DEPT") / 100
            If Num("POW") + 20 * Math.Log10(1 + d) > PowLeveledMax(Num("FREQ")) Then bits = bits Or 16
            If Num("POW") + 20 * Math.Log10(Math.Max(1 - d, 0.01)) < -70 Then bits = bits Or 32
        End If
        If Cur("FM:STAT") = "1" Then
            If FmValue() > 10000000.0 Then bits = bits Or 1
            If FmValue() < 10 Then bits = bits Or 2
        End If
        If Cur("PM:STAT") = "1" Then
            If PmValue() > 10 Then bits = bits Or 4
            If PmValue() < 0.01 Then bits = bits Or 8
        End If
        Return bits
    End Function

    Private Function QuesCond() As Integer
        Dim bits As Integer = 0
        Dim f As Double = Num("FREQ")
        Dim p As Double = Num("POW")
        If Cur("FREQ:MODE") = "SWE" Then f = Math.Max(Num("FREQ:STAR"), Num("FREQ:STOP"))
        If Cur("POW:MODE") = "SWE" Then p = Math.Max(Num("POW:STAR"), Num("POW:STOP"))
        If p > PowLeveledMax(f) Then bits = bits Or 8
        If Cur("ROSC:SOUR") = "EXT" Then
            Dim r As Double = Num("ROSC:EXT:FREQ")
            If Math.Abs(r - 10000000.0) > 1 And Math.Abs(r - 100000000.0) > 1 Then bits = bits Or &H20
        End If
        If QuesModCond() <> 0 Then bits = bits Or &H80
        Return bits
    End Function

    Private Function Adc() As Integer
        Return CInt(Math.Max(0, Math.Min(16383, Math.Round((Num("POW") + 70) / 95 * 16383))))
    End Function

    Private Function Dac(ByVal v As Double, ByVal full As Double) As Integer
        Return CInt(Math.Max(0, Math.Min(4095, Math.Round(v / full * 4095))))
    End Function

    Private Function FmPmSet() As String
        Dim fmpm As Integer = 0
        If Cur("FM:STAT") = "1" Then
            fmpm = Dac(FmValue(), 10000000.0)
        ElseIf Cur("PM:STAT") = "1" Then
            fmpm = Dac(PmValue(), 10)
        End If
        Return "lfg: " & Dac(Num("LFO:FREQ"), 100000.0).ToString & ", fmpm: " & fmpm.ToString
    End Function

    Private Function Idn() As String
        Dim model As String = "SG-3000"
        If Serial.StartsWith("6") Then model = "SG-6000"
        Return "StandIn," & model & "," & Serial & "," & Firmware
    End Function

    Public Function DiscoveryRecord() As String
        SyncLock Me
            Dim dhcp As String = "0"
            If Cur("SYST:COMM:LAN:CONF") <> "MAN" Then dhcp = "1"
            Return Mac & "?" & Address & "?" & Cur("SYST:COMM:LAN:SUBN") & "?" & Cur("SYST:COMM:LAN:GATE") & "?" &
                Cur("SYST:COMM:LAN:HOST") & "?" & dhcp & "?" & Serial & "?" & Firmware & "\"
        End SyncLock
    End Function
#End Region

#Region "Commands"
    ''' <summary>
    ''' Runs one received line. Returns False when the connection is to be dropped.
    ''' </summary>
    Public Function Execute(ByVal line As String, ByVal conn As Connection) As Boolean
        Dim cmd As String = line.Trim
        Dim reply As String = Nothing

        If cmd = "" Then Return True
        If cmd.StartsWith("@") Then Return Assemble(cmd, conn)

        Select Case cmd
            Case "lst/", "tcs/", "tcas/", "flutwr/", "mdispfw/", "rcmfw/", "DIAG:FW:DATA"
                Return ReceiveFile(cmd, conn)
            Case "lstg/", "flutrd/", "DIOD"
                Dim data() As Byte
                SyncLock Me
                    data = FileFor(cmd)
                End SyncLock
                conn.WriteBlock(data)
                Return True
            Case "SYST:COMM:LAN:REST"
                Return False
        End Select

        SyncLock Me
            If cmd.EndsWith("/") Then
                reply = SlashCommand(cmd)
            Else
                reply = Scpi(cmd)
            End If
        End SyncLock
        If reply IsNot Nothing Then conn.WriteLine(reply)
        Return True
    End Function

    Private Function SlashCommand(ByVal cmd As String) As String
        Dim arg As String = ""
        If cmd.Contains("=") Then arg = cmd.Substring(cmd.IndexOf("="c) + 1).TrimEnd("/"c)
        If cmd = "mdispreset/" Then
            Return Nothing
        ElseIf cmd = "fmpmset/" Then
            Return FmPmSet()
        ElseIf cmd.StartsWith("tae=") Then
            If Not Integer.TryParse(arg, NumberStyles.Integer, Inv, ExtAtt) Then ExtAtt = 0
            Return "tae: " & ExtAtt.ToString
        ElseIf cmd.StartsWith("mserial-no=") Then
            Serial = arg
            Return "Rabbit: serial number updated"
        ElseIf cmd.StartsWith("debugavr=") Then
            AvrCommand = arg
            Return Nothing
        ElseIf cmd.StartsWith("xmem=") Then
            Return Xmem(cmd.Substring(5, cmd.Length - 6))
        End If
        AddError(-113, "Undefined header")
        Return Nothing
    End Function

    Private Function Scpi(ByVal cmd As String) As String
        Dim header As String = cmd
        Dim param As String = ""
        Dim sp As Integer = cmd.IndexOfAny({" "c, ControlChars.Tab})
        ' Only the first space or tab splits the header from the parameter, and the whole line is
        ' taken as one command. So "FREQ 1GHZ;POW 0" queues a data type error (-104) here, whereas
        ' SCPI lets one line carry several commands separated by semicolons.
        If sp > 0 Then
            header = cmd.Substring(0, sp)
            param = cmd.Substring(sp + 1).Trim
        End If
        header = header.ToUpperInvariant.TrimStart(":"c)

        ' "*CLS" is not among these cases, so it falls through to the settings lookup, queues -113
        ' and leaves the error queue as it is. IEEE 488.2 requires *CLS and has it empty the error
        ' queue.
        Select Case header
            Case "*IDN?" : Return Idn()
            Case "*OPC?" : Return "1"
            Case "*RST"
                Reset(False)
                Return Nothing
            Case "INIT", "TRIG"
                Return Nothing
            Case "SYST:ERR?"
                If Errors.Count = 0 Then Return "0,""No error"""
                Return Errors.Dequeue()
            Case "STAT:QUES:COND?" : Return QuesCond().ToString
            Case "STAT:QUES:MOD:COND?" : Return QuesModCond().ToString
            Case "DIAG:ADC?" : Return Adc().ToString
            Case "LIST:POIN?" : Return RamList.Count.ToString
            Case "MEM:PEEK:LIST?"
                Dim n As Integer = MemNumber(param)
                If n < 0 Then Return "0"
                Return MemList(n).Count.ToString
            Case "MEM:STOR:LIST"
                Dim n As Integer = MemNumber(param)
                If n >= 0 Then MemList(n) = New List(Of Double())(RamList)
                Return Nothing
            Case "MEM:LOAD:LIST"
                Dim n As Integer = MemNumber(param)
                If n >= 0 Then RamList = New List(Of Double())(MemList(n))
                Return Nothing
            Case "MEM:DEL:LIST"
                If param = "" Then
                    For i As Integer = 0 To 13
                        MemList(i) = New List(Of Double())
                    Next
                Else
                    Dim n As Integer = MemNumber(param)
                    If n >= 0 Then MemList(n) = New List(Of Double())
                End If
                Return Nothing
        End Select

        Dim isQuery As Boolean = header.EndsWith("?")
        Dim s As Setting = Nothing
        ' Headers match only the exact short forms stored in Settings, so a long keyword such as
        ' "FREQUENCY" for "FREQ" queues -113 here, whereas SCPI accepts the long and short forms
        ' of each keyword alike.
        If Not Settings.TryGetValue(header.TrimEnd("?"c), s) Then
            AddError(-113, "Undefined header")
            Return Nothing
        End If
        If isQuery Then Return QueryValue(s)
        If param = "" Then
            AddError(-109, "Missing parameter")
        Else
            SetValue(header, s, param)
        End If
        Return Nothing
    End Function

    Private Function MemNumber(ByVal param As String) As Integer
        Dim n As Integer
        If Integer.TryParse(param.Trim, NumberStyles.Integer, Inv, n) AndAlso n >= 0 AndAlso n <= 13 Then Return n
        AddError(-222, "Data out of range")
        Return -1
    End Function

    Private Function FileFor(ByVal cmd As String) As Byte()
        Dim sb As New StringBuilder
        Select Case cmd
            Case "lstg/"
                For Each p As Double() In RamList
                    sb.Append(Fmt(p(0)) & ";" & Fmt(p(1)) & ";" & Fmt(p(2)) & ";" & Fmt(p(3)) & vbLf)
                Next
            Case "flutrd/"
                Return SynthLut
            Case "DIOD"
                ' AM detector samples over one period of the internal AM, around the ADC value.
                Dim d As Double = 0
                If Cur("AM:STAT") = "1" Then d = Num("AM:DEPT") / 100
                For i As Integer = 0 To 31
                    Dim v As Double = Adc() * (1 + d * Math.Sin(2 * Math.PI * i / 32))
                    sb.Append(i.ToString & ";" & Math.Min(16383, Math.Round(v)).ToString(Inv) & vbLf)
                Next
            Case Else
                Return CalTable
        End Select
        Return Encoding.ASCII.GetBytes(sb.ToString)
    End Function

    Private Function ReceiveFile(ByVal cmd As String, ByVal conn As Connection) As Boolean
        Dim data() As Byte = conn.ReadBlock()
        Dim reply As String
        If data Is Nothing Then
            If cmd <> "DIAG:FW:DATA" Then conn.WriteLine("Rabbit: no data block")
            Return True
        End If
        SyncLock Me
            reply = StoreFile(cmd, data)
        End SyncLock
        If cmd = "mdispfw/" Then
            Program.Log("# HC firmware: " & data.Length.ToString & " bytes")
            For k As Integer = 1 To 4
                If data.Length = 0 Then Exit For
                Thread.Sleep(200)
                conn.WriteLine((data.Length * k \ 4).ToString & "/" & data.Length.ToString)
            Next
        ElseIf cmd = "rcmfw/" Then
            Program.Log("# RCM firmware: " & data.Length.ToString & " bytes")
        ElseIf cmd = "DIAG:FW:DATA" Then
            Program.Log("# FW data: " & data.Length.ToString & " bytes")
        End If
        If reply IsNot Nothing Then conn.WriteLine(reply)
        Return True
    End Function

    Private Function StoreFile(ByVal cmd As String, ByVal data() As Byte) As String
        Dim lines() As String = Encoding.UTF8.GetString(data).Replace(vbCr, "").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        Select Case cmd
            Case "lst/"
                Dim pts As New List(Of Double())
                For i As Integer = 0 To lines.Length - 1
                    Dim f() As String = lines(i).Split(";"c)
                    Dim p(3) As Double
                    Dim ok As Boolean = f.Length = 4
                    For j As Integer = 0 To 3
                        If ok Then ok = Double.TryParse(f(j), NumberStyles.Float, Inv, p(j))
                    Next
                    If Not ok Then Return "Rabbit: List not accepted, error in line " & (i + 1).ToString
                    pts.Add(p)
                Next
                If pts.Count = 0 Or pts.Count > 3855 Then Return "Rabbit: List not accepted, " & pts.Count.ToString & " points"
                RamList = pts
                Return "Rabbit: List updated"
            Case "tcs/"
                If lines.Length = 0 Then Return "Rabbit: calibration table not accepted"
                CalTable = data
                Return "Rabbit: calibration table updated"
            Case "tcas/"
                If lines.Length = 0 Then Return "Rabbit: ext/int att not accepted"
                AttTable = data
                Return "Rabbit: ext/int att updated"
            Case "flutwr/"
                If lines.Length = 0 Then Return "Rabbit: synth_lut not accepted"
                SynthLut = data
                Return "Rabbit: synth_lut updated, new len = " & lines.Length.ToString
            Case "mdispfw/"
                HcFirmware = data
                Return "done"
            Case "rcmfw/"
                RcmFirmware = data
                Return "Rabbit: RCM firmware updated, new len = " & data.Length.ToString
            Case Else
                FwData = data
                Return Nothing
        End Select
    End Function

    ' "@<identifier> [text]" from the driver's assemble_command.
    Private Function Assemble(ByVal cmd As String, ByVal conn As Connection) As Boolean
        Dim id As String = cmd.Substring(1)
        Dim text As String = ""
        Dim sp As Integer = id.IndexOf(" "c)
        If sp >= 0 Then
            text = id.Substring(sp + 1)
            id = id.Substring(0, sp)
        End If
        Dim reply As String = "OK"
        Select Case id
            Case "6"
                Dim deg As Double
                Dim q As Integer = text.IndexOf("?"c)
                If q < 0 Then q = text.Length
                SyncLock Me
                    If Double.TryParse(text.Substring(0, q), NumberStyles.Float, Inv, deg) Then
                        Settings("PHAS").Value = Fmt(deg)
                    Else
                        reply = "ERR bad phase"
                    End If
                End SyncLock
            Case "7"
                Dim sn As String = text
                If sn.Contains("=") Then sn = sn.Substring(sn.IndexOf("="c) + 1)
                sn = sn.TrimEnd("/"c)
                SyncLock Me
                    If sn = "" Then reply = "ERR empty serial number" Else Serial = sn
                End SyncLock
            Case "8"
                Dim data() As Byte = conn.ReadBlock()
                If data Is Nothing OrElse data.Length = 0 Then
                    reply = "ERR empty table"
                Else
                    SyncLock Me
                        CalTable = data
                    End SyncLock
                End If
            Case "9"
                Dim data() As Byte
                SyncLock Me
                    data = CalTable
                End SyncLock
                conn.WriteBlock(data)
                reply = Nothing
            Case "11"
                Return False
            Case "12"
                SyncLock Me
                    DdsValue = text
                End SyncLock
            Case "13"
                SyncLock Me
                    reply = Adc().ToString
                End SyncLock
            Case "17"
                For k As Integer = 5 To 100 Step 5
                    Thread.Sleep(250)
                    conn.WriteLine(k.ToString & "/100")
                Next
                reply = "done"
            Case Else
                reply = "ERR unknown command"
        End Select
        If reply IsNot Nothing Then conn.WriteLine(reply)
        Return True
    End Function

    ' "<modus>,<nr>,<data>" from the driver's xmem: 10 slots of frequency and power text.
    Private Function Xmem(ByVal arg As String) As String
        Dim parts() As String = arg.Split(New Char() {","c}, 3)
        Dim modus, nr As Integer
        If parts.Length < 3 OrElse Not Integer.TryParse(parts(0), modus) OrElse Not Integer.TryParse(parts(1), nr) Then Return "ERR bad xmem"
        Dim fields() As String = parts(2).Split("?"c)
        Select Case modus
            Case 0
                For i As Integer = 0 To 9
                    XmemFreq(i) = " "
                    XmemPow(i) = " "
                Next
            Case 1, 2
                If nr < 0 Or nr > 9 Then Return "ERR bad slot"
                XmemFreq(nr) = " "
                XmemPow(nr) = " "
                If modus = 2 Then
                    If fields.Length > 0 Then XmemFreq(nr) = Field(fields(0))
                    If fields.Length > 1 Then XmemPow(nr) = Field(fields(1))
                End If
            Case 3
                For i As Integer = 0 To 9
                    XmemFreq(i) = " "
                    XmemPow(i) = " "
                    If 2 * i < fields.Length Then XmemFreq(i) = Field(fields(2 * i))
                    If 2 * i + 1 < fields.Length Then XmemPow(i) = Field(fields(2 * i + 1))
                Next
            Case 4
                Dim sb As New StringBuilder
                For i As Integer = 0 To 9
                    If i > 0 Then sb.Append("?")
                    sb.Append(XmemFreq(i) & "?" & XmemPow(i))
                Next
                Return sb.ToString & "/"
            Case Else
                Return "ERR bad xmem"
        End Select
        Return "OK"
    End Function

    Private Shared Function Field(ByVal s As String) As String
        If s.Trim = "" Then Return " "
        Return s.Trim
    End Function
#End Region
End Class
