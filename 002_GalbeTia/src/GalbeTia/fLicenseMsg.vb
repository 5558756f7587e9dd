' Shows a license expiry notice worded by license type, and lets the user turn later notices off.
' The load handler fills the labels from LMInterface.TypeOfLicense and AppLicense.NumberDaysLeft.
' The OK button stores the checkbox choice in AppLicense.ShowMessage.
Namespace GalbeTia
Public Class fLicenseMsg
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub fLicenseMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim licType As String
        'Read sentinel key dll and  get  TypeOfLicense string


        cmdOK.Visible = False
        licType = LMInterface.TypeOfLicense
        Select Case licType
            Case "Network"
                lblX1.Text = "Contact your IT manager to renew your Network license."
                lblX2.Visible = False
            Case "Standalone"
                lblX1.Text = "You can renew your license by running StandAloneKey.exe"
                lblX2.Visible = False
                cmdOK.Visible = True
            Case "Commuter"
                lblX1.Text = ""
                lblX2.Visible = False
            ' Any other license type, including an empty one, beeps and closes the form.
            Case Else
                Beep()
                Me.Close()
        End Select

        'Update label with name of license
        lblX0.Text = "Your  " & LMInterface.TypeOfLicense & " License will expire in " & AppLicense.NumberDaysLeft
        ' Picks singular or plural: 1 gives "expire in 1 day." and 0 gives "expire in 0 days."
        If AppLicense.NumberDaysLeft = 1 Then
            lblX0.Text = lblX0.Text & " day."
        Else
            lblX0.Text = lblX0.Text & " days."
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' CheckState is read as a Boolean, so Checked or Indeterminate turns later messages off
        ' and Unchecked turns them on.
        If chkBox.CheckState Then
            AppLicense.ShowMessage = False
        Else
            AppLicense.ShowMessage = True
        End If
        Me.Close()
    End Sub
End Class
End Namespace
