Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Carries one IV particulate report between the page and IvParticulateBLL. Every field is text
    ''' except the three Date fields, so a serial or code must be parsed by the caller, as
    ''' UpdateIVParticulate does with CInt on IPN_SLNO.
    ''' </summary>
    Public Class IvParticulateDto
        Public Property DO_CODE As String
        Public Property IP_NO As String
        Public Property PT_NO As String
        Public Property BD_CODE As String
        Public Property US_CODE As String
        Public Property IT_CODE As String
        Public Property IPN_SLNO As String
        ''' <summary>
        ''' IPC_STATUS is written by the nursing insert, the nursing update and the pharmacy update,
        ''' so whichever saves last decides the stored status.
        ''' </summary>
        Public Property IPC_STATUS As String
        Public Property IPC_SOLUTION As String
        Public Property IPC_BATCHNO As String
        Public Property IPC_COMPANY As String
        Public Property IPC_MEDICINEADDED As String
        Public Property IPD_STARTTIME As Date
        Public Property IPD_PARTICLENOTICED As Date
        Public Property IPC_STARTEDPERSON As String
        Public Property IPC_NOTICEDPERSON As String
        Public Property IPC_ACTIONDISCONTINUE As String
        Public Property IPC_ACTIONSEAL As String
        Public Property IPC_ACTIONSENDNS As String
        Public Property IPC_ACTIONINFORM As String
        Public Property IPC_PHARMACYUSCODE As String
        Public Property IPC_RECEIVEPERSON As String
        Public Property IPD_RECEIPTDATE As Date
        Public Property IPC_PHARMACYACTION As String
        Public Property IPC_FINALREPORT As String
        Public Property IPC_NSINFORM As String
        Public Property IPC_SUPERVISORINFORM As String
    End Class

End Namespace
