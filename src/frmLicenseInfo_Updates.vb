' A license-and-updates dialog that checks whether the web server can be reached when it loads.
' From it the user can open the purchase page, download an upgrade while maintenance is current,
' export the activation key to a text file, or ask for the license manager. Deactivating only sets
' the public flag blnShowLicenseManager and closes the form, so the caller must read that flag
' after the form closes.
Imports System.Text
Imports System.IO
Public Class frmLicenseInfo_Updates

    ''' <summary>
    ''' Only the deactivate link sets this to True, so it stays False when the form closes any other
    ''' way.
    ''' </summary>
    Public blnShowLicenseManager As Boolean

    Public Sub New()

        InitializeComponent()

        ' The title-bar Help button opens the help topic whose id is this form's Name.
        AddHandler Me.HelpButtonClicked, AddressOf frmLicenseInfo_Updates_HelpButtonClicked

    End Sub

    Private Sub frmLicenseInfo_Updates_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' Any failure to open help is ignored, so the user sees no error.
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath & HelpFilePath, HelpNavigator.TopicId, Me.Name)
    End Sub

    Private Sub btnOrder_Click(sender As Object, e As EventArgs) Handles btnOrder.Click

        Try

            Process.Start("http://www.vendor-shop.example/Buy/")

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, Nothing)

        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub lnkUpgrade_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkUpgrade.LinkClicked

        Try
            ' An upgrade is offered only while maintenance has not expired; otherwise the
            ' maintenance notice is shown with the customer label text.
            If Not GeneralDefinitions_Jaldetia.Software_Maintenance_Expired Then

                MsgBox("You will now be directed to our website to download the latest version of " & GeneralDefinitions_Jaldetia.SoftwareName & ". Once the new version is downloaded, please take the following steps:" & vbNewLine & vbNewLine _
                & "1- Uninstall the current version of software from your Windows Control Panel." & vbNewLine _
                & "2- Unzip the downloaded file, and run Setup.exe file." & vbNewLine _
                & "3- Complete installation process.", vbInformation, "Upgrade")

                Process.Start(GeneralDefinitions_Jaldetia.Software_DownloadURL)

                Me.Close()

            Else
                GeneralDefinitions_Jaldetia.ShowMaintenanceNotice(-99999, lblCustomer.Text)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, Nothing)

        End Try

    End Sub

    Private Sub lnkExport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkExport.LinkClicked

        Try

            ' False overwrites any earlier export, leaving two lines: the software description,
            ' then the activation key.
            Dim sw As New StreamWriter(Application.CommonAppDataPath & "/License_ActKey.txt", False, Encoding.UTF8)
            sw.WriteLine(lblSoftwareDescr.Text)
            sw.WriteLine(GeneralDefinitions_Jaldetia.SoftwareActivationKey)
            sw.Close()

            ' Opens the folder holding the exported file so the user can find it.
            Process.Start(Application.CommonAppDataPath)

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, Nothing)

        End Try

    End Sub

    Private Sub frmLicenseInfo_Updates_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            Dim objChecker As New ConnectivityChecker
            Dim strPing As String
            Dim pStart As DateTime

            ' PingEx fills strPing and pStart by reference, and both are then shown in the failure
            ' message.
            If Not objChecker.CreatePinger().PingEx(GeneralDefinitions_Jaldetia.strWebServerURL, strPing, pStart) Then
                ' When cus.dll exists beside the executable, a failed ping raises no warning and
                ' leaves the offline label hidden.
                If Not File.Exists(Application.StartupPath & "\cus.dll") Then
                    MsgBox("Cannot connect to server! Please check your Internet connection and try again." & vbNewLine & vbNewLine _
                        & pStart & vbNewLine & strPing, vbExclamation, Nothing)
                    lblOffline.Visible = True

                End If

            End If

            lblUpdates.BackColor = Color.White

            Me.StartPosition = FormStartPosition.CenterScreen
            Me.WindowState = FormWindowState.Normal

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "LicenseInformation_Load")

        End Try

    End Sub

    Private Sub lnkDeactivate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDeactivate.LinkClicked

        blnShowLicenseManager = True

        Me.Close()

    End Sub

End Class
