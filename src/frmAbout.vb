' Shows an about dialog whose welcome label is filled from AboutText when the form loads. Each
' link label passes its target to Process.Start so the shell opens it, and any failure is shown in
' an exclamation message box rather than raised.
Imports QLM

Partial Friend NotInheritable Class frmAbout

    ''' <summary>
    ''' This is read only once, in the Load handler, so it must be set before the form is shown;
    ''' later changes never reach the label.
    ''' </summary>
    Public AboutText As String
    '*****************************************************
    ' Clicking on this will open the company
    ' website
    '******************************************************
    Private Sub lnkWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub lnkEULA_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEULA.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/eula/")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Private Sub lnkDataFolder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDataFolder.LinkClicked
        ' Any failure in Process.Start jumps to Err_Handler, which shows Err.Description titled
        ' with the product name; Resume then clears the error and leaves.
        On Error GoTo Err_Handler
        System.Diagnostics.Process.Start(DATA_FOLDER)


Exit_Handler:
        ' This keeps the normal path from falling through into the error handler.
        Exit Sub
Err_Handler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, ProductName)
        Resume Exit_Handler
    End Sub
    Private Sub lnkInstallFolder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInstallFolder.LinkClicked
        On Error GoTo Err_Handler
        System.Diagnostics.Process.Start(INSTALL_FOLDER)


Exit_Handler:
        Exit Sub
Err_Handler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, ProductName)
        Resume Exit_Handler
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblWelcome.Text = AboutText
    End Sub
End Class
