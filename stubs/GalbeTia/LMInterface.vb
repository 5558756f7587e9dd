' Stand-in for the licence manager's key library (the sentinel key dll), which can't be had.
' No key is installed, so it grants nothing: every text reads "" and every number 0.
Namespace GalbeTia
Friend Module LMInterface
    Friend ReadOnly Property TypeOfLicense As String = ""
    Friend ReadOnly Property ExpirationText As String = ""
    Friend ReadOnly Property LockingCode As String = ""
    Friend ReadOnly Property Feature As String = ""
    Friend ReadOnly Property Version As String = ""
    Friend ReadOnly Property LockingCriteria As String = ""
    Friend ReadOnly Property Selector As String = ""
    Friend ReadOnly Property Server As String = ""
    Friend ReadOnly Property NumberDaysLeft As Integer = 0
    Friend ReadOnly Property TotalLicenses As Integer = 0
End Module
End Namespace
