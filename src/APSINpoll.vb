''' <summary>
''' Status poller. From a Windows Forms timer it queries the device through APSINcomm, one round at
''' a time: the next round starts only after the last reply of the one before. An event is raised
''' only when its value differs from the one raised before; the first round after Start raises all.
''' </summary>
Public Class APSINpoll

    Public PollRFOnOff As Boolean
    Public PollQuesCond As Boolean
    Public PollRefFreq As Boolean
    Public PollFreq As Boolean
    Public PollPow As Boolean
    Public PollADCVal As Boolean
    Public PollSystErr As Boolean

    Public Event evRFOnOff(ByVal RFState As Boolean)
    Public Event evQuesPow(ByVal QuesPow As Boolean)
    Public Event evQuesModCond(ByVal QuesModCond As Integer)
    Public Event evRefLock(ByVal RefState As Boolean)
    Public Event evRefFreq(ByVal RefFreq As Integer, ByVal RefSour As Boolean)
    Public Event evFreq(ByVal Freq As String)
    Public Event evPow(ByVal Pow As Double)
    Public Event evADCVal(ByVal ADCVal As Integer)
    Public Event evSystErr(ByVal SystErr() As String)

    Private iAPC As APSINcomm
    Private WithEvents tmrPoll As Timer
    Private Running As Boolean
    ' susp/resu come in pairs and may nest
    Private SuspCount As Integer
    ' replies of the current round still outstanding
    Private Pending As Integer

    ' Values raised last; Nothing until raised once
    Private LastRF, LastQuesPow, LastModCond, LastRefLock, LastRefFreq, LastFreq, LastPow, LastADC As Object
    Private RefSourExt As Boolean
    Private SystErrs As New List(Of String)

    Public Sub New(ByVal apc As APSINcomm)
        iAPC = apc
        tmrPoll = New Timer()
        tmrPoll.Interval = 500
    End Sub

    Public Sub Start()
        LastRF = Nothing
        LastQuesPow = Nothing
        LastModCond = Nothing
        LastRefLock = Nothing
        LastRefFreq = Nothing
        LastFreq = Nothing
        LastPow = Nothing
        LastADC = Nothing
        SystErrs.Clear()
        Running = True
        tmrPoll.Start()
    End Sub

    Public Sub Halt()
        Running = False
        tmrPoll.Stop()
    End Sub

    Public Sub susp()
        SuspCount += 1
    End Sub

    Public Sub resu()
        If SuspCount > 0 Then SuspCount -= 1
    End Sub

    Private Sub tmrPoll_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPoll.Tick
        If Not Running Or SuspCount > 0 Or Pending > 0 Or Not iAPC.connected Then Exit Sub
        If PollRFOnOff Then
            Query("OUTP:STAT?", Sub(s) If Changed(LastRF, APConv.StrToB(s)) Then RaiseEvent evRFOnOff(CBool(LastRF)))
        End If
        If PollQuesCond Then Query("STAT:QUES:COND?", AddressOf QuesCond)
        If PollRefFreq Then
            Query("ROSC:SOUR?", Sub(s) RefSourExt = s.ToUpper().StartsWith("EXT"))
            ' The reference frequency is raised in whole MHz, with the source beside it.
            Query("ROSC:EXT:FREQ?", Sub(s)
                                        Dim MHz As Integer = CInt(APConv.StrToD(s) / 1000000.0)
                                        If Changed(LastRefFreq, MHz & "/" & RefSourExt) Then RaiseEvent evRefFreq(MHz, RefSourExt)
                                    End Sub)
        End If
        If PollFreq Then
            Query("FREQ?", Sub(s) If Changed(LastFreq, s) Then RaiseEvent evFreq(s))
        End If
        If PollPow Then
            Query("POW?", Sub(s) If Changed(LastPow, APConv.StrToD(s)) Then RaiseEvent evPow(CDbl(LastPow)))
        End If
        If PollADCVal Then
            Query("DIAG:ADC?", Sub(s) If Changed(LastADC, APConv.StrToI32(s)) Then RaiseEvent evADCVal(CInt(LastADC)))
        End If
        If PollSystErr Then Query("SYST:ERR?", AddressOf SystErr)
    End Sub

    ''' <summary>
    ''' Queues a query whose trimmed reply goes to Handle, unless it failed or polling was halted.
    ''' The round ends when the last reply has been handled.
    ''' </summary>
    Private Sub Query(ByVal cmd As String, ByVal Handle As Action(Of String))
        Pending += 1
        iAPC.AJob(New APQUERY(cmd, Sub(result As ViStatus, rcvStr As String)
                                       Try
                                           If result = ViStatus.VI_SUCCESS And Running Then Handle(rcvStr.Trim())
                                       Catch
                                           ' A reply that does not parse raises nothing.
                                       End Try
                                       Pending -= 1
                                   End Sub))
    End Sub

    ''' <summary>
    ''' Stores the value and tells whether it differs from the one raised before.
    ''' </summary>
    Private Function Changed(ByRef Last As Object, ByVal Value As Object) As Boolean
        If Last IsNot Nothing AndAlso Last.Equals(Value) Then Return False
        Last = Value
        Return True
    End Function

    Private Sub QuesCond(ByVal s As String)
        Dim cond As Integer = APConv.StrToI32(s)
        If Changed(LastQuesPow, (cond And QUESflags.POW) <> 0) Then RaiseEvent evQuesPow(CBool(LastQuesPow))
        If Changed(LastRefLock, (cond And QUESflags.FREQ) = 0) Then RaiseEvent evRefLock(CBool(LastRefLock))
        If (cond And QUESflags.MODulation) <> 0 Then
            Query("STAT:QUES:MOD:COND?", Sub(m) If Changed(LastModCond, APConv.StrToI32(m)) Then RaiseEvent evQuesModCond(CInt(LastModCond)))
        ElseIf Changed(LastModCond, 0) Then
            RaiseEvent evQuesModCond(0)
        End If
    End Sub

    Private Sub SystErr(ByVal s As String)
        ' The error queue is read until it reports no error ("0,..."), then what it held is
        ' raised at once.
        If s.StartsWith("0") Or s = "" Then
            If SystErrs.Count > 0 Then
                Dim errs() As String = SystErrs.ToArray()
                SystErrs.Clear()
                RaiseEvent evSystErr(errs)
            End If
        Else
            SystErrs.Add(s)
            Query("SYST:ERR?", AddressOf SystErr)
        End If
    End Sub
End Class
