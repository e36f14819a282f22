' Lets the user choose between no skin and a skin file, and stores that choice with
' GetSetting/SaveSetting under the "SkinPath" section, using the keys "File" and "Status". Load
' shows the stored choice. Checking opt2 or pressing btnLoad opens the file dialog and puts the
' chosen path in lblSkinPath. OK saves the path from that label.
Imports System.Windows.Forms

Public Class frmSkins
    ''' <summary>
    ''' Must be set before the form loads, because it is the application name for every GetSetting
    ''' and SaveSetting call here.
    ''' </summary>
    Public Software As String

    ''' <summary>
    ''' True only while Load checks opt2, so that opt2_CheckedChanged does not open the file dialog.
    ''' </summary>
    Private _loading As Boolean

    Private Sub frmSkins_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim _SkinPath As String
            Dim sStatus As String

            _SkinPath = GetSetting(Software, "SkinPath", "File", Application.StartupPath & "\allsys.vssk")
            sStatus = GetSetting(Software, "SkinPath", "Status", "0")

            ' A status of "0" means no skin, and any other value shows the stored path.
            If sStatus = "0" Then
                opt1.Checked = True
                lblSkinPath.Text = "Nessuno"
            Else
                _loading = True
                opt2.Checked = True
                _loading = False
                lblSkinPath.Text = _SkinPath
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub DoBrowse()

        On Error Resume Next

        _dlg.InitialDirectory = Application.StartupPath & "\Skins"
        ' On Cancel the label keeps its text, so it may still say "Nessuno" when OK later saves a
        ' status of 1.
        If _dlg.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        lblSkinPath.Text = _dlg.FileName

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' The "Nessuno" placeholder is not a path, so the stored one is kept.
            If lblSkinPath.Text <> "Nessuno" Then SaveSetting(Software, "SkinPath", "File", lblSkinPath.Text)
            ' The integer 0 or 1 is stored, and Load compares it to the string "0".
            SaveSetting(Software, "SkinPath", "Status", IIf(opt1.Checked, 0, 1))

            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub opt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2.CheckedChanged

        btnLoad.Enabled = opt2.Checked
        ' btnLoad works only while opt2 is checked.
        If opt2.Checked AndAlso Not _loading Then DoBrowse()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Project.Navigate2("www.softwarehouse.example")
    End Sub

    Private Sub frm_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.TopicId, "1001025")
    End Sub

    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        DoBrowse()
    End Sub
End Class
