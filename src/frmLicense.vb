' Shows a license dialog where the user can order a license, deactivate a valid one, print grid
' information or open the vendor site. On load, the colour of the validity label decides which of
' the Order and Deactivate buttons is usable. Deactivating does not change the license here: it
' sets a public flag and closes the form, so the caller must read blnForceInvalidation after the
' dialog closes.
Imports System.IO

Public Class frmLicense
    ''' <summary>
    ''' Set to True only after the user confirms deactivation; otherwise it keeps its default of
    ''' False.
    ''' </summary>
    Public blnForceInvalidation As Boolean
    Public SoftwareName As String

    Private Sub frmLicense_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        On Error Resume Next
        ' The help topic is looked up by the form's Name, and any error, such as a missing help
        ' file, is silently ignored.
        ShowHelp(Me, Application.StartupPath & HelpFilePath, HelpNavigator.TopicId, Me.Name)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        On Error Resume Next
        ShowHelp(Me, Application.StartupPath & HelpFilePath, HelpNavigator.TopicId, Me.Name)
    End Sub

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        lblValidLicense.BorderStyle = BorderStyle.None
        ' Exactly one of the two buttons is enabled: a red label enables Order and disables
        ' Deactivate, and any other colour does the reverse.
        btnOrder.Enabled = IIf(lblValidLicense.ForeColor = Color.Red, True, False)
        btnDeactivate.Enabled = Not (btnOrder.Enabled)
    End Sub

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        Try
            SaveSetting(C1Tools, MainFrmTitle, License_HID, txtHID.Text)              ' save into registry before opening helper form
            If File.Exists(Application.StartupPath & license_file) Then
                ' The Integer 1 is passed as the command-line argument string "1". If the file is
                ' absent, the user gets a message instead of an exception.
                Process.Start(Application.StartupPath & license_file, 1)
            Else
                MsgBox("License file '" & license_file & "' was not found at '" & Application.StartupPath, vbExclamation)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    Private Sub btnLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim ofg As OpenFileDialog = New OpenFileDialog()
            With ofg
                .Title = "Locate license file"
                .Filter = "License files|*.dll"
            End With
            If ofg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            File.Copy(ofg.FileName, Application.StartupPath & DllDirectory & ofg.SafeFileName, True)
            MsgBox("License file of " & SoftwareName & " accepted. Pl. contact vendor if encountered any problems.", vbInformation)

        Catch ex As Exception
            MsgBox("Sorry. The file could not be copied to product directory. Error Generated: " & ex.Message & vbLf & vbLf & _
                   "Pl. manually copy license file to the folder:" & vbLf & Application.StartupPath, vbExclamation)
        End Try
    End Sub

    Private Sub btnDeactivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeactivate.Click
        ' Answering No leaves the flag False and keeps the form open.
        If MsgBox("Deactivating a valid license will force this product to expire." & vbLf & vbLf & "Do you want to proceed?", vbYesNo Or vbQuestion) = vbNo Then Exit Sub
        blnForceInvalidation = True
        Me.Close()
    End Sub

    Private Sub lnkWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked
        On Error Resume Next
        Process.Start("http://www.toolvendor.example")
    End Sub

    Private Sub lnkPrintInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPrintInfo.LinkClicked
        Try
            ' The grid is fitted to the page width, and the print dialog is shown first. Print
            ' errors appear as a message instead of propagating.
            dgData.PrintGrid("C1 Tools: Controls Information", C1.Win.C1FlexGrid.PrintGridFlags.FitToPageWidth Or C1.Win.C1FlexGrid.PrintGridFlags.ShowPrintDialog)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    Private Sub txtHID_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHID.MouseEnter
        On Error Resume Next
        ' Hovering over the box gives it focus, and any error from Select is ignored.
        txtHID.Select()
    End Sub
End Class
