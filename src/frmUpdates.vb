' Checks a remote web service for a newer release of a named program and shows the result in this
' form. The caller must set tmp_mySoftware and tmp_Version before the form loads, because Load
' copies them into the caption and label and then runs the check at once. The reply is a
' pipe-separated string whose first field decides the outcome: "OK" shows the latest version and
' notes and reveals the links, "NA" reports the copy is current and closes the form, and anything
' else is shown as an error before closing.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Windows.Forms
Public Class frmUpdates
    Public tmp_mySoftware As String
    Public tmp_Version As String

    Private Sub frmUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Check for the Updates:  " & tmp_mySoftware & " Ver. "
            lblVer.Text = tmp_Version
            CheckForTheUpdates()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckForTheUpdates()
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Showing the form and pumping messages paints it and the wait cursor before the
            ' blocking web call freezes the UI thread.
            Me.Show()
            Application.DoEvents()

            Dim ucheck As New com.belrilin.www.BelrilinVerifier

            Dim strReply As String = ""

            With ucheck
                strReply = .Jaldetia_CheckUpdates(tmp_mySoftware, tmp_Version)

                ' An "OK" reply needs at least three fields, for example "OK|2.1|Fixes"; a shorter
                ' one throws, and the catch below reports it.
                If (strReply.Split("|"c)(0)) = "OK" Then
                    lblLastVer.Text = strReply.Split("|"c)(1)
                    lblNotes.Text = strReply.Split("|"c)(2)
                    lnkDownload.Visible = True
                    lnkView.Visible = True
                ElseIf (strReply.Split("|"c)(0)) = "NA" Then
                    lblLastVer.Text = tmp_Version
                    lblLastVer.ForeColor = lblVer1.ForeColor
                    lblNotes.Visible = False
                    lnkView.Visible = False
                    Application.DoEvents()

                    MsgBox("Your version of """ & tmp_mySoftware & """ Is already updated.", MsgBoxStyle.Information, Nothing)
                    Me.Close()

                Else
                    MsgBox("Error: " & strReply, MsgBoxStyle.Information, Nothing)
                    Me.Close()
                End If
            End With
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, Nothing)
        End Try

        ' Cancel is enabled after every outcome, including errors caught above.
        btnCancel.Enabled = True
    End Sub

    Private Sub frmUpdates_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Errors are ignored, so a missing help file does not interrupt the form.
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath & "\Belbevandisc.chm", HelpNavigator.TopicId, "4006")
    End Sub

    Private Sub lnkDownload_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDownload.LinkClicked
        On Error Resume Next
        Project.Navigate2("http://www.download.bridafen.com/")
    End Sub

    Private Sub frmUpdates_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        ' A 50-pixel band at the bottom is filled as a footer, then two offset rectangles draw the
        ' border.
        e.Graphics.FillRectangle(Brushes.LightGray, New Rectangle(0, Me.Height - 50, Me.Width, Me.Height))
        e.Graphics.DrawRectangle(Pens.LightGray, New Rectangle(1, 1, Me.Width - 2, Me.Height - 4))
        e.Graphics.DrawRectangle(Pens.DarkGray, New Rectangle(0, 0, Me.Width - 2, Me.Height - 2))
    End Sub

    Private Sub lnkView_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkView.LinkClicked
        On Error Resume Next

        Dim strPage As String = tmp_mySoftware.Trim
        If strPage.Contains("(") Then
            strPage = strPage.Substring(0, strPage.IndexOf("(")).Trim()
        End If

        ' For example, "NTS Pro (x64)" is first trimmed to "NTS Pro", then Substring(4) skips
        ' "NTS" and one separator, giving "NTSDisc-PRO".
        If strPage.StartsWith("NTS") Then
            strPage = "NTSDisc-" & UCase(strPage.Substring(4))
        End If
        Project.Navigate2("http://www.bridafen.com/#!" & strPage & "/c17gu")
    End Sub
End Class
