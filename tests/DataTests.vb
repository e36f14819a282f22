Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart

''' <summary>Export, import from Excel and the chart viewer, through the forms' own handlers.</summary>
Public Class DataTests

    ''' <summary>
    ''' Builds a two-column grid whose row 0 stays empty as a header and whose column 1 holds
    ''' values(r - 1) in row r, so three values fill rows 1 to 3; the title goes in Text, which the
    ''' export form turns into checkbox labels and file names.
    ''' </summary>
    Private Shared Function Grid(ByVal title As String, ParamArray values As Double()) As C1FlexGrid
        Dim g As New C1FlexGrid With {.Text = title}
        g.Rows.Count = values.Length + 1
        g.Cols.Count = 2
        For r = 1 To values.Length
            g.SetData(r, 1, values(r - 1))
        Next
        Return g
    End Function

    ''' <summary>
    ''' Each series is a flat list of x, y pairs, so {10, 1, 20, 2} adds the points (10, 1) and (20,
    ''' 2); every array must have an even length, and series are labelled "Series 1", "Series 2" and
    ''' so on, the names the chart form later lists.
    ''' </summary>
    Private Shared Function Chart(ByVal title As String, ParamArray series As Double()()) As C1Chart
        Dim c As New C1Chart With {.Text = title, .Size = New Size(300, 200)}
        For s = 0 To series.Length - 1
            Dim ds = c.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            ds.Label = "Series " & (s + 1)
            For i = 0 To series(s).Length - 1 Step 2
                ds.X.Add(series(s)(i))
                ds.Y.Add(series(s)(i + 1))
            Next
        Next
        Return c
    End Function

    <Fact>
    Public Sub ExportSavesCheckedTablesAndChartsUnderTheDefaultFolder()
        Using f As New frmExport
            ' The infinite value is the one the reloaded sheet shows as an empty cell.
            f.TOptionsControls.Add(Grid("Results Table", 1.5, Double.PositiveInfinity, 3))
            f.TOptionsControls.Add(Grid("SPT (corrected) Table", 7))
            f.GOptionsControls.Add(Chart("Profile Graph", {10, 1, 20, 2}))
            f.Show()
            ' Tables and graphs are numbered separately, each list starting at 1 in the order the
            ' controls were added.
            Dim boxes = f.tabTables.Controls.OfType(Of CheckBox).Concat(f.tabGraphs.Controls.OfType(Of CheckBox)).ToList()
            Assert.Equal({"1 - Results Table", "2 - SPT (corrected) Table", "1 - Profile Graph"}, boxes.Select(Function(b) b.Text))

            ' The later paths are built by plain concatenation, so this relies on the default
            ' folder text ending in a separator.
            Dim folder As String = f.txtOutputFolder.Text.Replace("\", "/")
            ' Deleting first makes the file checks below prove that this run wrote the files.
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
            Answering(Sub() f.btnSaveT.PerformClick(), "No")
            Answering(Sub() f.btnSaveG.PerformClick(), "No")

            ' Names come from the titles: "SPT (corrected) Table" becomes "SPT_corrected.xls" and
            ' "Results Table" becomes "Results.xls", with tables under Tables/ and charts under
            ' Charts/.
            Assert.True(File.Exists(folder & "Tables/SPT_corrected.xls"))
            Dim back As New C1FlexGrid
            ' The grid's cell (1, 1) reloads as (2, 2), so rows 2 to 4 of column 2 hold the three
            ' exported values, and the infinite one comes back as Nothing.
            back.LoadExcel(folder & "Tables/Results.xls", "Sheet_1", FileFlags.None)
            Assert.Equal({"1.5", Nothing, "3"}, Enumerable.Range(2, 3).Select(Function(r) CStr(back.GetData(r, 2))))
            Using img = Image.FromFile(folder & "Charts/Profile.wmf")
                ' The 300 by 200 chart is written at twice its size, 600 by 400.
                Assert.Equal(New Size(600, 400), img.Size)
            End Using

            ' A folder whose name holds "Graph", "__" and "_Table." keeps it: only file names change.
            Dim other As String = Path.Combine(TempFolder(), "Graph__Table.1") & "/"
            ' The folder must exist already, because the save does not create a missing one, as
            ' the next test shows.
            Directory.CreateDirectory(other)
            f.txtOutputFolder.Text = other
            Answering(Sub() f.btnSaveT.PerformClick(), "No")
            Answering(Sub() f.btnSaveG.PerformClick(), "No")
            Assert.True(File.Exists(other & "Tables/Results.xls"))
            Assert.True(File.Exists(other & "Charts/Profile.wmf"))
        End Using
    End Sub

    <Fact>
    Public Sub ExportRefusesAMissingOtherFolder()
        Using f As New frmExport
            f.TOptionsControls.Add(Grid("Results Table", 1))
            f.Show()
            ' Nothing creates this folder, so the save must refuse with a single message and leave
            ' the folder absent.
            Dim folder As String = Path.Combine(TempFolder(), "missing") & "/"
            f.txtOutputFolder.Text = folder
            Dim said = Answering(Sub() f.btnSaveT.PerformClick(), "No")
            Assert.StartsWith("Folder does not exist:", said.Single())
            Assert.False(Directory.Exists(folder))
        End Using
    End Sub

    ''' <summary>Opens a sheet whose column A holds depths and B values, with a text header row.</summary>
    Private Shared Function OpenSheet(ByVal f As frmImportExcel) As String
        ' Row 1 holds the headers "Depth" and "N"; rows 2 to 4 hold depths r - 1 = 1, 2, 3 and
        ' values r * 10 = 20, 30, 40. Row 0 and column 0 stay empty, so the form lists two data
        ' columns.
        Dim g As New C1FlexGrid
        g.Rows.Count = 5 : g.Cols.Count = 3
        g.SetData(1, 1, "Depth") : g.SetData(1, 2, "N")
        For r = 2 To 4
            g.SetData(r, 1, r - 1.0) : g.SetData(r, 2, r * 10.0)
        Next
        Dim xls As String = Path.Combine(TempFolder(), "borehole.xls")
        g.SaveExcel(xls, "Borehole 1", FileFlags.None)
        f.Show()
        ' The import form's Excel handler is raised directly, with this path supplied as the
        ' chosen file.
        Answering(Sub() UiHelper.Raise(f, "btnExcel_Click"), fileName:=xls)
        Return xls
    End Function

    <Fact>
    Public Sub ImportPreviewsTheChosenRowsAndFillsTestData()
        Using f As New frmImportExcel With {.myTestType = enTestType.SPT, .myOutputUnits = enUnitsSystem.Metric}
            OpenSheet(f)
            Assert.Equal({"Borehole 1"}, f.cmbSheet.Items.Cast(Of String))
            Assert.Equal({"#1", "#2"}, f.cmbColDepth.Items.Cast(Of String))
            Assert.Equal("Depth", f.dgData.GetData(1, 1))
            ' Starting both depth and test data at sheet row #2 skips the text header row.
            f.cmbRowDepthFrom.Text = "#2" : f.cmbRowTestFrom.Text = "#2"

            ' One header row plus the three data rows.
            Assert.Equal(4, f.dgPreview.Rows.Count)
            With f.chPreview.ChartGroups(0).ChartData(0)
                ' The preview chart plots depth on Y and the test value on X.
                Assert.Equal({1.0, 2.0, 3.0}, Enumerable.Range(0, .Y.Length).Select(Function(i) .Y(i)))
                Assert.Equal({20.0, 30.0, 40.0}, Enumerable.Range(0, .X.Length).Select(Function(i) .X(i)))
            End With
            ' Choosing cm relabels the preview header, and on import the depths 1, 2 and 3 cm
            ' become 0.01, 0.02 and 0.03 in metres.
            f.cmbDepthUnit.Text = "cm"
            Assert.Equal("Depth (cm)", f.dgPreview.GetData(0, 0))
            f.btnImport.PerformClick()
            Assert.True(f.blnIsConfirmed)
            Assert.Equal({0.01, 0.02, 0.03}, f.TestData1.Select(Function(d) Math.Round(d.Depth, 4)))
            Assert.Equal({20.0, 30.0, 40.0}, f.TestData1.Select(Function(d) CDbl(d.TestValue)))
        End Using
    End Sub

    <Fact>
    Public Sub ImportConvertsDepthUnitsAndScalesOnlyVs()
        ' Each case is (sheet depth unit, output units, test type, expected depth factor, expected
        ' value factor), applied to the last row's depth 3 and value 40. Feet into US units keep
        ' the depth at 3 but turn the Vs value into 40 * 3.2808 ≈ 131.23; feet into metric give 3
        ' * 0.3048 = 0.9144; inches into US units give 3 / 12 = 0.25; an empty unit leaves both
        ' unchanged.
        Dim cases = {("ft", enUnitsSystem.US_Customary, enTestType.Vs, 1.0F, 3.2808F),
                     ("ft", enUnitsSystem.Metric, enTestType.Vs, 0.3048F, 1.0F),
                     ("in", enUnitsSystem.US_Customary, enTestType.SPT, 1 / 12.0F, 1.0F),
                     ("", enUnitsSystem.Metric, enTestType.CPT, 1.0F, 1.0F)}
        For Each c In cases
            Using f As New frmImportExcel With {.myOutputUnits = c.Item2, .myTestType = c.Item3}
                OpenSheet(f)
                f.cmbRowDepthFrom.Text = "#2" : f.cmbRowTestFrom.Text = "#2"
                f.cmbDepthUnit.Text = c.Item1
                f.btnImport.PerformClick()
                ' Depth is compared to 3 decimal places and the value to 2.
                Assert.Equal(3 * c.Item4, f.TestData1.Last().Depth, 3)
                Assert.Equal(40 * c.Item5, f.TestData1.Last().TestValue, 2)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ChartListsSeriesFillsTheGridAndSavesFiles()
        Using f As New frmChart
            ' Series 1 has the points (12.34567, 1) and (-99999, 2), and series 2 has the single
            ' point (5, 3).
            f.c1Chart = Chart("Profile", {12.34567, 1, -99999, 2}, {5, 3})
            f.Show()
            Assert.Equal({"Series 1", "Series 2"}, f.cmbDataset.Items.Cast(Of String))
            ' Grid row 1 is the first point, with its X under "v" and its Y under "z"; row 2 shows
            ' the X of -99999 as null.
            Assert.Equal(12.34567, f.dgData.Rows(1)("v"))
            Assert.Equal(1.0, f.dgData.Rows(1)("z"))
            Assert.Null(f.dgData.Rows(2)("v"))
            Assert.Equal(2.0, f.dgData.Rows(2)("z"))

            Dim folder As String = TempFolder()
            Answering(Sub() UiHelper.Raise(f, "SaveAsTextToolStripMenuItem_Click"), fileName:=folder & "/data.txt")
            Dim lines = File.ReadAllLines(folder & "/data.txt")
            ' The text file starts with an unnamed first column, and the null value is written as
            ' an empty field, giving ",,2".
            Assert.Equal(",Value,Depth", lines(0))
            Assert.EndsWith(",12.34567,1", lines(1))
            Assert.EndsWith(",,2", lines(2))
            Answering(Sub() UiHelper.Raise(f, "btnExcel_Click"), fileName:=folder & "/data.xls")
            Dim back As New C1FlexGrid
            back.LoadExcel(folder & "/data.xls", "Data", FileFlags.None)
            ' In the saved sheet the "Depth" header sits in row 1, column 3.
            Assert.Equal("Depth", back.GetData(1, 3))

            ' Cancelling the dialog leaves the chart's colours as they were; so does a save.
            f.c1Chart.ChartArea.Style.BackColor = Color.LightYellow
            ' No file name is supplied, so the dialog is cancelled and the colour must survive.
            Answering(Sub() UiHelper.Raise(f, "SaveAsBMPToolStripMenuItem_Click"))
            Assert.Equal(Color.LightYellow, f.c1Chart.ChartArea.Style.BackColor)
            Answering(Sub() UiHelper.Raise(f, "SaveAsJPGToolStripMenuItem_Click"), fileName:=folder & "/chart.jpg")
            Using img = Image.FromFile(folder & "/chart.jpg")
                Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
                ' The JPEG is written at 1.5 times the chart's current size.
                Assert.Equal(New Size(CInt(f.c1Chart.Width * 1.5), CInt(f.c1Chart.Height * 1.5)), img.Size)
            End Using
            Assert.Equal(Color.LightYellow, f.c1Chart.ChartArea.Style.BackColor)

            f.cmbDataset.SelectedIndex = 1
            Assert.Equal(5.0, f.dgData.Rows(1)("v"))
            ' Switching to series 2 reloads the grid with a header row plus its one point.
            Assert.Equal(2, f.dgData.Rows.Count)

            f.btnLogScale.PerformClick()
            ' Each click flips the X axis between logarithmic and linear.
            Assert.True(f.c1Chart.ChartArea.AxisX.IsLogarithmic)
            f.btnLogScale.PerformClick()
            Assert.False(f.c1Chart.ChartArea.AxisX.IsLogarithmic)

            ' Escape pressed on the focused grid reaches the form's KeyUp handler and closes it.
            Dim keyUp As Object() = {Message.Create(f.dgData.Handle, &H101, New IntPtr(Keys.Escape), IntPtr.Zero)}
            ' ProcessKeyMessage is protected on Control, hence the reflection call; it offers the
            ' message to the parent chain's key preview before the grid's own handling, so the
            ' form sees it only when its KeyPreview is on.
            GetType(Control).GetMethod("ProcessKeyMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dgData, keyUp)
            Assert.False(f.Visible)
        End Using
    End Sub
End Class
