''' <summary>
''' Shown while a calibration file goes to the device.
''' </summary>
Public Class fsend
End Class
