Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports apcontrol
Imports System.Net.Sockets

Imports Ionic.Zip

Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form

End Class
