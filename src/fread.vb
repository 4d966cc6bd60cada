''' <summary>
''' Shown while a calibration file comes from the device.
''' </summary>
Public Class fread
End Class
