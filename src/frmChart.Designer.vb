<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmChart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        Me.mnuParams = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuExportExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.VisualEffectsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEffectsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartTypeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMLFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BMPFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TIFFFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JPEGFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WMFFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlbChart = New System.Windows.Forms.ToolStrip()
        Me.btnLineStyle = New System.Windows.Forms.ToolStripButton()
        Me.btnAxisScale = New System.Windows.Forms.ToolStripSplitButton()
        Me.XAxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YAxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLogScale = New System.Windows.Forms.ToolStripButton()
        Me.btnChartType = New System.Windows.Forms.ToolStripButton()
        Me.btnChartSetting = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripSplitButton()
        Me.SaveAsTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsXMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAsJPGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsBMPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsWMFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsTIFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDataset = New System.Windows.Forms.ComboBox()
        Me.dgData = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.mnuParams.SuspendLayout()
        Me.tlbChart.SuspendLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuParams
        '
        Me.mnuParams.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportExcel, Me.ToolStripSeparator1, Me.VisualEffectsToolStripMenuItem1, Me.DEffectsToolStripMenuItem1, Me.DataTableToolStripMenuItem, Me.ChartTypeToolStripMenuItem1, Me.ScalesToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem8, Me.SaveAsToolStripMenuItem1, Me.PrintToolStripMenuItem2})
        Me.mnuParams.Name = "mnuParams"
        resources.ApplyResources(Me.mnuParams, "mnuParams")
        '
        'mnuExportExcel
        '
        Me.mnuExportExcel.Name = "mnuExportExcel"
        resources.ApplyResources(Me.mnuExportExcel, "mnuExportExcel")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'VisualEffectsToolStripMenuItem1
        '
        Me.VisualEffectsToolStripMenuItem1.Name = "VisualEffectsToolStripMenuItem1"
        resources.ApplyResources(Me.VisualEffectsToolStripMenuItem1, "VisualEffectsToolStripMenuItem1")
        '
        'DEffectsToolStripMenuItem1
        '
        Me.DEffectsToolStripMenuItem1.CheckOnClick = True
        Me.DEffectsToolStripMenuItem1.Name = "DEffectsToolStripMenuItem1"
        resources.ApplyResources(Me.DEffectsToolStripMenuItem1, "DEffectsToolStripMenuItem1")
        '
        'DataTableToolStripMenuItem
        '
        Me.DataTableToolStripMenuItem.Name = "DataTableToolStripMenuItem"
        resources.ApplyResources(Me.DataTableToolStripMenuItem, "DataTableToolStripMenuItem")
        '
        'ChartTypeToolStripMenuItem1
        '
        Me.ChartTypeToolStripMenuItem1.Name = "ChartTypeToolStripMenuItem1"
        resources.ApplyResources(Me.ChartTypeToolStripMenuItem1, "ChartTypeToolStripMenuItem1")
        '
        'ScalesToolStripMenuItem
        '
        Me.ScalesToolStripMenuItem.Name = "ScalesToolStripMenuItem"
        resources.ApplyResources(Me.ScalesToolStripMenuItem, "ScalesToolStripMenuItem")
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        resources.ApplyResources(Me.SettingsToolStripMenuItem, "SettingsToolStripMenuItem")
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        resources.ApplyResources(Me.ToolStripMenuItem8, "ToolStripMenuItem8")
        '
        'SaveAsToolStripMenuItem1
        '
        Me.SaveAsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextFileToolStripMenuItem, Me.XMLFileToolStripMenuItem1, Me.ToolStripMenuItem9, Me.BMPFileToolStripMenuItem, Me.TIFFFileToolStripMenuItem, Me.JPEGFormatToolStripMenuItem, Me.WMFFormatToolStripMenuItem})
        Me.SaveAsToolStripMenuItem1.Name = "SaveAsToolStripMenuItem1"
        resources.ApplyResources(Me.SaveAsToolStripMenuItem1, "SaveAsToolStripMenuItem1")
        '
        'TextFileToolStripMenuItem
        '
        Me.TextFileToolStripMenuItem.Name = "TextFileToolStripMenuItem"
        resources.ApplyResources(Me.TextFileToolStripMenuItem, "TextFileToolStripMenuItem")
        '
        'XMLFileToolStripMenuItem1
        '
        Me.XMLFileToolStripMenuItem1.Name = "XMLFileToolStripMenuItem1"
        resources.ApplyResources(Me.XMLFileToolStripMenuItem1, "XMLFileToolStripMenuItem1")
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        resources.ApplyResources(Me.ToolStripMenuItem9, "ToolStripMenuItem9")
        '
        'BMPFileToolStripMenuItem
        '
        Me.BMPFileToolStripMenuItem.Name = "BMPFileToolStripMenuItem"
        resources.ApplyResources(Me.BMPFileToolStripMenuItem, "BMPFileToolStripMenuItem")
        '
        'TIFFFileToolStripMenuItem
        '
        Me.TIFFFileToolStripMenuItem.Name = "TIFFFileToolStripMenuItem"
        resources.ApplyResources(Me.TIFFFileToolStripMenuItem, "TIFFFileToolStripMenuItem")
        '
        'JPEGFormatToolStripMenuItem
        '
        Me.JPEGFormatToolStripMenuItem.Name = "JPEGFormatToolStripMenuItem"
        resources.ApplyResources(Me.JPEGFormatToolStripMenuItem, "JPEGFormatToolStripMenuItem")
        '
        'WMFFormatToolStripMenuItem
        '
        Me.WMFFormatToolStripMenuItem.Name = "WMFFormatToolStripMenuItem"
        resources.ApplyResources(Me.WMFFormatToolStripMenuItem, "WMFFormatToolStripMenuItem")
        '
        'PrintToolStripMenuItem2
        '
        Me.PrintToolStripMenuItem2.Name = "PrintToolStripMenuItem2"
        resources.ApplyResources(Me.PrintToolStripMenuItem2, "PrintToolStripMenuItem2")
        '
        'tlbChart
        '
        Me.tlbChart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlbChart.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tlbChart.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbChart.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tlbChart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnLineStyle, Me.btnAxisScale, Me.btnLogScale, Me.btnChartType, Me.btnChartSetting, Me.ToolStripSeparator2, Me.btnExcel, Me.btnSave, Me.btnPrint, Me.btnHelp})
        Me.tlbChart.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        resources.ApplyResources(Me.tlbChart, "tlbChart")
        Me.tlbChart.Name = "tlbChart"
        Me.tlbChart.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'btnLineStyle
        '
        Me.btnLineStyle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnLineStyle, "btnLineStyle")
        Me.btnLineStyle.Name = "btnLineStyle"
        '
        'btnAxisScale
        '
        Me.btnAxisScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAxisScale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XAxisToolStripMenuItem, Me.YAxisToolStripMenuItem})
        resources.ApplyResources(Me.btnAxisScale, "btnAxisScale")
        Me.btnAxisScale.Name = "btnAxisScale"
        '
        'XAxisToolStripMenuItem
        '
        Me.XAxisToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.bullet_green
        resources.ApplyResources(Me.XAxisToolStripMenuItem, "XAxisToolStripMenuItem")
        Me.XAxisToolStripMenuItem.Name = "XAxisToolStripMenuItem"
        '
        'YAxisToolStripMenuItem
        '
        Me.YAxisToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.bullet_green
        resources.ApplyResources(Me.YAxisToolStripMenuItem, "YAxisToolStripMenuItem")
        Me.YAxisToolStripMenuItem.Name = "YAxisToolStripMenuItem"
        '
        'btnLogScale
        '
        Me.btnLogScale.CheckOnClick = True
        Me.btnLogScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLogScale.Image = Global.BelbeVan.My.Resources.Resources.LogScale
        resources.ApplyResources(Me.btnLogScale, "btnLogScale")
        Me.btnLogScale.Name = "btnLogScale"
        '
        'btnChartType
        '
        Me.btnChartType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnChartType, "btnChartType")
        Me.btnChartType.Name = "btnChartType"
        '
        'btnChartSetting
        '
        Me.btnChartSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnChartSetting, "btnChartSetting")
        Me.btnChartSetting.Name = "btnChartSetting"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnExcel, "btnExcel")
        Me.btnExcel.Name = "btnExcel"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveAsTextToolStripMenuItem, Me.SaveAsXMLToolStripMenuItem, Me.ToolStripMenuItem1, Me.SaveAsJPGToolStripMenuItem, Me.SaveAsBMPToolStripMenuItem, Me.SaveAsWMFToolStripMenuItem, Me.SaveAsTIFFToolStripMenuItem})
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'SaveAsTextToolStripMenuItem
        '
        resources.ApplyResources(Me.SaveAsTextToolStripMenuItem, "SaveAsTextToolStripMenuItem")
        Me.SaveAsTextToolStripMenuItem.Name = "SaveAsTextToolStripMenuItem"
        '
        'SaveAsXMLToolStripMenuItem
        '
        resources.ApplyResources(Me.SaveAsXMLToolStripMenuItem, "SaveAsXMLToolStripMenuItem")
        Me.SaveAsXMLToolStripMenuItem.Name = "SaveAsXMLToolStripMenuItem"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'SaveAsJPGToolStripMenuItem
        '
        Me.SaveAsJPGToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.photo
        resources.ApplyResources(Me.SaveAsJPGToolStripMenuItem, "SaveAsJPGToolStripMenuItem")
        Me.SaveAsJPGToolStripMenuItem.Name = "SaveAsJPGToolStripMenuItem"
        '
        'SaveAsBMPToolStripMenuItem
        '
        Me.SaveAsBMPToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.photo
        resources.ApplyResources(Me.SaveAsBMPToolStripMenuItem, "SaveAsBMPToolStripMenuItem")
        Me.SaveAsBMPToolStripMenuItem.Name = "SaveAsBMPToolStripMenuItem"
        '
        'SaveAsWMFToolStripMenuItem
        '
        Me.SaveAsWMFToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.photo
        resources.ApplyResources(Me.SaveAsWMFToolStripMenuItem, "SaveAsWMFToolStripMenuItem")
        Me.SaveAsWMFToolStripMenuItem.Name = "SaveAsWMFToolStripMenuItem"
        '
        'SaveAsTIFFToolStripMenuItem
        '
        Me.SaveAsTIFFToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.photo
        resources.ApplyResources(Me.SaveAsTIFFToolStripMenuItem, "SaveAsTIFFToolStripMenuItem")
        Me.SaveAsTIFFToolStripMenuItem.Name = "SaveAsTIFFToolStripMenuItem"
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.Name = "btnPrint"
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'cmbDataset
        '
        resources.ApplyResources(Me.cmbDataset, "cmbDataset")
        Me.cmbDataset.FormattingEnabled = True
        Me.cmbDataset.Name = "cmbDataset"
        '
        'dgData
        '
        Me.dgData.AllowEditing = False
        Me.dgData.AutoClipboard = True
        Me.dgData.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.dgData.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgData.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.dgData.CausesValidation = False
        resources.ApplyResources(Me.dgData, "dgData")
        Me.dgData.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.dgData.ExtendLastCol = True
        Me.dgData.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.dgData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgData.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.dgData.Name = "dgData"
        Me.dgData.Rows.Count = 3
        Me.dgData.Rows.DefaultSize = 20
        Me.dgData.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.dgData.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.dgData.StyleInfo = resources.GetString("dgData.StyleInfo")
        Me.dgData.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'frmChart
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.dgData)
        Me.Controls.Add(Me.cmbDataset)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tlbChart)
        Me.Name = "frmChart"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.mnuParams.ResumeLayout(False)
        Me.tlbChart.ResumeLayout(False)
        Me.tlbChart.PerformLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuParams As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VisualEffectsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DEffectsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartTypeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BMPFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TIFFFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JPEGFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WMFFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbChart As System.Windows.Forms.ToolStrip
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SaveAsTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsXMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsJPGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsBMPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsWMFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveAsTIFFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAxisScale As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents XAxisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YAxisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnChartType As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLineStyle As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnChartSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLogScale As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDataset As System.Windows.Forms.ComboBox
    Friend WithEvents dgData As C1.Win.C1FlexGrid.C1FlexGrid
End Class
