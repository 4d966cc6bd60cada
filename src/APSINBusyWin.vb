Imports apcontrol

''' <summary>
''' The busy window animates a progress bar until the device answers "*OPC?", or until Hide is
''' called.
''' </summary>
Public Class APSINBusyWin
    '----------------------------------------------------------------------------
    ' MODUL APSINBusyWin
    '----------------------------------------------------------------------------
    ' This modul implements APSIN busy form
    '----------------------------------------------------------------------------

    Private WithEvents tmrProgress As System.Windows.Forms.Timer
    Private dPeriod As Double
    Private dProgValue As Double
    Private dTime As Double
    Private iAPC As APSINcomm = Nothing
    Private idisableControl As Control = Nothing
    Private W As Int32
    Private H As Int32

    '---------------------------------------------------------------------------
    ' Public Methods
    '---------------------------------------------------------------------------
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tmrProgress = New Timer()
        ' With 100 ms ticks and the default 3000 ms period, the bar fills in 30 ticks and then
        ' starts again.
        tmrProgress.Interval = 100
        ' W and H are taken right after InitializeComponent; SetDesktopLocation restores this size
        ' after each move.
        W = Me.DesktopBounds.Width
        H = Me.DesktopBounds.Height

    End Sub

    ''' <summary>
    ''' The default period of 3000 ms is the time one sweep of the bar takes.
    ''' </summary>
    Public Sub Show(ByVal apc As APSINcomm)
        iAPC = apc
        dPeriod = 3000
        WaitOPC()
    End Sub

    Public Sub Show(ByVal apc As APSINcomm, ByVal Period As Double)
        iAPC = apc
        dPeriod = Period
        WaitOPC()
    End Sub

    Public Sub Hide()
        ' Clearing iAPC and stopping the timer here ends the wait. The bar is reset so the next
        ' Show starts empty.
        iAPC = Nothing
        tmrProgress.Stop()
        MyBase.Hide()
        pbProgress.Value = 0
    End Sub

    Public Overloads Sub SetDesktopLocation(ByVal X As Int32, ByVal Y As Int32)
        MyBase.SetDesktopLocation(X, Y)

        Me.Size = New Drawing.Size(W, H)
    End Sub
    '---------------------------------------------------------------------------
    ' Private Methods
    '---------------------------------------------------------------------------

    '---------------------------------------------------------------------------
    Private Sub WaitOPC()
        dProgValue = 0
        pbProgress.Value = 0
        dTime = 0
        ' Without an APSINcomm the window keeps animating until Hide is called from outside.
        MyBase.Show()

        If idisableControl IsNot Nothing Then
            idisableControl.Enabled = False
        End If
        tmrProgress.Start()
        If iAPC IsNot Nothing Then
            ' BUSY_TMO gives "*OPC?" time to wait for a long operation.
            APSINcomm.setVI_ATTR_TMO_VALUE(APSINConst.BUSY_TMO)
            iAPC.AJob(New APQUERY("*OPC?", AddressOf WaitOPCCallback))
        End If
    End Sub

    '---------------------------------------------------------------------------
    Private Sub WaitOPCCallback(ByVal result As ViStatus, ByVal rcvStr As String)
        ' The window closes whatever status comes back, including a timeout. The timeout is then
        ' put back to DEFAULT_TMO. Whether it held the focus is taken before it is hidden.
        Dim hadFocus As Boolean = Me.Focused
        Hide()
        APSINcomm.setVI_ATTR_TMO_VALUE(APSINConst.DEFAULT_TMO)
        If idisableControl IsNot Nothing Then
            idisableControl.Enabled = True
            ' Focus returns to the control only if the busy window held it.
            If hadFocus Then
                idisableControl.Focus()
            End If
        End If
    End Sub

    '---------------------------------------------------------------------------
    Private Sub tmrProgressTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgress.Tick
        ' dPeriod is given in milliseconds
        dProgValue += tmrProgress.Interval / dPeriod
        ' Example: with 100 ms ticks and a 3000 ms period, dProgValue rises by 0.0333 per tick.
        ' After 15 ticks the bar shows 500 of 1000.
        dTime += tmrProgress.Interval / 1000
        ' Going past 1 wraps the bar back to empty instead of overflowing its maximum of 1000.
        If dProgValue > 1 Then
            dProgValue = 0
        End If
        pbProgress.Value = CInt(dProgValue * 1000)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub setDisableObject(ByVal DisableControl As Control)
        ' This control is disabled while the window is shown and re-enabled when "*OPC?" returns.
        idisableControl = DisableControl
    End Sub
End Class
