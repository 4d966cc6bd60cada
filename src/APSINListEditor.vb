Option Strict On
Option Explicit On 
Option Infer Off
Imports System.IO
Imports System.Windows.Forms

Public Class APSINListEditor

    Private Shared NL As String = Environment.NewLine

    ''' <summary>
    ''' One working record is reused for every line of a pass. Fields left from the previous line
    ''' stay set unless they are overwritten.
    ''' </summary>
    Public Structure LIST_POIN_DATA
        Dim DecLine() As String     'decimal list point line as in list editor grid
        Dim CsvLine As String       'list point line format like in list csv file
        Dim Row As Integer          'list editor grid row
        Dim Freq As Double          '[Hz]
        Dim Pow As Double           '[dBm]
        Dim LastPow As Double       '[dBm] last power setting for ext. att crossing checking
        Dim Dwel As Double          '[s]
        Dim Del As Double           '[s]
        Dim HasFreq As Boolean
        Dim HasPow As Boolean
        Dim HasDwel As Boolean
        Dim HasDel As Boolean
    End Structure

    Public Enum LPD_MEMBERS
        NONE = 0
        ''' <summary>
        ''' VB enum members may refer to members declared later. ALL evaluates to 1 Or 2 Or 4 Or 8 =
        ''' 15.
        ''' </summary>
        ALL = FREQ Or POW Or DWEL Or DEL
        FREQ = 1
        POW = 2
        DWEL = 4
        DEL = 8
    End Enum

    Public ListPow_ExtAttCrossing As Boolean
    Public DwelDelMin As Double                    'min value of dwell + delay times [s]
    Public DwelDelMin_Line As Integer              'line of list editor grid with min. dwell+delay time
    Public PowMin As Double                        'min. power [dBm]
    Public PowMax As Double                        'max. power [dBm]
    ''' <summary>
    ''' 15 elements (0 to 14). Only indices 0 to 13 are used, one per list box entry.
    ''' </summary>
    Public PoinFlash(14) As Integer
    Public PoinRAM As Integer

    Private ListNoCb As Integer             'list no dirty hack for query callback
    Private apg As APSINGui                 'reference to main object
    Private ProgressObj As Progress         'progress object for the async file transfer via RABBIT, is passed to the rabbit file jobs
    Private ramListFile As String           'list file name transferred from/to APSIN

    Public Const LIST_COLS As Integer = 4   'no of editor columns

    Const ERR_CNT_MAX As Integer = 10       'max. no. of errors to be reported

    Private ListPoinData As LIST_POIN_DATA

    Public Sub New(ByVal apgi As APSINGui)
        ' This call is required by the designer.
        InitializeComponent()

        apg = apgi                          'init reference to main object
        ' DecLine is sized once to the four editor columns. All converters index 0 to 3.
        ReDim ListPoinData.DecLine(LIST_COLS - 1)

        'force No App Icon
        If APSINGui.GuiSupplier <> "" Then Me.Icon = Nothing

    End Sub

    Private Sub APSINListEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'hide instead close - avoid differences in SCPI callback handling and allow to change while SCPI is running
        apg.busyWin.setDisableObject(apg)
        ' Cancelling the close keeps the form instance and its controls alive. Queued SCPI
        ' callbacks may still arrive after the user closes the window and write into lbMemList or
        ' tbListRAM.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub handle_show(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged

        If Me.Visible = True Then
            ' Marks the scan as inactive before MemListOverviewAll resets the counter to 0.
            ' VisibleChanged also fires on Hide, so the Visible test keeps a rescan from running
            ' when the form is closed.
            ListNoCb = APSINConst.MEM_LIST_COUN
            MemListOverviewAll()
            ListRAMUpdate()
            apg.busyWin.setDisableObject(Nothing)       'repaires everything what was disabled when List Editor was closed
        End If

    End Sub

    Private Sub btnListOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListOpen.Click
        'open new list file

        'user file has separated values with same format like SCPI list save/recall
        '1. every line correspondes to one list point
        '2. the 4 cols in one line correspond to Frequency, Power, Dwell, Delay to specify a list point, with same unit like SCPI list commands, 
        '   no unit indication like "MHz" only values, preferably with full resoulution in scientific notation like "1.45e9"
        '3. ";" as col separators


        Dim listError As New ListError
        Dim ufile As String = ""

        'open file by user
        If apg.opftable.ShowDialog = Windows.Forms.DialogResult.OK Then
            ufile = apg.opftable.FileName
            If ufile <> "" Then UserfileToListEditor(ufile, listError)
        End If

        UpdateRowHeaderIndices()
        If listError.hasErr() Then listError.Show("Error opening list data file:")

    End Sub

    Private Sub btnListSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListSave.Click
        'save list file selected by user

        Dim listError As New ListError

        'check list data and ask if really wants to save on error
        ListEditorCheck(listError)
        ' On Save, checking errors are only a warning, and the user may write the file anyway.
        If listError.hasErr Then
            If MsgBox(listError.getText("Error in list editor data:") + NL + NL + "Save file anyway?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        End If
        ' Cleared so that file-access errors from saving are not mixed with the checking messages
        ' shown above.
        listError.Clear()

        'open file by user
        If apg.sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ListEditorToUserfile(apg.sfd1.FileName, listError)
            'user information in case of error
            If listError.hasErr Then listError.Show("Error while saving list editor data:")
        End If

    End Sub

    Private Sub dgvListEdit_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles dgvListEdit.RowsAdded
        'manage row header
        UpdateRowHeaderIndices()
    End Sub

    Private Sub dgvListEdit_RowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs) Handles dgvListEdit.RowsRemoved
        'manage row header
        UpdateRowHeaderIndices()
    End Sub

    Private Sub UpdateRowHeaderIndices()
        Dim row As DataGridViewRow

        For row_ix As Integer = 0 To dgvListEdit.Rows.Count - 1 Step 1
            row = dgvListEdit.Rows(row_ix)
            If row.IsNewRow = False Then
                ' Row headers are 1-based, matching the line numbers in error messages. The
                ' new-entry row gets no number.
                row.HeaderCell.Value = ToStr(row.Index + 1)
            End If
        Next

    End Sub

    Private Sub btnListStor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListStor.Click
        'store selected list in list memory

        Dim ListNo As Integer = Me.lbMemList.SelectedIndex
        Dim ListPoin As Integer = Me.PoinRAM

        If ListNo < 0 Then
            HandleNoListSelectedError()
            Exit Sub
        End If

        ' The slot's point count is taken from the locally cached PoinRAM and is not queried back
        ' from the device. PoinRAM must be current when Store is pressed.
        apg.apsin_puts("MEM:STOR:LIST " & ToStr(ListNo))
        MemListOverview(ListNo, ListPoin)

        apg.busyWin.Show(apg.apc)

    End Sub

    Private Sub btnListLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListLoad.Click
        'load selected list in list memory

        Dim ListNo As Integer = Me.lbMemList.SelectedIndex
        If ListNo < 0 Then
            HandleNoListSelectedError()
            Exit Sub
        End If

        ' The empty test uses the cached counts from the last scan, store or delete, not a fresh
        ' device query.
        If PoinFlash(ListNo) = 0 Then
            HandleLoadEmptyList()
            Exit Sub
        End If

        apg.apsin_puts("MEM:LOAD:LIST " & ToStr(ListNo))
        ListRAMUpdate()

        apg.busyWin.Show(apg.apc)

    End Sub

    Private Sub btnListDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListDel.Click
        'delete selected list in list memory

        Dim ListNo As Integer = Me.lbMemList.SelectedIndex

        If ListNo < 0 Then
            HandleNoListSelectedError()
            Exit Sub
        End If

        apg.apsin_puts("MEM:DEL:LIST " & ToStr(ListNo))
        ' The local overview marks the slot as empty without re-reading the device.
        MemListOverview(ListNo, 0)

    End Sub

    Private Sub BtnListDelAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnListDelAll.Click
        'delete all lists in list memory

        apg.apsin_puts("MEM:DEL:LIST")
        ' After a full delete all 14 slots are rescanned, which refreshes both the list box and
        ' PoinFlash.
        MemListOverviewAll()

    End Sub

    Private Sub ListRAMOverview()
        'update RAM field with no of points loadet

        Dim tbListRAMText As String

        If PoinRAM = 0 Then
            tbListRAMText = "empty"
        Else
            tbListRAMText = ToStr(PoinRAM) & " points"
        End If

        tbListRAM.Text = tbListRAMText

    End Sub

    Private Sub ListRAMUpdate()
        'update RAM field with no of points loadet

        If apg.apc.connected Then
            apg.apc.AJob(New APQUERY("LIST:POIN?", AddressOf ListRAMUpdateCb))
        Else
            PoinRAM = 0
        End If

    End Sub

    Private Sub ListRAMUpdateCb(ByVal result As ViStatus, ByVal rcvString As String)
        'update RAM private variable and overview after receving no of points
        PoinRAM = StrToI32(rcvString)
        ListRAMOverview()
    End Sub

    Private Sub MemListOverview(ByVal ListNo As Integer, ByVal ListPoin As Integer)
        'update overview after store/delete of one list
        'if ListPoin  = 0 then list not defined
        'await ListNo and ListPoin data

        Dim lbMemListText As String
        lbMemListText = "List " & ToStr(ListNo) & " - "
        If ListPoin = 0 Then
            lbMemListText = lbMemListText & "empty"
        Else
            lbMemListText = lbMemListText & ToStr(ListPoin) & " points"
        End If
        ' ListNo must be 0 to 13 to index the fixed list box items.
        lbMemList.Items(ListNo) = lbMemListText
        Me.PoinFlash(ListNo) = ListPoin

    End Sub

    Private Sub MemListOverviewAll()
        'update overview after full scan
        'need to reload all lists one by one to check wheter defined or not
        'KLUDGE ListNoCb shows that scan is active and is used to count cb

        Dim SCPI_str As String
        Dim ListNo As Integer

        ' Starts the reply counter for MemListOverviewCb. From here until the 14th reply, each
        ' callback fills the next slot.
        ListNoCb = 0
        For ListNo = 0 To 13
            SCPI_str = "MEM:PEEK:LIST? " & ToStr(ListNo)
            If apg.apc.connected Then
                apg.apc.AJob(New APQUERY(SCPI_str, AddressOf MemListOverviewCb))
            Else
                ' If the device is not connected, the counter is set to the "scan inactive" value
                ' 14. Any late replies then fall into the error branch of MemListOverviewCb
                ' instead of overwriting slots.
                ListNoCb = APSINConst.MEM_LIST_COUN
                Exit For
            End If
        Next

    End Sub

    Private Sub MemListOverviewCb(ByVal result As ViStatus, ByVal rcvString As String)
        'callback after loading list no and list size
        'calls func for single update

        Dim ListPoin As Integer

        ' A reply is counted only while ListNoCb is below 14. Replies are assigned to slots 0, 1,
        ' 2 … in arrival order, so this relies on the device answering the 14 queries in the order
        ' they were queued. A reply that arrives when no scan is active (ListNoCb = 14) is
        ' reported as a read error instead of being written to a slot.
        If ListNoCb < APSINConst.MEM_LIST_COUN Then
            ListPoin = StrToI32(rcvString)
            MemListOverview(ListNoCb, ListPoin)
            ListNoCb = ListNoCb + 1
        Else
            MsgBox("Error while reading List Memory")
        End If

    End Sub

    Private Sub HandleNoListSelectedError()
        MsgBox("Please select List Memory first!")
    End Sub

    Private Sub HandleLoadEmptyList()
        MsgBox("Selected List is empty!")
    End Sub

    Public Sub ListSendFileToRam(ByVal filename As String)
        'send prepared list file stored in the filename to device RAM incl. conditioning
        'called from Tool 
        'shows progress

        If apg.apc.connected = False Then apg.connectionerror() : Exit Sub

        'check file data, create SCPI-file, dispose old SCPI file
        Dim le As New ListError
        ramListFile = getTempRamListFile()                                      'get temp file name
        UserfileToSendfile(filename, ramListFile, le)
        ' Any collected error blocks the upload, including out-of-range values. The temp file is
        ' deleted and nothing is sent.
        If le.hasErr Then
            le.Show("Error in list file:")                                      '...output to user
            disposeTempRamListFile(ramListFile)
            Exit Sub
        End If

        'send to APSIN
        ProgressObj = New Progress                                              'create Progress object
        apg.sweepwin.Show(ProgressObj, FILEDIR.SEND)                            'open progress window
        apg.apc.AJob(New WRITEFROMFILERABBIT("lst/", ramListFile, ProgressObj, AddressOf ListSendCb))       'send file in background via rabbit 

    End Sub

    Private Sub btnListSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListSend.Click
        'send list from list editor to device RAM, incl. list conditioning and checking    

        Dim le As ListError
        If apg.apc.connected = False Then apg.connectionerror() : Exit Sub

        'check list editor data, create temp SCPI file, dispose old
        le = New ListError
        ramListFile = getTempRamListFile()                                      'create next temp file
        ListEditorToSendfile(ramListFile, le)                           'fill temp file with list editor data
        ' Unlike Save, a checking error here cannot be overridden. The temp file is removed before
        ' returning.
        If le.hasErr Then
            le.Show("Error in list editor data:")                                       'no temp file, error message
            disposeTempRamListFile(ramListFile)
            Exit Sub
        End If

        'send to APSIN
        ProgressObj = New Progress                                              'create Progress object
        apg.sweepwin.Show(ProgressObj, FILEDIR.SEND)                            'open progress window
        apg.apc.AJob(New WRITEFROMFILERABBIT("lst/", ramListFile, ProgressObj, AddressOf ListSendCb))       'send file in background via rabbit 

    End Sub

    Private Sub ListSendCb(ByVal status As ViStatus, ByVal rcvBuf As String)
        'Callback after job sent
        'check success

        If status = ViStatus.VI_SUCCESS Then
            'no timeout
            If apg.IsMsg(rcvBuf, "Rabbit: List updated") Then
                'update successful
                apg.sweepwin.Hide()
            Else
                'data object accepted but not recognized by firmware - e.g. no valid sweep data transferred
                apg.sweepwin.Hide()
                MsgBox("Error sending List - probably invalid format", MsgBoxStyle.Critical, "APSIN error")
            End If
        Else
            'timeout etc.
            apg.sweepwin.Hide()
            ' No message is shown here on a timeout.
            If status <> ViStatus.VI_ERROR_TMO Then MsgBox("Error sending List - unknown cause", MsgBoxStyle.Critical, "APSIN error")
        End If

        'clean up temp file and progress object
        disposeTempRamListFile(ramListFile)
        ProgressObj = Nothing

        'update list RAM counter
        ListRAMUpdate()

    End Sub

    Private Sub btnListRecv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListRecv.Click
        'Receive list in device RAM

        'if APSIN is no busy - receive
        If apg.apc.connected = True Then
            ramListFile = getTempRamListFile()
            ProgressObj = New Progress                                              'create Progress object
            apg.sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)                             'open progress window
            apg.apc.AJob(New READTOFILERABBIT("lstg/", ramListFile, ProgressObj, AddressOf ListRecvCb))      'get file in background via rabbit 

        Else
            apg.connectionerror()
        End If
    End Sub

    Private Sub ListRecvCb(ByVal result As ViStatus)
        'callback after receiving list file data object
        If result = ViStatus.VI_SUCCESS Then
            'success
            Dim le As New ListError
            ' On success the received file replaces the editor contents. Rows.Clear runs before
            ' parsing.
            UserfileToListEditor(ramListFile, le)           'copy list file to list editor
            apg.sweepwin.Hide()
            If le.hasErr() Then le.Show("Error in received list data:")
        Else
            'error - specify cause
            apg.sweepwin.Hide()
            If result <> ViStatus.VI_ERROR_TMO Then MsgBox("Error receiving List - " & ToStr(CInt(result)), MsgBoxStyle.Critical, "APSIN error")
        End If


        'clean up temp file and progress object
        disposeTempRamListFile(ramListFile)
        ProgressObj = Nothing

    End Sub

    Private Sub ListEditorCheck(ByVal le As ListError)
        'check list data
        '1. no of lines
        '2. line by line syntax check and data compatibility
        '3. after parsing the list - check delay times, power crossing extenal att

        Dim listPoinCount As Integer

        ' The grid always holds one trailing new-entry row, so three filled rows give Count = 4
        ' and three list points.
        listPoinCount = dgvListEdit.Rows.Count - 1
        If (listPoinCount <= 0) Then
            le.Add("No data in list editor!")
            Exit Sub
        End If

        ' PowMin, PowMax and DwelDelMin accumulate over all lines of one pass. They must be reset
        ' before the first line, or the extremes of the previous list would leak into the
        ' power-extension check at the end.
        DecToBin_ResetValidity()
        With ListPoinData
            ' The loop counter is the shared ListPoinData.Row field. LineEditorToDec and the error
            ' messages read the row from that field, not from a parameter.
            For .Row = 0 To listPoinCount - 1
                LineEditorToDec(ListPoinData)
                LineDecToBin(le)
            Next
        End With
        DecToBin_CheckValidity(le)

    End Sub

    Private Sub UserfileToSendfile(ByVal Userfile As String, ByVal Sendfile As String, ByVal le As ListError)
        'create a valid SCPI list file from user list file - keep the syntax checks
        'called from ListSendFileToRam()

        Try
            Using SR As StreamReader = New StreamReader(Userfile)                         'open user file to read
                Using SW As StreamWriter = New StreamWriter(Sendfile)                     'open APSIN file to write
                    With ListPoinData
                        .Row = 0
                        DecToBin_ResetValidity()
                        Do
                            .CsvLine = SR.ReadLine()                        'read one user file line in list point CSV string
                            If .CsvLine Is Nothing Then Exit Do             'EOF
                            LineCsvToDec(ListPoinData)                      'list point CSV string to decimal value string, adapt no of line elements
                            LineDecToBin(le)                                'decimal value string to list point values, check value valitity
                            LineBinToCsv(ListPoinData)                      'mangle units in line elelemnts 
                            SW.WriteLine(.CsvLine)                          'write one APSIN file
                            .Row = .Row + 1
                        Loop
                        SW.Close()
                        DecToBin_CheckValidity(le)
                    End With
                End Using
                SR.Close()
            End Using

        Catch ex As Exception
            le.Add("Error accessing list file:" & Environment.NewLine & ex.Message)
        End Try

    End Sub

    Private Sub UserfileToListEditor(ByVal filename As String, ByVal le As ListError)
        'copy to list editor view - keep the syntax checks and fill the list editor object
        'called from Open button after file selection or via list file transfer from APSIN

        Try
            Using SR As StreamReader = New StreamReader(filename)                         'open user file to read
                dgvListEdit.Rows.Clear()
                With ListPoinData
                    .Row = 0
                    DecToBin_ResetValidity()
                    Do
                        .CsvLine = SR.ReadLine()                        'read one user file line in list point CSV string
                        If .CsvLine Is Nothing Then Exit Do             'EOF
                        ' After Rows.Clear the new row is appended at index .Row, which is where
                        ' LineDecToEditor writes this line's values.
                        dgvListEdit.Rows.Add()
                        LineCsvToDec(ListPoinData)                      'list point CSV string to decimal value string, adapt no of line elements
                        LineDecToBin(le)                                'decimal value string to list point values, check value valitity
                        LineDecToEditor(ListPoinData)                   'list point decial value string to list editor element
                        .Row = .Row + 1
                    Loop
                    SR.Close()
                    DecToBin_CheckValidity(le)
                End With
            End Using

        Catch ex As Exception
            le.Add("Error accessing list file:" & Environment.NewLine & ex.Message)
        End Try

        UpdateRowHeaderIndices()
    End Sub

    Private Sub ListEditorToSendfile(ByVal filename As String, ByVal le As ListError)
        'Fill the SCPI list file with list editor data - keep the syntax checks
        'do the check prior calling this function to be sure nothing wrong with list editor data
        'called by btnListSend_Click() to send list editor data to list memory in device: 1. activate always or 2. to first fill list RAM then copy to a list mem

        Dim listPoinCount As Integer

        ' A count of 1 means only the new-entry row is present.
        If dgvListEdit.Rows.Count <= 1 Then
            le.Add("No data in list editor!")
            Exit Sub
        End If

        Try
            Using SW As StreamWriter = New StreamWriter(filename)                         'open user file to write

                listPoinCount = dgvListEdit.Rows.Count - 1
                DecToBin_ResetValidity()
                With ListPoinData
                    For .Row = 0 To listPoinCount - 1
                        LineEditorToDec(ListPoinData)                   'get list editor data and store in listPoinData
                        LineDecToBin(le)                                'decimal value string to list point values, check value valitity
                        LineBinToCsv(ListPoinData)                      'mangle units in line elemnts to value like "6.0E+5" as in Rabbit functions
                        SW.WriteLine(.CsvLine)                          'write one SCPI file
                    Next
                    SW.Close()
                    DecToBin_CheckValidity(le)                          'check for sweep power range including ExtAtt crossing
                End With
            End Using

        Catch ex As Exception
            le.Add("Error accessing list file:" & Environment.NewLine & ex.Message)
        End Try

    End Sub

    Private Sub ListEditorToUserfile(ByVal filename As String, ByVal le As ListError)
        'Fill the user list file with list editor data - keep the syntax checks
        'called after file selection by user via Save button after some checks

        Dim listPoinCount As Integer

        Try
            Using SW As StreamWriter = New StreamWriter(filename)                         'open user file to write

                listPoinCount = dgvListEdit.Rows.Count - 1
                With ListPoinData
                    For .Row = 0 To listPoinCount - 1
                        LineEditorToDec(ListPoinData)                   'get list editor data and store in listPoinData
                        LineDecToStorecsv(ListPoinData)                 'list point decimal values to CSV
                        SW.WriteLine(.CsvLine)                          'write one SCPI file
                    Next
                    SW.Close()
                End With
            End Using

        Catch ex As Exception
            le.Add("Error accessing list file:" & Environment.NewLine & ex.Message)
        End Try

    End Sub

    Private Sub LineCsvToDec(ByRef LPD As LIST_POIN_DATA)
        'extract up to 4 line elements from a list CSV line and adapt lenth list element string array
        'called from ListSendFileToRam() and ListRecvCb()
        Dim idx, deliml As Integer
        Dim Delim() As Char = CType(";", Char())
        Dim linepoinsplit() As String

        linepoinsplit = LPD.CsvLine.Split(Delim)
        ' Extra columns beyond four are dropped.
        deliml = Math.Min(linepoinsplit.Length, LIST_COLS)
        'copy defined elemnts in string array
        For idx = 0 To deliml - 1
            LPD.DecLine(idx) = linepoinsplit(idx)
        Next
        'and fill the rest of the string array with Nothing
        For idx = deliml To LIST_COLS - 1
            ' Missing columns are cleared. DecLine is reused for every line, so a short line would
            ' otherwise inherit values from the previous one. Example: "1e9;-10" gives {"1e9",
            ' "-10", Nothing, Nothing}.
            LPD.DecLine(idx) = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Reads from and writes to the shared ListPoinData directly. The LPD argument only aliases
    ''' that same field.
    ''' </summary>
    Private Sub LineEditorToDec(ByRef LPD As LIST_POIN_DATA)
        'list editor line to list poin value string
        'called from ListEditorToSendfile() and ListEditorToUserfile()
        'list editor user line can be shorter than requiered line elements
        For ix As Integer = 0 To LIST_COLS - 1
            ' A grid cell that cannot be read leaves Nothing in that column. That column is then
            ' reported as invalid instead of aborting the whole pass.
            Try
                ListPoinData.DecLine(ix) = CType(dgvListEdit(ix, ListPoinData.Row).Value, String)
            Catch ex As Exception
                'Catch DataGridView IndexOutBoundException
                ListPoinData.DecLine(ix) = Nothing
            End Try
        Next
    End Sub

    Private Sub LineDecToEditor(ByRef LPD As LIST_POIN_DATA)
        'list line to editor poin data
        'called from UserfileToListEditor()
        For ix As Integer = 0 To LIST_COLS - 1
            dgvListEdit(ix, LPD.Row).Value = LPD.DecLine(ix)
        Next
    End Sub

    Private Sub LineDecToBin(ByRef le As ListError)
        'Convert decimal string to binary list point data
        'detect missing or invaid line elements and find errors
        'called by LineCSVToList() and LineListToEditor()
        Dim LPDms As LPD_MEMBERS = LPD_MEMBERS.NONE

        ListPoinData.HasFreq = True
        ' In a single-line If, every statement after Then up to Else belongs to the Then branch. A
        ' failed parse therefore both sets the error bit and clears the Has flag.
        If (TryStrToD(ListPoinData.DecLine(0), ListPoinData.Freq) = False) Then LPDms = LPDms Or LPD_MEMBERS.FREQ : ListPoinData.HasFreq = False
        ListPoinData.HasPow = True
        ' The power extremes are updated for every parseable power, even one outside the model
        ' limits, so the crossing check sees the values the user actually entered.
        If (TryStrToD(ListPoinData.DecLine(1), ListPoinData.Pow) = False) Then LPDms = LPDms Or LPD_MEMBERS.POW : ListPoinData.HasPow = False Else PowMax = Math.Max(PowMax, ListPoinData.Pow) : PowMin = Math.Min(PowMin, ListPoinData.Pow)
        ListPoinData.HasDwel = True
        If (TryStrToD(ListPoinData.DecLine(2), ListPoinData.Dwel) = False) Then LPDms = LPDms Or LPD_MEMBERS.DWEL : ListPoinData.HasDwel = False
        ListPoinData.HasDel = True
        If (TryStrToD(ListPoinData.DecLine(3), ListPoinData.Del) = False) Then LPDms = LPDms Or LPD_MEMBERS.DEL : ListPoinData.HasDel = False

        'check if there is at least one error and add to error list
        LineBin_CheckValidity(le)
        ' Range errors for the parsed fields are added first, then one combined "invalid" message
        ' for the fields that did not parse.
        If LPDms <> LPD_MEMBERS.NONE Then le.Add(LineErrorMsg(LPDms, ListPoinData.Row))

        'check dwell+delay time in the loop because required below for DwellDelTimeMin check
        If ListPoinData.HasDel And ListPoinData.HasDwel Then
            Dim TimeDwellDel As Double = ListPoinData.Dwel + ListPoinData.Del
            ' Only lines where both times parsed take part. The strict "<" keeps the first row
            ' when several lines share the same minimum.
            If TimeDwellDel < DwelDelMin Then
                DwelDelMin = TimeDwellDel
                DwelDelMin_Line = ListPoinData.Row
            End If
        End If

    End Sub

    Private Sub LineBin_CheckValidity(ByRef le As ListError)
        'check list poin data values
        'with special respect to dwell+delay times comparing with selected power [dBm] 
        'check init values min and max first

        Dim LineErrMsg As String = ""

        If ListPoinData.HasFreq = True Then
            ' ElseIf gives at most one limit message per field.
            If ListPoinData.Freq > apg.ApModelConst.FREQ_MAX Then
                AddLineErrorMsg(le, "frequency setting too high, max. " & ToStr(apg.ApModelConst.FREQ_MAX) & " Hz")
            ElseIf ListPoinData.Freq < apg.ApModelConst.FREQ_MIN Then
                AddLineErrorMsg(le, "frequency setting too low, min. " & ToStr(apg.ApModelConst.FREQ_MIN) & " Hz")
            End If
        End If

        If ListPoinData.HasPow = True Then
            If ListPoinData.Pow > apg.ApModelConst.POW_MAX Then
                AddLineErrorMsg(le, "power setting too high, max. " & ToStr(apg.ApModelConst.POW_MAX) & " dBm")
            ElseIf ListPoinData.Pow < apg.ApModelConst.POW_MIN Then
                AddLineErrorMsg(le, "power setting too low, min. " & ToStr(apg.ApModelConst.POW_MIN) & " dBm")
            End If
        End If

        If ListPoinData.HasDwel = True Then
            If ListPoinData.Dwel > apg.ApModelConst.DWEL_MAX Then
                AddLineErrorMsg(le, "dwell time setting too long, max. " & ToStr(apg.ApModelConst.DWEL_MAX) & " s")
            ElseIf ListPoinData.Dwel < apg.ApModelConst.DWEL_MIN Then
                AddLineErrorMsg(le, "dwell time setting too short, min. " & ToStr(apg.ApModelConst.DWEL_MIN) & " s")
            End If
        End If

        If ListPoinData.HasDel Then
            If ListPoinData.Del > apg.ApModelConst.DEL_MAX Then
                AddLineErrorMsg(le, "delay time setting too long, max. " & ToStr(apg.ApModelConst.DEL_MAX) & " s")
            ElseIf ListPoinData.Del < apg.ApModelConst.DEL_MIN Then
                AddLineErrorMsg(le, "delay time setting too short, min. " & ToStr(apg.ApModelConst.DEL_MIN) & " s")
            End If
        End If

        ' This per-line minimum comes from the model limits. It is separate from the whole-list
        ' 0.1 s check in DecToBin_CheckValidity.
        If ListPoinData.HasDwel And ListPoinData.HasDel Then
            Dim TimeDwellDel As Double = ListPoinData.Dwel + ListPoinData.Del
            If TimeDwellDel < apg.ApModelConst.DWEL_DEL_MIN Then
                AddLineErrorMsg(le, "dwell+delay time setting too short, min. " & ToStr(apg.ApModelConst.DWEL_DEL_MIN) & " s")
            End If
        End If

        'dwell delay values in combination with power values are checked in sweep mode and must be checking only at end of list conversion

        If (LineErrMsg <> "") Then
            LineErrMsg = LineErrMsg & " in line " & ToStr(ListPoinData.Row + 1)
            le.Add(LineErrMsg)
        End If

    End Sub

    Private Sub AddLineErrorMsg(ByRef le As ListError, ByVal msg As String)
        If ((msg IsNot Nothing) AndAlso (msg <> "")) Then
            msg = msg & " in line " & ToStr(ListPoinData.Row + 1)
            le.Add(msg)
        End If
    End Sub

    Private Function LineErrorMsg(ByVal errMember As LPD_MEMBERS, ByVal line As Integer) As String
        'convert an error bit field to error message text
        'caller tests for at least one bit set befor calling this Sub

        Dim LineErrStr As String = "invalid "
        Dim B_has_err As Boolean = False

        If (errMember And LPD_MEMBERS.FREQ) <> 0 Then
            LineErrStr = LineErrStr & "frequency"
            B_has_err = True
        End If
        If (errMember And LPD_MEMBERS.POW) <> 0 Then
            If B_has_err = True Then LineErrStr = LineErrStr & ", "
            LineErrStr = LineErrStr & "power"
            B_has_err = True
        End If
        If (errMember And LPD_MEMBERS.DWEL) <> 0 Then
            If B_has_err = True Then LineErrStr = LineErrStr & ", "
            LineErrStr = LineErrStr & "dwell (on) time"
            B_has_err = True
        End If
        If (errMember And LPD_MEMBERS.DEL) <> 0 Then
            If B_has_err = True Then LineErrStr = LineErrStr & ", "
            LineErrStr = LineErrStr & "delay (off) time"
            B_has_err = True
        End If
        LineErrStr = LineErrStr & " setting in line " & ToStr(line + 1) & ""

        Return LineErrStr

    End Function

    ''' <summary>
    ''' Writes the editor text unchanged, without parsing. A saved file therefore keeps the user's
    ''' notation, and Nothing cells become empty fields.
    ''' </summary>
    Private Sub LineDecToStorecsv(ByRef LPD As LIST_POIN_DATA)
        'decimal line data in list values separated by ;
        LPD.CsvLine = LPD.DecLine(0) & ";" & LPD.DecLine(1) & ";" & LPD.DecLine(2) & ";" & LPD.DecLine(3)
    End Sub

    ''' <summary>
    ''' A missing value becomes an empty field, so every line keeps four positions in the order
    ''' frequency, power, dwell, delay. Only the last field has no trailing ";".
    ''' </summary>
    Private Sub LineBinToCsv(ByRef LPD As LIST_POIN_DATA)
        'list data to decimal value string for SCPI list
        'mangle units in line elemnts to value like "6.0E+5"
        LPD.CsvLine = ""
        If (LPD.HasFreq = True) Then
            LPD.CsvLine = LPD.CsvLine & ToStr(LPD.Freq) & ";"
        Else
            LPD.CsvLine = LPD.CsvLine & ";"
        End If

        If (LPD.HasPow = True) Then
            LPD.CsvLine = LPD.CsvLine & ToStr(LPD.Pow) & ";"
        Else
            LPD.CsvLine = LPD.CsvLine & ";"
        End If

        If (LPD.HasDwel = True) Then
            LPD.CsvLine = LPD.CsvLine & ToStr(LPD.Dwel) & ";"
        Else
            LPD.CsvLine = LPD.CsvLine & ";"
        End If

        If (LPD.HasDel = True) Then
            LPD.CsvLine = LPD.CsvLine & ToStr(LPD.Del)
        End If
    End Sub

    Private Sub disposeTempRamListFile(ByRef filename As String)
        'dispose temporary list CSV file
        Try
            File.Delete(filename)
        Catch ex As Exception
        End Try
        ' Clears the caller's variable, ramListFile. A failed delete is ignored.
        filename = Nothing
    End Sub

    ''' <summary>
    ''' Every send and receive uses this one fixed path and the shared ramListFile field. Only one
    ''' transfer may be in flight at a time, because each callback deletes this file when it
    ''' finishes.
    ''' </summary>
    Private Function getTempRamListFile() As String
        'get temporary CSV file name
        Return Path.GetTempPath() & "alrolor_apsin_tmplist.csv"
    End Function

    Private Sub DecToBin_ResetValidity()
        ' The start values make the first parsed value replace them. Example: lines with -5 dBm
        ' and 10 dBm leave PowMin = -5 and PowMax = 10.
        PowMax = Double.MinValue
        PowMin = Double.MaxValue
        ' If no line has both dwell and delay, this stays at Double.MaxValue, so the 0.1 s check
        ' in DecToBin_CheckValidity never fires.
        DwelDelMin = Double.MaxValue                     'used to find the min. value
    End Sub

    Private Sub DecToBin_CheckValidity(ByRef le As ListError)

        If (apg.Pow_ExtAttCrossing(PowMin, PowMax) = True) Then
            'only if required
            If DwelDelMin < APSINConst.TIME_SWE_POW_CYC_MIN_PE Then
                ' DwelDelMin_Line is a 0-based grid row, hence the + 1. It is never reset, but it
                ' is only read after DwelDelMin has dropped below 0.1 in the current pass, which
                ' means it was set in this pass.
                le.Add("dwell+delay time setting too short, min " & ToStr(APSINConst.TIME_SWE_POW_CYC_MIN_PE) & " s" & NL & "    when using PE (power extension) for sweeping in line " & ToStr(DwelDelMin_Line + 1) & "")
            End If
        End If
    End Sub


End Class
