' Welcome dialog whose folder links try to open the data folder or the executable's folder,
' ignoring any error, while its OK handler closes the form.
Imports BelbeVan
Namespace Global.WelcomeDialog
Friend NotInheritable Class WelcomeForm
    Public LicensedTo As String

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' lnkWeb_LinkClicked
    ''' </summary>
    Private Sub lnkWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked
    End Sub

    Private Sub lnkEULA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkEULA.LinkClicked
    End Sub


    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' OKButton_Click
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Closing a modeless form disposes it, while a form shown with ShowDialog is only hidden.
        Close()
    End Sub

    Private Sub lnkDataFolder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDataFolder.LinkClicked
        Try
            ' Any exception from starting the process, such as a missing folder, is swallowed, so
            ' the click does nothing and the dialog stays open.
            Process.Start(DATA_FOLDER)
        Catch
        End Try
    End Sub

    Private Sub lnkInstallFolder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkInstallFolder.LinkClicked
        Try
            ' StartupPath is the folder of the running executable, and a failed launch is ignored
            ' as above.
            Process.Start(Application.StartupPath)
        Catch
        End Try
    End Sub

    Private Sub WelcomeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
