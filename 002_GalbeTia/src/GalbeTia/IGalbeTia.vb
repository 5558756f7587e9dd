' Declares a licensing contract in which every member returns an Integer and hands its actual data
' back to the caller through ByRef parameters.
Option Explicit On

Imports System.Drawing
Imports System.Windows

Namespace GalbeTia
Public Interface IGalbeTia

    ''' <summary>
    ''' The caller supplies the owning form and an icon, and the outcome comes back in result,
    ''' separately from the returned Integer.
    ''' </summary>
    Function CheckForLicense(ByVal parentForm As Forms.Form, ByVal icon As Icon, ByRef result As Integer) As Integer

    Function CheckOnUpdate(ByRef result As Integer) As Integer

    Function LicenseInfo() As Integer

    Function GetLockingCode(ByRef lockingCode As String) As Integer

    Function GetTypeOfLicense(ByRef licenseType As String) As Integer

    Function GetNumberDaysLeft(ByRef daysLeft As Integer) As Integer

    Function GetExpirationText(ByRef expirationText As String) As Integer

    Function GetCompanyName(ByRef companyName As String) As Integer

    Function GetLicenseeName(ByRef licenseeName As String) As Integer

    Function Close() As Integer

End Interface
End Namespace
