Namespace GalbeTia
Friend Module AppLicense
    ''' <summary>
    ''' True until the user ticks "Do not show this message again" and presses OK in fLicenseMsg.
    ''' </summary>
    Friend ShowMessage As Boolean = True

    Friend ReadOnly Property NumberDaysLeft As Integer
        Get
            Return LMInterface.NumberDaysLeft
        End Get
    End Property
End Module
End Namespace
