Imports System.Net.Sockets
Imports System.Threading
Imports APControl
Imports ZipHelper

Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form



End Class
