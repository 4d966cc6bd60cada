' Part of the signal generator stand-in: one TCP connection, its lines and file blocks.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Public Class Connection
    Private client As TcpClient
    Private stream As NetworkStream
    Private dev As Device
    Private buf(4095) As Byte
    Private bufLen As Integer = 0
    Private bufPos As Integer = 0

    Public Sub New(ByVal client As TcpClient, ByVal dev As Device)
        Me.client = client
        Me.dev = dev
        client.NoDelay = True
        stream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            While True
                Dim line As String = ReadLine()
                If line Is Nothing Then Exit While
                Program.Log(line)
                ' False means the device drops this connection (restart).
                If Not dev.Execute(line, Me) Then Exit While
            End While
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Program.Log("# error: " & ex.Message)
        Finally
            client.Close()
        End Try
    End Sub

    ' -1 at the end of the stream.
    Private Function PeekByte() As Integer
        If bufPos >= bufLen Then
            bufLen = stream.Read(buf, 0, buf.Length)
            bufPos = 0
            If bufLen <= 0 Then
                bufLen = 0
                Return -1
            End If
        End If
        Return buf(bufPos)
    End Function

    Private Function ReadByte() As Integer
        Dim b As Integer = PeekByte()
        If b >= 0 Then bufPos += 1
        Return b
    End Function

    ''' <summary>
    ''' One line without its "\r\n" or "\n"; Nothing at the end of the stream.
    ''' </summary>
    Public Function ReadLine() As String
        Dim bytes As New List(Of Byte)
        While True
            Dim b As Integer = ReadByte()
            If b < 0 Then
                If bytes.Count = 0 Then Return Nothing
                Exit While
            End If
            If b = 10 Then Exit While
            bytes.Add(CByte(b))
        End While
        If bytes.Count > 0 AndAlso bytes(bytes.Count - 1) = 13 Then bytes.RemoveAt(bytes.Count - 1)
        Return Encoding.UTF8.GetString(bytes.ToArray())
    End Function

    ''' <summary>
    ''' Reads one block "#n&lt;length&gt;&lt;bytes&gt;". Nothing when the next byte does not start a block
    ''' (that byte is left unread).
    ''' </summary>
    Public Function ReadBlock() As Byte()
        If PeekByte() <> Asc("#"c) Then Return Nothing
        ReadByte()
        Dim nd As Integer = ReadByte() - Asc("0"c)
        If nd < 1 Or nd > 9 Then Return Nothing
        Dim len As Integer = 0
        For i As Integer = 1 To nd
            Dim d As Integer = ReadByte()
            If d < Asc("0"c) Or d > Asc("9"c) Then Return Nothing
            len = len * 10 + d - Asc("0"c)
        Next
        Dim data(len - 1) As Byte
        For i As Integer = 0 To len - 1
            Dim b As Integer = ReadByte()
            If b < 0 Then Throw New IOException("connection closed inside a block")
            data(i) = CByte(b)
        Next
        Return data
    End Function

    Public Sub WriteLine(ByVal text As String)
        Dim b() As Byte = Encoding.UTF8.GetBytes(text & vbLf)
        stream.Write(b, 0, b.Length)
    End Sub

    Public Sub WriteBlock(ByVal data() As Byte)
        Dim head() As Byte = Encoding.ASCII.GetBytes("#" & data.Length.ToString.Length.ToString & data.Length.ToString)
        stream.Write(head, 0, head.Length)
        stream.Write(data, 0, data.Length)
    End Sub
End Class
