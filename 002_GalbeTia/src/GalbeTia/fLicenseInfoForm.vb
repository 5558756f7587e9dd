Namespace GalbeTia
''' <summary>
''' Shows license details, filling labels from LMInterface and AppLicense when the form loads, and
''' prints a picture of its client area on request. OK just closes the form.
''' </summary>
Public Class fLicenseInfoForm

    Public Sub New()
        InitializeComponent()
        ' Attached once per instance; adding it again would run the handler twice.
        AddHandler Load, AddressOf fLicenseInfoForm_Load
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Close()
    End Sub

    Private Sub fLicenseInfoForm_Load(sender As System.Object, e As System.EventArgs)
        lblFeature.Text = LMInterface.Feature
        lblVersion.Text = LMInterface.Version
        lblType.Text = LMInterface.TypeOfLicense
        lblDays.Text = CStr(AppLicense.NumberDaysLeft)
        lblCriteria.Text = LMInterface.LockingCriteria
        lblSelector.Text = LMInterface.Selector
        lblCode.Text = LMInterface.LockingCode
        lblServer.Text = LMInterface.Server
        lblTotal.Text = CStr(LMInterface.TotalLicenses)
    End Sub

    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint.Click
        ' The shown form is copied from the screen: Mono's DrawToBitmap leaves child controls out.
        Using image As New Bitmap(ClientSize.Width, ClientSize.Height), document As New PrintDocument()
            Using g As Graphics = Graphics.FromImage(image)
                ' Copies the on-screen pixels of the client area, from its top-left corner, into a
                ' bitmap of the same size.
                g.CopyFromScreen(PointToScreen(Point.Empty), Point.Empty, ClientSize)
            End Using
            ' Print raises PrintPage before returning, so the bitmap is still undisposed when
            ' drawn; it prints unscaled at the margins' top-left, on one page since HasMorePages
            ' stays false.
            AddHandler document.PrintPage, Sub(s As Object, args As PrintPageEventArgs) args.Graphics.DrawImage(image, args.MarginBounds.Location)
            document.Print()
        End Using
    End Sub
End Class
End Namespace
