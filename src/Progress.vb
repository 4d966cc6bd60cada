''' <summary>
''' Plain holder for a progress fraction plus byte and line counts, with no logic of its own.
''' </summary>
Public Class Progress

    Public Fraction As Double = 0.0
    Public Bytes As Integer
    Public Lines As Integer

End Class

''' <summary>
''' Base type for queued jobs: AsyncSub runs on the worker, and CallbSub reports Result afterwards.
''' </summary>
Public MustInherit Class APSINAsyncFun
    Public Caller As APSINcomm
    Public NoConn As Boolean = False
    Public Result As ViStatus = ViStatus.VI_ERROR_SYSTEM_ERROR
    Public MyType As APSINAsyncFunTypes = APSINAsyncFunTypes.OTHERS

    Public MustOverride Sub AsyncSub()
    Public MustOverride Sub CallbSub()

End Class
