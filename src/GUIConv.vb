' Declares a class whose only member is a shared, writable decimal separator string.
Imports System.IO.Compression
Imports System.Windows.Forms


Imports apcontrol
Imports apcontrol.SpectrumCorrection



Public Class GUIConv
    Public Shared DecimalSeparator As String
End Class
