Namespace My

    ''' <summary>
    ''' The VB application framework starts ScreenDoc with the strip as its main form, and the program
    ''' ends when that form closes.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ScreenDoc.frmScreenDock
        End Sub
    End Class
End Namespace
