''' <summary>
''' Shared numeric limits and defaults for frequency, power, list length, timing and communication
''' timeouts, plus single-bit status flag masks in QUESflags and QUES_MODflags. Timing values are in
''' seconds unless marked as milliseconds.
''' </summary>
Public Class APSINConst

    ' APSIN-Implementierung:
    ' Zeit in Schritten von 1 / 1.1059200e+07 s (1.1059200e+07 Hz)

    Public Const S_TO_RTIME As Double = 1.1059200000000000E+07

    ' Frequenz
    Public Const FREQ_MIN As Double = 9.000000000E+03
    Public Const FREQ_MAX_3000 As Double = 3.400000000000000E+09
    Public Const FREQ_MAX_6000 As Double = 6.5000000000000000E+09


    ' Leistung
    Public Const POW_MIN As Double = -70
    Public Const POW_MIN_PE As Double = -150
    Public Const POW_MAX As Double = 25
    Public Const POW_STEP_MIN As Double = 0.5
    Public Const POW_STEP_MIN_ALC As Double = 0.1

    ' Frequenzliste
    Public Const LIST_LEN_MAX As Int32 = 3855
    ' Zeiten
    Public Const TIME_MAX As Double = 60      ' Maximum Time in [s]
    Public Const TIME_DWEL_MIN As Double = 50e-06
    Public Const TIME_DEL_DEF As Double = 300e-06
    Public Const TIME_DEL_POW_DEF As Double = 0
    Public Const TIME_DEL_MIN As Double = 0
    Public Const TIME_SWE_POW_CYC_MIN As Double = 0.0006
    Public Const TIME_SWE_POW_CYC_MIN_PE As Double = 0.1
    Public Const TIME_SWE_CYC_MIN As Double = 0.001

    Public Const AUTOCAL_DELAY As Int32 = 3000
    ''' <summary>
    ''' BUSY_TMO is set before the "*OPC?" wait in APSINBusyWin, and DEFAULT_TMO is restored in its
    ''' callback and in the upload callbacks.
    ''' </summary>
    Public Const DEFAULT_TMO As Int32 = 3000        ' Default Timeout (ms)
    Public Const BUSY_TMO As Int32 = 30000        ' Busy Timeout (ms)


    Public Const MEM_LIST_COUN As Int32 = 14


    ' PE default settings
    Public Const POW_ZEROATT_PE1 As Double = -30
    ''' <summary>
    ''' Pow_ExtAttCrossing picks one of these by PE version. For PE3, levels -10 and -25 count as a
    ''' crossing because -25 &lt; -20.
    ''' </summary>
    Public Const POW_ZEROATT_PE2 As Double = -30
    Public Const POW_ZEROATT_PE3 As Double = -20
    Public Const POW_ZEROATT_PE4 As Double = -20

    Public Const POW_POSINF As Double = Double.MaxValue
    Public Const POW_NEGINF As Double = -1 * Double.MaxValue
End Class

Public Class QUESflags
    Public Const MODulation As Int32 = &H80
    Public Const POW As Int32 = &H8
    Public Const FREQ As Int32 = &H20
End Class


''' <summary>
''' Each flag is a distinct bit, so several can be combined and tested with And.
''' </summary>
Public Class QUES_MODflags
    Public Const FM_SENS_MAX As Int32 = 1
    Public Const FM_SENS_MIN As Int32 = 2
    Public Const PM_SENS_MAX As Int32 = 4
    Public Const PM_SENS_MIN As Int32 = 8
    Public Const AM_POW_MAX As Int32 = 16
    Public Const AM_POW_MIN As Int32 = 32
End Class
