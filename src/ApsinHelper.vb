' Enumerations shared across the program, giving named values for instrument status codes, a
' register bit, transfer direction, asynchronous call kinds and replaceable fields.
Imports apcontrol
Imports System
Imports System.Windows.Forms


#Region "Definisijos"
Public Enum ViStatus
    VI_SUCCESS = 0
    VI_ERROR_SYSTEM_ERROR = -1073807360
    VI_ERROR_INV_RSRC_NAME = -1073807342
    VI_ERROR_TMO = -1073807339
    VI_ERROR_CONN_LOST = -1073807194
End Enum

Public Enum OPER_reg As Integer
    OPER_SWE = 8
End Enum

Public Enum FILEDIR
    SEND = 1
    ''' <summary>
    ''' RECEIVE takes the value 2, following SEND.
    ''' </summary>
    RECEIVE
End Enum

Public Enum APSINAsyncFunTypes
    ''' <summary>
    ''' OTHERS is 0, so it is the default for an unset variable of this type.
    ''' </summary>
    OTHERS
    QUERY
    WRITE
End Enum

Public Enum ReplaceID
    NONE = 0
    ''' <summary>
    ''' Later members number 1 to 7 implicitly; inserting one shifts the rest.
    ''' </summary>
    PULM_INT_WIDT
    PULM_INT_PER
    FREQ
    POW
    AM_DEPT
    PHAS_PHAS
    MSERIAL_NO
End Enum
#End Region
