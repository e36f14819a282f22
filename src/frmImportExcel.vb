' This form imports depth and test-value pairs from an Excel sheet. The user picks a workbook and
' sheet, which load into the source grid dgData. The user then chooses one column and one row
' range for depth and another for test values. Any change to those choices copies the ranges into
' the two-column grid dgPreview and plots them on chPreview. Import reads dgPreview, converts
' depth by the chosen unit and by myOutputUnits, converts test values only for Vs, and fills
' TestData1 before closing with blnIsConfirmed set. The other handlers print or save the grids and
' the chart.
Imports BelbeVan.GeneralDefinitions_Jaldetia
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart

Public Class frmImportExcel

    ''' <summary>
    ''' Read only by btnImport_Click: Vs is the only test type whose values get a unit factor.
    ''' </summary>
    Public myTestType As enTestType
    Public myOutputUnits As enUnitsSystem
    ''' <summary>
    ''' Set True only by btnImport_Click just before closing, so closing the form any other way
    ''' leaves it at its prior value.
    ''' </summary>
    Public blnIsConfirmed As Boolean

    ''' <summary>
    ''' Cleared and refilled on each Import, one entry per preview data row, in preview row order.
    ''' </summary>
    Public TestData1 As New List(Of stTestData)

    ''' <summary>
    ''' The Help button is wired here by AddHandler, since btnHelp_Click has no Handles clause.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler btnHelp.Click, AddressOf btnHelp_Click
    End Sub

#Region "Form load / Main tool strip options"
    ''' <summary>
    ''' Returns False only when the dialog is cancelled; on an exception it shows the message and
    ''' still returns True.
    ''' </summary>
    Private Function OpenFile() As Boolean
        Try
            OpenFile = True

            Dim oFD As New OpenFileDialog
            oFD.Title = "Open Excel File"
            oFD.Filter = "All Excel Files|*.xls;*.xlsx|MS Excel 97-2003 files|*.xls|MS Excel 2007 files (*.xlsx)|*.xlsx"

            If oFD.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                OpenFile = False
                Exit Function
            End If

            ' The sheet names become the cmbSheet items, and the file name is kept in dgData.Tag
            ' for cmbSheet_SelectedIndexChanged to load from.
            Dim mySheets() As String = dgData.LoadExcelSheetNames(oFD.FileName)

            cmbSheet.Items.Clear()
            dgData.Tag = oFD.FileName
            lblFilename.Text = oFD.FileName

            For iCount As Int16 = 0 To mySheets.Length - 1
                cmbSheet.Items.Add(mySheets(iCount))
            Next

            ' Setting the index after Clear raises cmbSheet_SelectedIndexChanged, which loads the
            ' first sheet before the lines below run.
            If cmbSheet.Items.Count > 0 Then cmbSheet.SelectedIndex = 0

            dgData.Font = Me.Font
            GetFlexGridCombos()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Function

    Private Sub cmbSheet_SelectedIndexChanged(ByVal sender As Object,
                                              ByVal e As System.EventArgs
                                              ) Handles cmbSheet.SelectedIndexChanged
        Try

            ' Only visible cells are loaded, with their text as displayed in Excel.
            dgData.LoadExcel(dgData.Tag, cmbSheet.Text, FileFlags.VisibleOnly Or FileFlags.AsDisplayed)
            GetFlexGridCombos()

            ' Column 0 is skipped and the form width is shared evenly, e.g. a form width of 1060
            ' with 5 columns gives (1060-60)/5 = 200 per column.
            For iCount As Int32 = 1 To dgData.Cols.Count - 1
                dgData.Cols(iCount).Width = (Me.Width - 60) / dgData.Cols.Count
                dgData.Cols(iCount).TextAlign = TextAlignEnum.CenterCenter
                dgData.Cols(iCount).Format = "N3"
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any error, such as a missing help file, is ignored.
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath & HelpFilePath, HelpNavigator.TopicId, Me.Name)
    End Sub

    ''' <summary>
    ''' Lists the loaded sheet's columns and rows as "#n" in the column and row combos, and picks
    ''' the first two columns and all rows.
    ''' </summary>
    Private Sub GetFlexGridCombos()
        ' Item k in each combo reads "#(k+1)", so its number after "#" is the grid column or row
        ' index itself; index 0 is never offered.
        For Each cmb As ComboBox In New ComboBox() {cmbColDepth, cmbColTestValue}
            cmb.Items.Clear()
            For iCol As Integer = 1 To dgData.Cols.Count - 1
                cmb.Items.Add("#" & iCol)
            Next
        Next
        For Each cmb As ComboBox In New ComboBox() {cmbRowDepthFrom, cmbRowDepthTo, cmbRowTestFrom, cmbRowTestTo}
            cmb.Items.Clear()
            For iRow As Integer = 1 To dgData.Rows.Count - 1
                cmb.Items.Add("#" & iRow)
            Next
        Next
        ' With no data column or no data row there is nothing to select, so the combos stay empty.
        If cmbColDepth.Items.Count = 0 Or cmbRowDepthFrom.Items.Count = 0 Then Exit Sub

        cmbColDepth.SelectedIndex = 0
        ' With one data column this gives index 0, so depth and test value both read column #1.
        cmbColTestValue.SelectedIndex = Math.Min(1, cmbColTestValue.Items.Count - 1)
        cmbRowDepthFrom.SelectedIndex = 0
        cmbRowTestFrom.SelectedIndex = 0
        cmbRowDepthTo.SelectedIndex = cmbRowDepthTo.Items.Count - 1
        cmbRowTestTo.SelectedIndex = cmbRowTestTo.Items.Count - 1
    End Sub

#End Region
#Region "Preview data"

    ''' <summary>
    ''' Every selection change rebuilds the preview, including the ones GetFlexGridCombos makes
    ''' while setting defaults.
    ''' </summary>
    Private Sub combo_SelectedIndexChanged(ByVal sender As Object,
                                           ByVal e As System.EventArgs
                                           ) Handles cmbColTestValue.SelectedIndexChanged,
                                                     cmbColDepth.SelectedIndexChanged,
                                                     cmbRowDepthFrom.SelectedIndexChanged,
                                                     cmbRowTestFrom.SelectedIndexChanged,
                                                     cmbRowDepthTo.SelectedIndexChanged,
                                                     cmbRowDepthTo.SelectedIndexChanged,
                                                     cmbRowTestTo.SelectedIndexChanged
        DisplayPreview()
    End Sub

    ''' <summary>
    ''' Each column's values are copied into dgPreview with their first selected row at preview row
    ''' 1, since row 0 holds the headers.
    ''' </summary>
    Private Sub DisplayPreview()
        Dim iCol As Int16
        Dim iRow_from As Int16
        Dim iRow_to As Int16
        Dim i As Int16

        'STEP 1 : Depth column
        iCol = Val(cmbColDepth.Text.TrimStart("#").Trim)
        iRow_from = Val(cmbRowDepthFrom.Text.TrimStart("#").Trim)
        iRow_to = Val(cmbRowDepthTo.Text.TrimStart("#").Trim)
        ' One header row plus one row per selected source row, e.g. rows #3 to #10 give 2+10-3 = 9
        ' rows; a reversed range leaves only the header.
        dgPreview.Rows.Count = Math.Max(1, 2 + iRow_to - iRow_from)
        If iRow_from <> iRow_to Then
            ' Highlights the chosen range in the source grid.
            dgData.Select(iRow_from, iCol, iRow_to, iCol, True)
        End If
        For i = iRow_from To iRow_to
            If dgData.GetData(i, iCol) IsNot Nothing Then
                ' Source row i lands at preview row i-iRow_from+1, e.g. row #3 of a range starting
                ' at #3 goes to row 1. Text that Val cannot read as a number becomes 0.
                dgPreview.SetData(i - iRow_from + 1,
                                  0,
                                  Math.Round(Val(dgData.GetData(i, iCol).ToString), 3)
                                  )
            End If
        Next

        'STEP 2 : Test Value column
        iCol = Val(cmbColTestValue.Text.TrimStart("#").Trim)
        iRow_from = Val(cmbRowTestFrom.Text.TrimStart("#").Trim)
        iRow_to = Val(cmbRowTestTo.Text.TrimStart("#").Trim)
        ' The row count is set again here, so the test-value range decides the final size. Depth
        ' values beyond it are dropped, and rows past the depth range have no depth.
        dgPreview.Rows.Count = Math.Max(1, 2 + iRow_to - iRow_from)
        If iRow_from <> iRow_to Then
            dgData.Select(iRow_from, iCol, iRow_to, iCol, True)
        End If
        For i = iRow_from To iRow_to
            If dgData.GetData(i, iCol) IsNot Nothing Then
                dgPreview.SetData(i - iRow_from + 1,
                                  1,
                                  Math.Round(Val(dgData.GetData(i, iCol).ToString), 3)
                                  )
            End If
        Next

        'STEP 3 : Plot chart preview
        With chPreview.ChartGroups(0)
            ' Two series are added, but only series 0 is given points below.
            .ChartData.SeriesList.Clear()
            .ChartData.SeriesList.AddNewSeries()
            .ChartData.SeriesList.AddNewSeries()

            ' The X axis title comes from the test-value column header, and the axis always starts
            ' at 0.
            chPreview.ChartArea.AxisX.Text = dgPreview.GetData(0, 1).ToString
            chPreview.ChartArea.AxisX.Min = 0

            With .ChartData.SeriesList(0)
                .Label = chPreview.ChartArea.AxisX.Text
                .LineStyle.Color = Color.Green
                .SymbolStyle.Color = Color.DarkGreen
                .SymbolStyle.Shape = SymbolShapeEnum.Diamond
                .SymbolStyle.Size = 4
            End With

            ' Depth is plotted on Y and the test value on X; rows whose depth cell is empty or
            ' blank get no point.
            For i = 1 To dgPreview.Rows.Count - 1
                If dgPreview.Rows(i).Item(0) IsNot Nothing AndAlso dgPreview.Rows(i).Item(0).ToString.Trim <> "" Then
                    .ChartData(0).Y.Add(Val(dgPreview.Rows(i).Item(0)))
                    .ChartData(0).X.Add(Val(dgPreview.Rows(i).Item(1)))
                End If
            Next
        End With

    End Sub

#End Region

#Region "Printing"

    Private Sub btnPrintSourceT_Click(ByVal sender As System.Object,
                                      ByVal e As System.EventArgs
                                      ) Handles btnPrintSourceT.Click
        Try
            ' The grid is scaled to fit the page, and the preview and printer dialogs are both
            ' shown before printing.
            dgData.PrintGrid("Printing Source Table", PrintGridFlags.FitToPage Or PrintGridFlags.ShowPreviewDialog Or PrintGridFlags.ShowPrintDialog)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnPrintPrevT_Click(ByVal sender As System.Object,
                                    ByVal e As System.EventArgs
                                    ) Handles btnPrintPrevT.Click
        Try
            dgPreview.PrintGrid("Printing Data Preview Table", PrintGridFlags.FitToPage Or PrintGridFlags.ShowPreviewDialog Or PrintGridFlags.ShowPrintDialog)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnPrintPrevCh_Click(ByVal sender As System.Object,
                                     ByVal e As System.EventArgs
                                     ) Handles btnPrintPrevCh.Click
        Try
            chPreview.PrintChart(PrintScaleEnum.ScaleToFit)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "Save"
    Private Sub btnSaveSourceExcel_Click(ByVal sender As System.Object,
                                         ByVal e As System.EventArgs
                                         ) Handles SaveSourceTableToolStripMenuItem.Click
        Try
            Dim sfd As New SaveFileDialog
            sfd.Filter = "MS Excel 97-2003 files (*.xls)|*.xls"
            If sfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            ' Writes the cells as displayed to a sheet named "Source", then opens the file with
            ' the program Windows associates with it.
            dgData.SaveExcel(sfd.FileName, "Source", FileFlags.AsDisplayed)
            MsgBox("Data saved as Excel file :" & vbCrLf & vbCrLf & sfd.FileName, MsgBoxStyle.Information)
            Diagnostics.Process.Start(sfd.FileName)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSavePreview_Click(ByVal sender As System.Object,
                                     ByVal e As System.EventArgs
                                     ) Handles SaveDataPreviewTableToolStripMenuItem.Click
        Try
            Dim sfd As New SaveFileDialog
            sfd.Filter = "MS Excel Files (*.xls)|*.xls"
            If sfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            ' Writes the preview grid, header row included, to a sheet named "Preview".
            dgPreview.SaveExcel(sfd.FileName, "Preview", FileFlags.AsDisplayed)
            MsgBox("Data saved as Excel file :" & vbCrLf & vbCrLf & sfd.FileName, MsgBoxStyle.Information)
            Diagnostics.Process.Start(sfd.FileName)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region


Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        'IMPORTANT notes:
        ' All depth values are in MODEL units "m"
        ' All Vs values are in MODEL units "m/s"
        Dim j As Integer


        ' fill vectors with values
        TestData1.Clear()

        Dim currentDepthUnit As Single

        ' Factor from the selected depth unit to metres, e.g. "ft" gives 0.3048; any other text,
        ' including an empty one, is treated as metres.
        Select Case cmbDepthUnit.Text
            Case "m"
                currentDepthUnit = 1
            Case "cm"
                currentDepthUnit = 0.01
            Case "mm"
                currentDepthUnit = 0.001
            Case "y"
                currentDepthUnit = 0.9144
            Case "ft"
                currentDepthUnit = 0.3048
            Case "in"
                currentDepthUnit = 0.0254
            Case Else
                currentDepthUnit = 1
        End Select

        ' For US customary output the factor is turned into feet per unit, e.g. "in" becomes
        ' 0.0254 × 3.2808 ≈ 0.0833.
        If (myOutputUnits = enUnitsSystem.US_Customary) Then
            currentDepthUnit = currentDepthUnit * 3.280839895013123  'ft/m
        End If

        ' Vs values are taken as m/s, so only US customary output changes them, to ft/s.
        Dim currentVsUnit As Single = 1

        If (myOutputUnits = enUnitsSystem.US_Customary) Then
            currentVsUnit = currentVsUnit * 3.280839895013123  'ft/m
        End If


        Dim stTestData1 As stTestData


        ' Starts at row 1 to skip the header row; the rows come out in preview order.
        For j = 1 To dgPreview.Rows.Count - 1
            stTestData1 = New stTestData
            ' Each depth is multiplied by the factor, e.g. 10 in "cm" with metric output gives 10
            ' × 0.01 = 0.1.
            stTestData1.Depth = dgPreview.GetData(j, 0) * currentDepthUnit  '(m)
            stTestData1.TestValue = CSng(dgPreview.GetData(j, 1))       '(m/s)

            If (myTestType = enTestType.Vs) Then
                stTestData1.TestValue *= currentVsUnit
            End If

            TestData1.Add(stTestData1)
        Next

        ' The flag is set before Close so that, once the form is closed, it shows that TestData1
        ' holds the imported data.
        blnIsConfirmed = True
        Me.Close()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Call OpenFile()
    End Sub

    Private Sub cmbDepthUnit_SelectedIndexChanged(ByVal sender As Object,
                                                  ByVal e As EventArgs
                                                  ) Handles cmbDepthUnit.SelectedIndexChanged

        ' Row 0 of the depth column holds this header, which is saved and printed with the preview
        ' grid.
        dgPreview.SetData(0, 0, "Depth (" & cmbDepthUnit.Text & ")")

    End Sub

    Private Sub SaveDataPreviewPlotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveDataPreviewPlotToolStripMenuItem.Click
        Try
            Dim sfd As New SaveFileDialog
            sfd.Filter = "PNG Files|*.png"
            If sfd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            ' The background is made white for the image and set back to transparent afterwards;
            ' the image is always 400 by 800 pixels.
            chPreview.BackColor = Color.White
            chPreview.SaveImage(sfd.FileName, Drawing.Imaging.ImageFormat.Png, New Size(400, 800))
            chPreview.BackColor = Color.Transparent
            MsgBox("Data saved as Excel file :" & vbCrLf & vbCrLf & sfd.FileName, MsgBoxStyle.Information)
            Process.Start(sfd.FileName)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
