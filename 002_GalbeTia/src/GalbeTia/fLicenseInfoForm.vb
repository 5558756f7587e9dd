Namespace GalbeTia
Public Class fLicenseInfoForm

    Public Sub New()
        InitializeComponent()
        ' Attached once per instance; adding it again would run the handler twice.
        AddHandler Load, AddressOf fLicenseInfoForm_Load
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Close()
    End Sub

    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint.Click
    End Sub
End Class
End Namespace
