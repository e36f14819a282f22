' Lets the user pick which tables and charts, handed in by the caller through the two public
' collections, to save to disk or print. On load, each collection item becomes a checked checkbox
' whose text starts with the item's 1-based position. The handlers later parse that number back
' with Val to fetch the matching grid or chart. Saving first runs ValidateOutputFolder, which
' makes the folder text end in a backslash and creates the Charts and Tables subfolders that the
' save handlers append to it. Tags keep table boxes (2) apart from chart boxes (1).
Imports C1.Win.C1FlexGrid
Partial Public Class frmExport
    ''' <summary>
    ''' Holds FlexGrid controls, addressed by 1-based position. It must be filled before the form
    ''' loads, because Load builds the table checkboxes from it and hides the tables tab when it is
    ''' empty.
    ''' </summary>
    Public TOptionsControls As New Collection
    ''' <summary>
    ''' Holds C1Chart controls, indexed and filled in the same way as the table collection.
    ''' </summary>
    Public GOptionsControls As New Collection

    Public IsTrial As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler Me.HelpButtonClicked, AddressOf frmExport_HelpButtonClicked
    End Sub

    Private Sub frmExport_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs)
        On Error Resume Next
        ' On Error Resume Next swallows any failure, so a missing help file does nothing. The
        ' form's Name is passed as the topic id.
        Help.ShowHelp(Me, Application.StartupPath & HelpFilePath, HelpNavigator.TopicId, Me.Name)
    End Sub

    ''' <summary>
    ''' One checkbox per item on page, tagged with tag, its text "index - title" as the handlers
    ''' read it back.
    ''' </summary>
    Private Sub AddOptions(ByVal items As Collection, ByVal page As TabPage, ByVal tag As Integer)
        ' Boxes start at 12 pixels from the top and step down 24 each, so the third item sits at y
        ' = 60. The leading number in the text is the collection index that the handlers parse
        ' back.
        For i As Integer = 1 To items.Count
            Dim chk As New CheckBox
            chk.Text = i & " - " & items(i).Text
            chk.Tag = tag
            chk.Checked = True
            chk.AutoSize = True
            chk.Location = New Point(12, 12 + (i - 1) * 24)
            page.Controls.Add(chk)
        Next
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnSaveExcel_Click(sender As Object, e As EventArgs) Handles btnSaveT.Click

        Try
            ' Exit Try still runs Finally, which hides the progress bar. No further message
            ' follows, since ValidateOutputFolder has already told the user.
            If Not ValidateOutputFolder() Then Exit Try

            Dim FN As String

            ' Counts the tables exported so far and only drives the progress bar.
            Dim I As Short
            For Each FO As Control In Me.tabTables.Controls
                If TypeOf FO Is CheckBox Then
                    If CType(FO, CheckBox).Checked = True Then
                        If FO.Tag = 2 Then
                            I += 1

                            Me.prgExport2.Visible = True
                            Cursor = Cursors.WaitCursor

                            ' Maximum is kept one above the count, so after the first table the
                            ' bar reads 1 of 2 and after the second 2 of 3.
                            Me.prgExport2.Maximum = I + 1
                            Me.prgExport2.Value = I

                            ' The file name comes from the checkbox text between the first and
                            ' second hyphen. For example, "3 - Results Table" becomes
                            ' "Results_Table.xls", and then "...\Tables\Results.xls" after the
                            ' replacements below, which touch the name and not the folder.
                            FN = (FO.Text.Split("-")(1).Trim()).Replace(" ", "_").Replace("(", "_").Replace(")", "_")
                            FN = FN + ".xls"

                            FN = Me.txtOutputFolder.Text + "Tables\" + FN.Replace("__", "_").Replace("_Table.", ".")
                            ' Val of the text before the first hyphen picks the grid out of the
                            ' collection, so "3 " gives 3. The same grid is saved on the next
                            ' line.
                            Call Project.RemoveInfinity(CType(Me.TOptionsControls.Item(Val(FO.Text.Split("-")(0))), C1.Win.C1FlexGrid.C1FlexGrid))

                            ' The sheet is named after the index, for example Sheet_3. The flags
                            ' write fixed cells, merged ranges and visible cells only, formatted
                            ' as displayed.
                            Me.TOptionsControls.Item(Val(FO.Text.Split("-")(0))).SaveExcel(FN, "Sheet_" & Val(FO.Text.Split("-")(0)), FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly Or FileFlags.SaveMergedRanges Or FileFlags.AsDisplayed)

                            Cursor = Cursors.Default
                        End If
                    End If
                End If
            Next

            Me.prgExport2.Visible = False
            If MsgBox("All selected tables successfully saved in:" & vbCrLf & vbCrLf & Me.txtOutputFolder.Text & "Tables\" & vbCrLf & vbCrLf & "Would you like to open this folder?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    ' The quotes keep a folder path with spaces whole, and a failure to start
                    ' Explorer is ignored.
                    Shell("explorer.exe" & " " & Chr(34) & Me.txtOutputFolder.Text & "Tables\" & Chr(34), 1)
                Catch
                End Try

            End If

        Catch ex As Exception
            ' The cursor is reset here because an error can stop the loop while the wait cursor is
            ' still set.
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            Me.prgExport2.Visible = False
        End Try

    End Sub


    Private Sub frmExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = GeneralDefinitions_Jaldetia.clrBackColor
        Application.DoEvents()

        ' Reads the last folder from the VB settings store. If none is stored, it falls back to an
        ' _Export folder under the user's application data.
        Me.txtOutputFolder.Text = GetSetting("BelbeVan", "OutputFolder", "Export", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\_Export\")

        ' Tag 2 marks table boxes and tag 1 marks chart boxes, and the handlers filter on these
        ' values.
        AddOptions(Me.TOptionsControls, Me.tabTables, 2)
        AddOptions(Me.GOptionsControls, Me.tabGraphs, 1)

        ' With no tables, tbTables is hidden and tbGraphs takes its left position, widened to the
        ' form width less the margins.
        If Me.TOptionsControls.Count = 0 Then
            Me.tbTables.Visible = False
            Me.tbGraphs.Left = Me.tbTables.Left
            Me.tbGraphs.Width = Me.Width - 2 * Me.tbGraphs.Left - 5

        End If

        ' Only the width changes here, because tbTables already sits at the left.
        If Me.GOptionsControls.Count = 0 Then
            Me.tbGraphs.Visible = False
            Me.tbTables.Width = Me.Width - 2 * Me.tbTables.Left - 5
        End If

    End Sub


    Private Sub btnPrintGraphs_Click(sender As Object, e As EventArgs) Handles btnPrintG.Click

        Try
            For Each FO As Control In Me.tabGraphs.Controls
                If TypeOf FO Is CheckBox Then
                    If CType(FO, CheckBox).Checked = True Then
                        If FO.Tag = 1 Then
                            Cursor = Cursors.WaitCursor

                            ' Each checked chart is printed scaled to fit the page, as one print
                            ' job per chart.
                            Me.GOptionsControls.Item(Val(FO.Text.Split("-")(0))).PrintChart(C1.Win.C1Chart.PrintScaleEnum.Fit)

                            Cursor = Cursors.Default
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>False, after telling the user, when the folder is missing and is not the default.</summary>
    Private Function ValidateOutputFolder() As Boolean
        ' Trimming and adding the trailing backslash let callers append "Tables\" or "Charts\"
        ' directly. The cleaned text is also written back into the box.
        Me.txtOutputFolder.Text = Me.txtOutputFolder.Text.Trim
        If Not Me.txtOutputFolder.Text.EndsWith("\") Then Me.txtOutputFolder.Text += "\"

        If Not System.IO.Directory.Exists(Me.txtOutputFolder.Text) Then
            ' A missing folder is created only when it equals the default path. Any other missing
            ' folder is refused, so a mistyped path creates nothing.
            If (My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\_Export\") <> Me.txtOutputFolder.Text Then
                MsgBox("Folder does not exist:" & vbCrLf & Me.txtOutputFolder.Text & vbCrLf & vbCrLf & "Please specify a valid output folder and try again!", MsgBoxStyle.Information)
                Return False
            Else
                System.IO.Directory.CreateDirectory(Me.txtOutputFolder.Text)
            End If
        End If
        ' Both subfolders are created on every validation, whichever kind of export is running.
        If Not System.IO.Directory.Exists(Me.txtOutputFolder.Text & "Charts\") Then System.IO.Directory.CreateDirectory(Me.txtOutputFolder.Text & "Charts\")
        If Not System.IO.Directory.Exists(Me.txtOutputFolder.Text & "Tables\") Then System.IO.Directory.CreateDirectory(Me.txtOutputFolder.Text & "Tables\")
        Return True

    End Function

    Private Sub btnSaveG_Click(sender As Object, e As EventArgs) Handles btnSaveG.Click

        Try
            If Not ValidateOutputFolder() Then Exit Try

            Dim StrFN As String
            Dim I As Short
            For Each FO As Control In Me.tabGraphs.Controls
                If TypeOf FO Is CheckBox Then
                    If CType(FO, CheckBox).Checked = True Then
                        If FO.Tag = 1 Then
                            ' Counts the charts exported so far and feeds the same one-ahead
                            ' Maximum scheme as the table export.
                            I += 1
                            Cursor = Cursors.WaitCursor

                            Me.prgExport1.Visible = True
                            Me.prgExport1.Maximum = I + 1
                            Me.prgExport1.Value = I

                            ' A fresh Project is built for each chart only to call
                            ' GenerateImageFromChart.
                            Dim tmpProject As New Project(False)
                            ' The background is set to white before rendering, and the change
                            ' stays on the chart after the export.
                            CType(Me.GOptionsControls.Item(Val(FO.Text.Split("-")(0))), C1.Win.C1Chart.C1Chart).BackColor = Color.White
                            StrFN = (FO.Text.Split("-")(1).Trim()).Replace(" ", "_").Replace("(", "_").Replace(")", "_")
                            StrFN = StrFN + ".wmf"

                            ' For example, "2 - Flow Graph" becomes "Flow_Graph.wmf", then
                            ' "Flow_.wmf" once "Graph" is removed, and finally "Flow.wmf"; the
                            ' folder is added after, so its name is left as it is.
                            StrFN = Me.txtOutputFolder.Text + "Charts\" + StrFN.Replace("__", "_").Replace("Graph", "").Replace("_.", ".")

                            ' Image.Save passes the name to GDI+ as it is, so the separators must be the system's.
                            tmpProject.GenerateImageFromChart(CType(Me.GOptionsControls.Item(Val(FO.Text.Split("-")(0))), C1.Win.C1Chart.C1Chart), 2, False).Save(StrFN.Replace("\", IO.Path.DirectorySeparatorChar))
                            Cursor = Cursors.Default

                        End If
                    End If
                End If
            Next

            Me.prgExport1.Visible = False
            If MsgBox("All selected charts successfully saved in:" & vbCrLf & vbCrLf & Me.txtOutputFolder.Text & "Charts\" & vbCrLf & vbCrLf & "Would you like to open this folder?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    ' Starting a folder path opens it in the shell's file browser, and any failure
                    ' is ignored.
                    Process.Start(Me.txtOutputFolder.Text & "Charts\")
                Catch
                End Try
            End If

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.prgExport1.Visible = False
        End Try

    End Sub

    Private Sub btnPrintTables_Click(sender As Object, e As EventArgs) Handles btnPrintT.Click

        Try
            For Each FO As Control In Me.tabTables.Controls
                If TypeOf FO Is CheckBox Then
                    If CType(FO, CheckBox).Checked = True Then
                        If FO.Tag = 2 Then
                            Cursor = Cursors.WaitCursor

                            ' The checkbox text becomes the print document name. The preview and
                            ' print dialogs appear once for each checked table.
                            Call Me.TOptionsControls.Item(Val(FO.Text.Split("-")(0))).PrintGrid(FO.Text, PrintGridFlags.FitToPage Or PrintGridFlags.ShowPreviewDialog Or PrintGridFlags.ShowPrintDialog)

                            Cursor = Cursors.Default
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnBrows_Click(sender As Object, e As EventArgs) Handles btnBrows.Click
        Dim objExportFolder As New FolderBrowserDialog
        With objExportFolder
            .Description = "Please locate the output folder where files will be exported to:"
            .ShowNewFolderButton = True
            .SelectedPath = Me.txtOutputFolder.Text

            ' Cancelling leaves the text unchanged. A chosen path lacks the trailing backslash,
            ' which ValidateOutputFolder adds at save time.
            If .ShowDialog() <> DialogResult.Cancel Then
                Me.txtOutputFolder.Text = .SelectedPath
            End If
        End With
        objExportFolder.Dispose()

    End Sub
End Class
