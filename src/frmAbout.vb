''' <summary>
''' An About dialog that fills its caption, labels and description from the assembly's application
''' info when it loads, and closes when its OK button is clicked.
''' </summary>
Public NotInheritable Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' When Title is empty, the caption uses the assembly name with any extension removed, so a
        ' name still follows the word About.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        ' The description is followed by fixed contact and support text, joined with CRLF line
        ' breaks and a blank line before the closing appeal.
        Me.TextBoxDescription.Text = My.Application.Info.Description & vbCrLf & _
        "For purchase information, Feature Requests, or Bug Reports please contact " & vbCrLf & _
        "sales@screendoc.example" & vbCrLf & vbCrLf & _
        "Its my hope to make ScreenDoc an exceptial application, but that can't be done without support." & vbCrLf & _
        "Both financial and in the form of feature requests, bug reports." & vbCrLf & _
        "Please contact me and we'll make it a better product together."
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' If the form was opened with ShowDialog, closing it also returns control to that call.
        Me.Close()
    End Sub

End Class
