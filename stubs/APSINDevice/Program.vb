' Stand-in for the signal generator (the instrument on the LAN). It listens for the SCPI socket on
' TCP and answers discovery on UDP, both on the same address and port.
'
'   mono APSINDevice.exe [--address 127.0.0.1] [--port 18] [--serial 62153300100001]
'                        [--name SG-StandIn] [--mac 02:00:00:00:00:01] [--fw 1.00]
'
' Every received command line is printed to stdout, one per line. Lines starting with "# " are
' notes of the stand-in (ready, byte counts of received firmware). It runs until killed.
'
' Wire form (shared with stubs/apsin3000_lib):
'   - Commands and replies are lines ending with "\n". Only queries and the commands the program
'     reads a reply for are answered.
'   - File block: "#", one digit n, the length in n decimal digits, then that many bytes and
'     nothing after them. An empty file is "#10".
'   - Driver commands: "@<identifier> [text]" (assemble_command), "xmem=<modus>,<nr>,<data>/"
'     (xmem), "rcmfw/" + block (loader).
'   - Discovery: a UDP datagram starting with "find" gets one record
'     mac?ip?mask?gate?id?dhcp?SN?version\ (ip = the listening address).
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program
    Private OutLock As New Object

    Public Sub Log(ByVal line As String)
        SyncLock OutLock
            Console.Out.WriteLine(line)
            Console.Out.Flush()
        End SyncLock
    End Sub

    Function Main(ByVal args() As String) As Integer
        Dim dev As New Device
        Dim port As Integer = 18
        Dim i As Integer = 0
        While i < args.Length
            If i + 1 >= args.Length Then
                Console.Error.WriteLine("missing value for " & args(i))
                Return 2
            End If
            Select Case args(i)
                Case "--address"
                    dev.Address = args(i + 1)
                Case "--port"
                    port = Integer.Parse(args(i + 1))
                Case "--serial"
                    dev.Serial = args(i + 1)
                Case "--name"
                    dev.Name = args(i + 1)
                Case "--mac"
                    dev.Mac = args(i + 1)
                Case "--fw"
                    dev.Firmware = args(i + 1)
                Case Else
                    Console.Error.WriteLine("unknown option " & args(i))
                    Return 2
            End Select
            i += 2
        End While
        dev.Reset(True)

        Dim ep As New IPEndPoint(IPAddress.Parse(dev.Address), port)
        Dim tcp As New TcpListener(ep)
        Dim udp As UdpClient
        Try
            tcp.Start()
            udp = New UdpClient(ep)
        Catch ex As SocketException
            Console.Error.WriteLine("cannot listen on " & ep.ToString & ": " & ex.Message)
            Return 1
        End Try
        Dim th As New Thread(Sub() Discovery(udp, dev))
        th.IsBackground = True
        th.Start()
        Log("# ready " & dev.Address & ":" & port.ToString)

        While True
            Dim client As TcpClient = tcp.AcceptTcpClient()
            Dim conn As New Connection(client, dev)
            Dim ct As New Thread(AddressOf conn.Run)
            ct.IsBackground = True
            ct.Start()
        End While
        Return 0
    End Function

    Private Sub Discovery(ByVal udp As UdpClient, ByVal dev As Device)
        While True
            Dim remote As New IPEndPoint(IPAddress.Any, 0)
            Try
                Dim req() As Byte = udp.Receive(remote)
                If Encoding.ASCII.GetString(req).StartsWith("find") Then
                    Dim rec() As Byte = Encoding.UTF8.GetBytes(dev.DiscoveryRecord())
                    udp.Send(rec, rec.Length, remote)
                End If
            Catch ex As SocketException
            End Try
        End While
    End Sub
End Module
