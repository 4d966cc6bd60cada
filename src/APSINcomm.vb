' Wraps a native instrument library and sends all analyzer requests through one background worker
' thread. Callers hand job objects to AJob, which queues them under a lock on this object and
' interrupts the sleeping worker. ThreadSub then dequeues the jobs one at a time, running each
' job's AsyncSub and afterwards its CallbSub off the UI thread. The socket handle set by open
' decides whether jobs that need a connection run or get a lost-connection result. close fails
' every pending job, replaces the worker thread and only then releases the native socket.
Imports System.Threading
Imports System.Net
Imports System.Runtime.InteropServices
Public Class APSINcomm

    ''' <summary>
    ''' AJob returns these negative codes when it refuses a job and SUCCESS (zero) when the job was
    ''' queued, so a negative return means the job was not accepted normally.
    ''' </summary>
    Public Const ERROR_THREAD_NOT_STARTED As Integer = -1
    Public Const ERROR_CMD_QUEUE_FULL As Integer = -2
    Public Const ERROR_CONNECTION_CLOSED As Integer = -3
    Public Const ERROR_INVALID_PARENT_HANDLE As Integer = -4
    Public Const SUCCESS As Integer = 0

    'Kommando was gesenden werden soll
    Public LANcmd As DelLANcmd
    'Zeigt an, ob ein Befehl noch aussteht
    Public Busy As Boolean = False
    'Gerätekennung des Analyzers
    Public sock_id As Integer = -1
    'IP-Adresse des Analyzers
    Public ConnectedIP As String = ""
    'Wird ausgeführt nachdem alle Queued Jobs beendet wurden
    Public JobQueueCompletedCb As DelJobQueueCompleted

    ' Wird gesetzt während die Verbindung geschlossen wird
    Private CleaningUp As Boolean
    ' Maximale Anzahl queued jobs (Tuning-Parameter, muss mindestens 2 sein)
    Private Const JobQueueCapacity As Integer = 30
    ' Wird gesetzt wenn Auftrag verworfen werden mussten, da Puffer voll war
    Private JobQueueOverflow As Boolean
    ' Warteschlange mit Jobs, die noch bearbeitet werden 
    Private JobQueue As New Queue(JobQueueCapacity)
    ' Aktuell bearbeitendes Job
    Private JobCur As APSINAsyncFun

    ''' <summary>
    ''' close replaces this thread with a new instance, so code compares it with
    ''' Thread.CurrentThread to tell whether it is still running on the live worker.
    ''' </summary>
    Private thComm As Threading.Thread
    ' Fernsteuerfenster
    Private CommdebugWindow As commdebug = Nothing
    ' Fernsteuerfenster benötigt status updates
    Private doCommdebug As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that the Handles clause of DebugUpdate follows whichever timer
    ''' instance is assigned here.
    ''' </summary>
    Private WithEvents debugtimer As Windows.Forms.Timer
    Private firstmsg As Boolean

#Region "DLL-Funktionen"
    ''' <summary>
    ''' Declarations marked Auto marshal strings using the platform character set; those without
    ''' Auto pass byte arrays or numbers and use the default ANSI marshalling.
    ''' </summary>
    Public Declare Auto Function open_connection Lib "apsin3000_lib.dll" (ByVal ip_address As String, ByVal length As Integer, ByVal port As Integer, ByVal flag As Integer) As Integer
    Public Declare Auto Function close_connection Lib "apsin3000_lib.dll" (ByVal sock_id As Integer) As Integer
    Public Declare Auto Function read Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal buffer As String, ByVal flag As Integer) As String
    Public Declare Auto Function assemble_command Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal s_value As String, ByVal s_value2 As String, ByVal length As Integer, ByVal device As Integer, ByVal identifier As Integer, ByVal flag As Integer, ByRef code As Boolean) As Integer
    Public Declare Auto Function read_socket Lib "apsin3000_lib.dll" (ByVal nrdev As Integer, ByVal flag As Integer) As String
    Public Declare Auto Function sendIPConf Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal ip As String, ByVal mask As String, ByVal gateway As String, ByVal dhcp As Integer, ByVal ID As String, ByVal iplen As Integer, ByVal masklen As Integer, ByVal glen As Integer, ByVal IDlen As Integer, ByVal flag As Integer) As Integer
    Public Declare Auto Function togglecode Lib "apsin3000_lib.dll" (ByVal x As Boolean) As Integer
    Public Declare Auto Function mg Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal flag As Integer, ByVal xdelay As Integer) As String
    Public Declare Auto Function clearbuf Lib "apsin3000_lib.dll" (ByVal sock_id As Integer) As Integer
    Public Declare Auto Function autocalstate Lib "apsin3000_lib.dll" (ByVal sock_id As Integer) As Integer
    Public Declare Auto Function gettemp Lib "apsin3000_lib.dll" (ByVal sock_id As Integer) As Double
    Public Declare Auto Function xmem Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal modus As Integer, ByVal nr As Integer, ByVal data As String, ByVal length As Integer, ByVal flag As Integer) As String
    Public Declare Function trigger Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal source As Integer, ByVal slop As Integer, ByVal delay As Single) As Integer
    Public Declare Function apsin_sock_gets Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal buf() As Byte, ByVal count As Integer, ByRef retCount As Integer) As ViStatus
    Public Declare Function apsin_sock_puts Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal buf() As Byte, ByVal count As Integer, ByRef retCount As Integer) As ViStatus
    Public Declare Function apsin_sock_putfile Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal path() As Byte, ByRef progress As Double) As ViStatus
    Public Declare Function apsin_sock_getfile Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal path() As Byte, ByRef bytes As Integer, ByRef lines As Integer) As ViStatus
    Public Declare Sub setVI_ATTR_TMO_VALUE Lib "apsin3000_lib.dll" (ByVal val As UInteger)
    Public Declare Function apsin_find_AP Lib "apsin3000_lib.dll" (ByVal devices() As Byte, ByVal tmo As UInteger, ByVal count As Integer, ByRef retCount As Integer, ByVal devListMode As Integer) As Integer
    Public Declare Auto Function search Lib "uploader.dll" () As String
    Public Declare Auto Function loader Lib "uploader.dll" (ByVal ip() As Byte, ByVal path() As Byte, ByRef progress As Double) As Integer
    Public Declare Function apsin_sock_sendbinary Lib "apsin3000_lib.dll" (ByVal sock_id As Integer, ByVal path() As Byte) As ViStatus
#End Region

    Public Event evTimeout()
    ''' <summary>
    ''' The worker starts at once and sleeps until the first AJob interrupts it. Parent must stay
    ''' alive, because AJob checks its handle and the worker invokes the completion callback through
    ''' it.
    ''' </summary>
    Public Sub New(ByVal Parent As Windows.Forms.Control)
        Me.Parent = Parent

        JobCur = Nothing

        thComm = New Thread(AddressOf ThreadSub)
        thComm.IsBackground = True
        thComm.Priority = ThreadPriority.Normal
        thComm.Start()

        CleaningUp = False
        Busy = False
        JobQueueOverflow = False

        togglecode(True)

    End Sub
    'Stopt die Kommunikationsthread
    Public Sub Dispose()
        ' Abort raises ThreadAbortException inside ThreadSub, and Join blocks until the worker has
        ' actually left.
        thComm.Abort()
        thComm.Join()
    End Sub
#Region "GUI connecting"
    Public Function open(ByVal IP As String) As ViStatus
        firstmsg = True
        ' A return of -1 counts as failure and leaves sock_id at the value that connected() reads
        ' as disconnected.
        sock_id = open_connection(IP, IP.Length, 18, 1)
        If sock_id = -1 Then
            open = ViStatus.VI_ERROR_TMO
        Else
            ConnectedIP = IP
            open = ViStatus.VI_SUCCESS
        End If
    End Function

    ' Schließt die Verbindung zum Analyzer
    Public Function close() As ViStatus

        ' A job callback run further down may call close again; this guard returns success without
        ' closing the socket a second time.
        If CleaningUp Then Return ViStatus.VI_SUCCESS
        Dim tmpsock_id As Integer

        ' The handle is cleared before any job is failed, so AJob and the worker see the
        ' connection as gone immediately; the saved copy is released at the end.
        tmpsock_id = sock_id
        sock_id = -1
        ConnectedIP = ""

        ' Alle noch ausstehende Jobs löschen
        CleaningUp = True
        ' The worker must be stopped before the queue is drained, or it could dequeue jobs at the
        ' same time. A job callback on the worker itself cannot abort its own thread: its job is
        ' reporting already, and the worker ends after it.
        If Thread.CurrentThread IsNot thComm Then
            thComm.Abort()
            thComm.Join()
        Else
            ' On the worker thread, the current job is the one whose callback called close. It is
            ' already reporting, so it must not be failed a second time.
            JobCur = Nothing
        End If

        ' A worker aborted in the middle of a job left that job without a callback, so it is
        ' completed here with a lost-connection result.
        If JobCur IsNot Nothing Then
            Try
                JobCur.Result = ViStatus.VI_ERROR_CONN_LOST
                JobCur.CallbSub()
            Catch ex As Exception
                If My.Forms.APSINGui.DebugVersion Then MsgBox("Warning in Thread 1 at 3: " & ex.Message)
            End Try
        End If

        ' Each job still queued gets VI_ERROR_CONN_LOST and its callback on the thread that called
        ' close, so no caller waits for a reply that will never come.
        While JobQueue.Count > 0

            Dim JobCur1 As APSINAsyncFun = JobQueue.Dequeue()
            Try
                JobCur1.Result = ViStatus.VI_ERROR_CONN_LOST
                JobCur1.CallbSub()
            Catch ex As Exception
                If My.Forms.APSINGui.DebugVersion Then
                    Dim txt As String = "Warning in Thread 1 at 3: " & ex.Message & Environment.NewLine
                    txt &= "A job callback did process invalid job result data after the connection has been closed." & Environment.NewLine
                    txt &= "Job callbacks should check if the job has been sucessfully completed." & Environment.NewLine
                    txt &= "(This warning message will only be shown in the DEBUG version of the GUI)"
                    MsgBox(txt)
                End If
            End Try
        End While
        JobCur = Nothing
        ' A fresh worker replaces the aborted one, so jobs can be served again after a later open.
        thComm = New Thread(AddressOf ThreadSub)
        thComm.IsBackground = True
        thComm.Priority = ThreadPriority.Normal
        thComm.Start()
        ' Cleared only after the new worker is running, so AJob refuses every job for the whole
        ' teardown.
        CleaningUp = False

        If close_connection(tmpsock_id) <> SUCCESS Then
            MsgBox("Closing connection failed")
            Return ViStatus.VI_ERROR_SYSTEM_ERROR
        End If
        Return ViStatus.VI_SUCCESS
    End Function

    Public Function connected() As Boolean
        If sock_id = -1 Then Return False Else Return True
    End Function

    ''' <summary>
    ''' Compares the parsed address values rather than the strings. Input that cannot be parsed
    ''' yields False instead of throwing an exception.
    ''' </summary>
    Public Shared Function IPCmp(ByVal IPA As String, ByVal IPB As String) As Boolean
        Try
            If IPAddress.Parse(IPA).Equals(IPAddress.Parse(IPB)) Then
                Return True
            End If
        Catch
        End Try
        Return False
    End Function

    Public Parent As Windows.Forms.Control

#End Region

#Region "Auftrag kommunikationsthread mitteilen"
    ' Führt eine asynchrone Kommunikation aus
    Public Delegate Sub RaiseTimeoutSyncDel()
    ''' <summary>
    ''' Raising evTimeout through this prebuilt delegate lets another thread pass it to a control's
    ''' Invoke, so the handlers run on that control's thread.
    ''' </summary>
    Public RaiseTimeoutSync As New RaiseTimeoutSyncDel(AddressOf RaiseTimeoutSyncSub)
    Private Sub RaiseTimeoutSyncSub()
        RaiseEvent evTimeout()
    End Sub

    ''' <summary>
    ''' Refusals for a closed connection or a full queue run the job's CallbSub with
    ''' VI_ERROR_CONN_LOST on the calling thread before the negative code is returned. A missing
    ''' parent handle returns without any callback.
    ''' </summary>
    Public Function AJob(ByVal Job As APSINAsyncFun) As Integer
        ' Parent-Fenster ist schon weg
        If Not Parent.IsHandleCreated Then Return ERROR_INVALID_PARENT_HANDLE

        Job.Caller = Me
        ' Connection beendet
        ' Dann nur ausführen wenn async connect
        If (Not Job.NoConn Or CleaningUp) AndAlso (Not connected() Or CleaningUp) Then
            Try
                Job.Result = ViStatus.VI_ERROR_CONN_LOST
                Job.CallbSub()
            Catch ex As Exception
                ' This exception leaks from the orginal Thread, therefore an exit cannot be done.
                MsgBox("Error in Thread 1 at 1: " & ex.Message)
            End Try
            Return ERROR_CONNECTION_CLOSED
        End If
        ' Kritischer Bereich beginnt, nur ein Programm darf zugreifen
        Monitor.Enter(Me)
        ' Pufferkapazität noch nicht erreicht -> eintreiben
        If JobQueue.Count < JobQueueCapacity Then
            ' ReplacingEnqueue may merge the job into an existing one instead of lengthening the
            ' queue. Either way, the overflow warning is re-armed.
            ReplacingEnqueue(Job)
            JobQueueOverflow = False

        Else
            ' Überlaufwarnung anzeigen (nur einmal)
            If Not JobQueueOverflow Then
                ' This flag limits the message box to the first rejection in a run of overflows;
                ' the next successful enqueue resets it.
                JobQueueOverflow = True
                MsgBox("Error in Thread 1: Send buffer overflow")
            End If
            ' Kritischer Bereich abgeschlossen
            Monitor.Exit(Me)
            ' The callback runs after the lock is released, so the worker can keep dequeuing while
            ' it executes.
            Try
                Job.Result = ViStatus.VI_ERROR_CONN_LOST
                Job.CallbSub()
            Catch ex As Exception
                ' This exception leaks from the orginal Thread, therefore an exit cannot be done.
                MsgBox("Error in Thread 1 at 2: " & ex.Message)
            End Try
            Return ERROR_CMD_QUEUE_FULL
        End If
        ' Kommunikationsthread anstoßen
        If Busy = False Then
            Try
                Busy = True
                ' Interrupt ends the worker's Sleep(-1). If the worker is not blocked yet, the
                ' interrupt stays pending and ends its next blocking call, which is either the
                ' sleep or the Parent.Invoke of the completion callback.
                thComm.Interrupt()
            Catch
                MsgBox("FATAL: Communication Thread aborted. -2" _
                        & Environment.NewLine & thComm.ThreadState.ToString)
                Monitor.Exit(Me)
                Return ERROR_THREAD_NOT_STARTED
            End Try
        End If

        Monitor.Exit(Me)
        Return SUCCESS
    End Function
    ''' <summary>
    ''' Called only from AJob while the lock is held. A write job whose replace ID is not NONE
    ''' copies its send buffer into the first queued write with the same ID instead of being queued.
    ''' The newer value is then sent at the older job's position, and the new job object itself is
    ''' neither run nor called back.
    ''' </summary>
    Private Sub ReplacingEnqueue(ByVal NewJob As APSINAsyncFun)
        Dim sameFound As Boolean = False
        ' Evtl. Job mit gleicher ID ersetzen
        If NewJob.MyType = APSINAsyncFunTypes.WRITE Then
            Dim NewWrite As APWRITE = NewJob
            If NewWrite.MyRid <> ReplaceID.NONE Then
                ' ToArray takes a snapshot to search. The matching job is changed in place, so the
                ' order of the queue stays untouched.
                For Each current As APSINAsyncFun In JobQueue.ToArray
                    If current.MyType = APSINAsyncFunTypes.WRITE Then
                        Dim cur1 As APWRITE = current
                        If cur1.MyRid = NewWrite.MyRid Then
                            ' replace writing commands
                            cur1.sndBuf = NewWrite.sndBuf
                            sameFound = True
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        If Not sameFound Then JobQueue.Enqueue(NewJob)
    End Sub
#End Region

#Region "Befehl Debugfenster anzeigen"
    ' Debugfenster anzeigen
    Public Sub DebugOpen()
        CommdebugWindow = New commdebug()
        CommdebugWindow.Show(Me)
        ' The timer ticks on the UI thread every 500 ms. DebugClose leaves it running, so
        ' DebugUpdate checks for a window. The timer of an earlier opening is released first.
        If debugtimer IsNot Nothing Then debugtimer.Dispose()
        debugtimer = New Windows.Forms.Timer()
        debugtimer.Interval = 500
        debugtimer.Start()
    End Sub
    ' Debugfenster schließen
    Public Sub DebugClose()
        CommdebugWindow.Dispose()
        CommdebugWindow = Nothing
    End Sub

    ''' <summary>
    ''' Runs on the UI thread at each timer tick. It formats one numbered line per queued job: OTHER
    ''' for untyped jobs, and for queries and writes the send buffer decoded with the system default
    ''' encoding.
    ''' </summary>
    Private Sub DebugUpdate(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles debugtimer.Tick
        ' Wenn nötig Statusmeldung freigeben
        doCommdebug = True
        If doCommdebug = False Then Return


        Dim current As APSINAsyncFun
        If CommdebugWindow IsNot Nothing Then

            Dim s As String = ""

            ' Only the snapshot is taken under the lock, so AJob and the worker are held up just
            ' briefly while the text is built from the copy.
            Monitor.Enter(Me)
                Dim A() As Object = JobQueue.ToArray
            Monitor.Exit(Me)
            For i As Integer = 0 To A.Length - 1
                current = A(i)
                If current.MyType = APSINAsyncFunTypes.OTHERS Then
                    s = s & i.ToString & " OTHER"
                Else
                    Dim current1 As APWRITE
                    If current.MyType = APSINAsyncFunTypes.QUERY Then
                        Dim current2 As APQUERY = A(i)
                        Dim mystr As String = System.Text.Encoding.Default.GetString(current2.sndBuf)
                        s = s & i.ToString & " QUERY <" & mystr & ">"
                    ElseIf current.MyType = APSINAsyncFunTypes.WRITE Then
                        current1 = A(i)
                        Dim mystr As String = System.Text.Encoding.Default.GetString(current1.sndBuf)
                        s = s & i.ToString & " WRITE <" & mystr & ">"
                    End If
                End If

                ' No line break follows the last entry.
                If i < A.Length - 1 Then
                    s = s & Environment.NewLine
                End If
            Next
            CommdebugWindow.updatetext(s)

        End If
    End Sub


    ' Should be called in regular intervals. For example, the status is not instantly updated upon the user's command.
    Private Delegate Sub DebugUpdateMonitoredDel()
    Private DebugUpdateMonitoredFp As New DebugUpdateMonitoredDel(AddressOf DebugUpdateMonitored)
    Private Sub DebugUpdateMonitored()
    End Sub
#End Region

#Region "Kommunikationsthread"


    ''' <summary>
    ''' Matches the parameters of assemble_command except for its final ByRef code flag.
    ''' </summary>
    Public Delegate Function DelLANcmd(ByVal sock_id As Integer, ByVal s_value As String, ByVal s_value2 As String, ByVal length As Integer, ByVal device As Integer, ByVal identifier As Integer, ByVal flag As Integer) As Integer
    Public Delegate Sub DelJobQueueCompleted()

    ' Jobqueue abarbeiten
    Private Sub ThreadSub()
        ' The worker holds the lock whenever it tests the queue. It enters once before the loop,
        ' and the inner loop exits with the lock still held when the queue is empty, so each outer
        ' pass starts locked, clears Busy and then releases the lock.
        Dim Quit As Boolean = False
        Monitor.Enter(Me)
        While Quit = False
            Busy = False
            Monitor.Exit(Me)
            Dim Woken As Boolean = False

            Try
                ' The completion callback runs synchronously on Parent's thread once the queue is
                ' empty. It is then cleared, so it must be set again for the next batch.
                If Not JobQueueCompletedCb Is Nothing Then
                    Parent.Invoke(JobQueueCompletedCb)
                    JobQueueCompletedCb = Nothing
                End If
            Catch Interruption As Threading.ThreadInterruptedException
                ' AJob's wake-up ended the wait for the callback, which still runs on the UI
                ' thread. The queue is served at once instead of sleeping.
                JobQueueCompletedCb = Nothing
                Woken = True
            Catch ex As Exception
                MsgBox("Error executing JobQueueCompleted() callback" & ex.Message)
            End Try

            Try
                ' Sleep(-1) never times out; only an Interrupt from AJob or an Abort from close or
                ' Dispose ends it.
                If Not Woken Then Thread.Sleep(-1)
            Catch Interruption As Threading.ThreadInterruptedException
                'NOP(Interrupt)
            Catch Abor As Threading.ThreadAbortException
                Quit = True
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            While Not Quit
                Monitor.Enter(Me)
                ' Leaving here keeps the lock, and the outer loop releases it only after clearing
                ' Busy. Without this, AJob could queue a job in between and never wake the worker.
                If JobQueue.Count <= 0 Then Exit While
                JobCur = JobQueue.Dequeue
                Monitor.Exit(Me)
                ' für Peak Datenerfassung
                ' oder Fehler bei async open connection

                Try
                    ' NoConn jobs run even without a socket. Other jobs are skipped once sock_id
                    ' is -1, for example after an earlier callback called close.
                    If sock_id <> -1 Or JobCur.NoConn Then
                        JobCur.AsyncSub()
                    End If
                    ' Checked again after AsyncSub, so a connection closed while the job ran also
                    ' replaces that job's result.
                    If sock_id = -1 And JobCur.NoConn = False Then
                        JobCur.Result = ViStatus.VI_ERROR_CONN_LOST
                    End If
                    Try
                        ' CallbSub is invoked on this worker thread, not on the UI thread.
                        JobCur.CallbSub()
                    Catch ThreadAbortEx As System.Threading.ThreadAbortException
                        Quit = True
                    End Try
                    ' A callback that called close has replaced this worker: it ends here.
                    If thComm IsNot Thread.CurrentThread Then Return
                    ' Cleared so that a later close does not fail a job that has already reported.
                    JobCur = Nothing
                Catch ThreadAbortEx As System.Threading.ThreadAbortException
                    ' An abort from close or Dispose while a job runs ends up here with JobCur
                    ' still set, and close then fails that job with a lost-connection result.
                    Quit = True
                End Try
            End While
        End While
    End Sub


#End Region

End Class
