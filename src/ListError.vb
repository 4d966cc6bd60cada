''' <summary>
''' Liefert eine Fehlerliste zur Anzeige in einer MsgBox
''' </summary>
Public Class ListError
    ''' <summary>
    ''' Maximale Anzahl unterschiedlicher Einzelfehler die gezählt/angezeigt wird
    ''' </summary>
    Private Const ERR_CNT_MAX As Integer = 10
    ''' <summary>
    ''' Fehlerliste
    ''' </summary>
    Private errMsg(ERR_CNT_MAX) As String
    ''' <summary>
    ''' Anzahl bisheriger Fehler. Wenn ERR_CNT_MAX+1, dann mindestens einer der Fehler übergelaufen.
    ''' </summary>
    Private errCnt As Integer
    ''' <summary>
    ''' Zeilenumbruch.
    ''' </summary>
    Private Shared NL As String = Environment.NewLine

    Public Sub New()
        Clear()
    End Sub

    ''' <summary>
    ''' Fehlerliste bzw. Zähler zurücksetzen
    ''' </summary>
    Public Sub Clear()
        ' Only the counter is reset. Old texts stay in the array but are never read beyond errCnt.
        errCnt = 0
    End Sub

    ''' <summary>
    ''' Einen Fehler hinzufügen
    ''' </summary>
    ''' <param name="Msg">Fehlertext</param>
    ''' <returns>Liefert True wenn mindestens einer der Fehler übergelaufen ist.</returns>
    Public Function Add(ByVal Msg As String) As Boolean
        ' Fehlertext speichern
        If errCnt < ERR_CNT_MAX Then
            errMsg(errCnt) = Msg
            errCnt += 1
        ElseIf errCnt = ERR_CNT_MAX Then
            ' The value ERR_CNT_MAX + 1 marks overflow. Later calls change nothing, so the 11th
            ' and every further message is dropped.
            errCnt = ERR_CNT_MAX + 1
        End If
        Return hasOv()
    End Function

    ''' <summary>
    ''' Liefert True wenn mindestens ein Fehler vorliegt.
    ''' </summary>
    Public Function hasErr() As Boolean
        Return errCnt > 0
    End Function

    ''' <summary>
    ''' Liefert True wenn mindestens einer der Fehler übergelaufen ist.
    ''' </summary>
    Public Function hasOv() As Boolean
        Return errCnt > ERR_CNT_MAX
    End Function

    ''' <summary>
    ''' Zeigt eine MsgBox mit der Fehlerliste an.
    ''' </summary>
    ''' <param name="Msg">Einleitender Text vor der Liste</param>
    Public Sub Show(ByVal Msg As String)
        ' With no errors nothing is shown and Msg is ignored.
        If Me.hasErr Then
            MsgBox(getText(Msg), MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Liefert den Fehlertext
    ''' </summary>
    ''' <param name="Msg">Einleitender Text der vor der Fehlerliste steht.</param>
    ''' <returns>Fehlertext</returns>
    Public Function getText(ByVal Msg As String) As String
        Dim txt As String
        txt = Msg
        Dim i As Integer
        ' The 9 equals ERR_CNT_MAX - 1. After overflow errCnt is 11, and the bound keeps the loop
        ' on the 10 stored texts. With no errors the loop runs zero times.
        For i = 0 To Math.Min(errCnt - 1, 9)
            txt = txt & NL & " - " & errMsg(i)
        Next
        If hasOv() Then txt = txt & NL & "(Max " & APConv.ToStr(ERR_CNT_MAX) & " errors shown)"
        Return txt
    End Function
End Class
