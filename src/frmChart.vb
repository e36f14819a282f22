Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Imaging

Partial Public Class frmChart

#Region "Objects & variables"
    ''' <summary>
    ''' The chart lives in this field rather than in InitializeComponent, so every handler below
    ''' works on this one instance. The caller fills it before showing the form.
    ''' </summary>
    Friend c1Chart As New C1Chart
#End Region

#Region "Constructors"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Load, AddressOf frmChart_Load
        ' These handlers are attached here instead of with Handles; adding a Handles clause as
        ' well would run them twice.
        AddHandler KeyUp, AddressOf frmChart_KeyUp
        KeyPreview = True
        AddHandler HelpButtonClicked, AddressOf frmChart_HelpButtonClicked
        AddHandler btnHelp.Click, AddressOf btnHelp_Click
        AddHandler btnLogScale.Click, AddressOf btnLogScale_Click
    End Sub
#End Region

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' The chart is printed at its own size, scaled to best fit the page.
            c1Chart.PrintChart(PrintScaleEnum.PageBestFit, New Rectangle(0, 0, c1Chart.Width, c1Chart.Height))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            Dim dlg = New SaveFileDialog

            dlg.Title = "Export to Excel file"
            dlg.Filter = "Microsoft Excel files (*.xls)|*.xls|All files (*.*)|*.*"
            ' Cancel leaves the Try block, so nothing is written or opened.
            If dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Try

            ' Fixed cells are included so the header row is exported, and the file is then opened
            ' with its associated program.
            dgData.SaveExcel(dlg.FileName, "Data", FileFlags.IncludeFixedCells Or FileFlags.SaveMergedRanges)
            System.Diagnostics.Process.Start(dlg.FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub SaveAsTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsTextToolStripMenuItem.Click
        Try
            Dim dlg = New SaveFileDialog

            dlg.Title = "Export to text file"
            dlg.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            If dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Try

            ' The grid is written as comma-separated text, headers included.
            dgData.SaveGrid(dlg.FileName, FileFormatEnum.TextComma, FileFlags.IncludeFixedCells Or FileFlags.SaveMergedRanges)
            System.Diagnostics.Process.Start(dlg.FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub SaveAsXMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsXMLToolStripMenuItem.Click
        Try
            Dim dlg = New SaveFileDialog

            dlg.Title = "Export to xml file"
            dlg.Filter = "XML Files (*.xml)|*.xml|All Files|*.*"
            If dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Try

            dgData.WriteXml(dlg.FileName)
            System.Diagnostics.Process.Start(dlg.FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    Private Sub SaveAsJPGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsJPGToolStripMenuItem.Click
        SaveChartImage(1)
    End Sub

    ''' <summary>
    ''' filterIndex is 1-based and follows the order of the Filter string: 1 JPEG, 2 WMF, 3 TIFF, 4
    ''' BMP.
    ''' </summary>
    Private Sub SaveChartImage(ByVal filterIndex As Integer)
        Dim clr As Color = c1Chart.ChartArea.Style.BackColor
        Dim plotClr As Color = c1Chart.ChartArea.PlotArea.BackColor, chartClr As Color = c1Chart.BackColor
        Try
            Dim dlg = New SaveFileDialog
            With dlg
                .Title = "Save as image"
                .FileName = ""
                .Filter = "JEPG Files (*.jpg)|*.jpg|Windows Meta Files (*.wmf)|*.wmf|TIFF Diles (*.tif)|*.tiff|Bitmap Files (*.bmp)|*.bmp"
                .FilterIndex = filterIndex
                .AddExtension = True
            End With

            If dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Try

            Cursor = Cursors.WaitCursor

            ' The format is taken from the dialog's final FilterIndex, because the user can switch
            ' the file type after the dialog opens; any index other than 1 to 3 saves as BMP.
            Dim imgFormat As ImageFormat
            Select Case dlg.FilterIndex
                Case 1
                    imgFormat = Imaging.ImageFormat.Jpeg
                Case 2
                    imgFormat = Imaging.ImageFormat.Wmf
                Case 3
                    imgFormat = Imaging.ImageFormat.Tiff
                Case Else
                    imgFormat = Imaging.ImageFormat.Bmp
            End Select

            ' The colours kept in clr, plotClr and chartClr before the dialog are put back by
            ' Finally whether or not the save succeeds.
            c1Chart.ChartArea.PlotArea.BackColor = Color.White
            c1Chart.ChartArea.Style.BackColor = Color.White

            Dim w As Single = c1Chart.Width
            Dim h As Single = c1Chart.Height
            c1Chart.BackColor = Color.White
            ' The image is drawn at 1.5 times the on-screen size, e.g. a 400 x 300 chart is saved
            ' as 600 x 450.
            c1Chart.SaveImage(dlg.FileName, imgFormat, New Size(CInt(w * 1.5), CInt(h * 1.5)))
            System.Diagnostics.Process.Start(dlg.FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        Finally
            c1Chart.ChartArea.Style.BackColor = clr
            c1Chart.ChartArea.PlotArea.BackColor = plotClr
            c1Chart.BackColor = chartClr
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveAsBMPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsBMPToolStripMenuItem.Click
        SaveChartImage(4)
    End Sub

    Private Sub SaveAsWMFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsWMFToolStripMenuItem.Click
        SaveChartImage(2)
    End Sub

    Private Sub SaveAsTIFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsTIFFToolStripMenuItem.Click
        SaveChartImage(3)
    End Sub


    Private Sub XAxisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XAxisToolStripMenuItem.Click
        Try
            ' Only the X axis page is shown; errors from the property dialog are ignored.
            c1Chart.ShowProperties(PropertyPageFlags.XAxis)
        Catch
        End Try
    End Sub

    Private Sub YAxisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YAxisToolStripMenuItem.Click
        Try
            c1Chart.ShowProperties(PropertyPageFlags.YAxis)
        Catch

        End Try
    End Sub
    Private Sub btnChartType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartType.Click
        Try
            c1Chart.ShowProperties(PropertyPageFlags.Chart)
        Catch
        End Try
    End Sub

    Private Sub btnLineStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineStyle.Click
        Try
            c1Chart.ShowProperties(PropertyPageFlags.Series)
        Catch
        End Try
    End Sub


    Private Sub btnChartSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChartSetting.Click
        Try
            ' This opens all the listed property pages together in one dialog.
            Dim PageFlags As PropertyPageFlags = PropertyPageFlags.Axes _
                Or PropertyPageFlags.Chart _
                Or PropertyPageFlags.General _
                Or PropertyPageFlags.XAxis _
                Or PropertyPageFlags.YAxis _
                Or PropertyPageFlags.ZAxis _
                Or PropertyPageFlags.Title _
                Or PropertyPageFlags.SubTitle _
                Or PropertyPageFlags.Footer _
                Or PropertyPageFlags.Legend _
                Or PropertyPageFlags.DataCursor
            c1Chart.ShowProperties(PageFlags)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#Region "Other methods"
    Private Sub frmChart_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The chart takes the room right of the grid, and its series are listed in order.
        c1Chart.SetBounds(dgData.Right + 6, dgData.Top, ClientSize.Width - dgData.Right - 12, ClientSize.Height - dgData.Top - 6)
        c1Chart.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(c1Chart)

        cmbDataset.Items.Clear()
        For i = 0 To c1Chart.ChartGroups(0).ChartData.SeriesList.Count - 1
            cmbDataset.Items.Add(c1Chart.ChartGroups(0).ChartData.SeriesList(i).Label)
        Next
        If cmbDataset.Items.Count > 0 Then cmbDataset.SelectedIndex = 0
    End Sub

    Private Sub frmChart_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmChart_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath & HelpFilePath, HelpNavigator.TopicId, Me.Name)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath & HelpFilePath, HelpNavigator.TopicId, Me.Name)
    End Sub

    Private Sub btnLogScale_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The values are on X (column "v"), so the log scale applies to the X axis.
        c1Chart.ChartArea.AxisX.IsLogarithmic = btnLogScale.Checked
    End Sub

    Private Sub cmbDataset_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDataset.SelectedIndexChanged
        Try
            ' The index picks a series of chart group 0 by position, so the combo items must
            ' follow the series order; an index of -1 throws and is shown in the message box.
            Dim idx = cmbDataset.SelectedIndex

            With dgData
                .Rows.Count = 1
                ' Row 0 holds the headers, so setting Count to 1 clears the old data, and each
                ' point needs one extra row, e.g. 5 points give 6 rows.
                .Rows.Count = Math.Max(.Rows.Count, c1Chart.ChartGroups(0).ChartData.SeriesList(idx).X.Length + 1)

                For i = 0 To c1Chart.ChartGroups(0).ChartData.SeriesList(idx).X.Length - 1
                    With .Rows(i + 1)
                        ' Y values go to column "z", rounded to 3 decimals.
                        .Item("z") = Math.Round(c1Chart.ChartGroups(0).ChartData(idx).Y(i), 3)
                    End With
                    ' An X of -99999 leaves the "v" cell empty instead of showing that number.
                    If c1Chart.ChartGroups(0).ChartData(idx).X(i) <> -99999 Then
                        .SetData(i + 1, "v", c1Chart.ChartGroups(0).ChartData(idx).X(i))
                    End If
                Next

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "cmbDataset_SelectedIndexChanged")
        End Try
    End Sub
#End Region
End Class
