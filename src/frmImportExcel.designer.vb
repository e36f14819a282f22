<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportExcel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportExcel))
        Me.dgData = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.tlbChart = New System.Windows.Forms.ToolStrip()
        Me.btnExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmbSheet = New System.Windows.Forms.ToolStripComboBox()
        Me.lblWorksheet = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnPrintSourceT = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrintPrevT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPrintPrevCh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.SaveSourceTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDataPreviewTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveDataPreviewPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblFilename = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lnkHelp2 = New System.Windows.Forms.LinkLabel()
        Me.cmbDepthUnit = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbRowDepthTo = New System.Windows.Forms.ComboBox()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.cmbRowDepthFrom = New System.Windows.Forms.ComboBox()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.cmbColDepth = New System.Windows.Forms.ComboBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.grpTestValue = New System.Windows.Forms.GroupBox()
        Me.cmbRowTestTo = New System.Windows.Forms.ComboBox()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.cmbRowTestFrom = New System.Windows.Forms.ComboBox()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.cmbColTestValue = New System.Windows.Forms.ComboBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.dgPreview = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chPreview = New C1.Win.C1Chart.C1Chart()
        Me.lblOutputUnits = New System.Windows.Forms.LinkLabel()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlbChart.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpTestValue.SuspendLayout()
        CType(Me.dgPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.chPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgData
        '
        Me.dgData.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.dgData.AllowEditing = False
        Me.dgData.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        resources.ApplyResources(Me.dgData, "dgData")
        Me.dgData.AutoClipboard = True
        Me.dgData.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.dgData.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgData.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.dgData.CausesValidation = False
        Me.dgData.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.dgData.ExtendLastCol = True
        Me.dgData.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.dgData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgData.Name = "dgData"
        Me.dgData.Rows.Count = 3
        Me.dgData.Rows.DefaultSize = 18
        Me.dgData.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.CellRange
        Me.dgData.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.dgData.StyleInfo = resources.GetString("dgData.StyleInfo")
        '
        'tlbChart
        '
        Me.tlbChart.BackColor = System.Drawing.Color.Transparent
        Me.tlbChart.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlbChart.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tlbChart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExcel, Me.ToolStripSeparator2, Me.cmbSheet, Me.lblWorksheet, Me.ToolStripSplitButton1, Me.ToolStripSplitButton2, Me.btnHelp})
        resources.ApplyResources(Me.tlbChart, "tlbChart")
        Me.tlbChart.Name = "tlbChart"
        Me.tlbChart.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnExcel, "btnExcel")
        Me.btnExcel.Name = "btnExcel"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'cmbSheet
        '
        Me.cmbSheet.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmbSheet.BackColor = System.Drawing.Color.White
        Me.cmbSheet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSheet, "cmbSheet")
        Me.cmbSheet.Name = "cmbSheet"
        '
        'lblWorksheet
        '
        Me.lblWorksheet.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblWorksheet.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblWorksheet.Name = "lblWorksheet"
        resources.ApplyResources(Me.lblWorksheet, "lblWorksheet")
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnPrintSourceT, Me.btnPrintPrevT, Me.ToolStripMenuItem1, Me.btnPrintPrevCh})
        resources.ApplyResources(Me.ToolStripSplitButton1, "ToolStripSplitButton1")
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        '
        'btnPrintSourceT
        '
        Me.btnPrintSourceT.Image = Global.BelbeVan.My.Resources.Resources.bullet_green
        resources.ApplyResources(Me.btnPrintSourceT, "btnPrintSourceT")
        Me.btnPrintSourceT.Name = "btnPrintSourceT"
        '
        'btnPrintPrevT
        '
        Me.btnPrintPrevT.Image = Global.BelbeVan.My.Resources.Resources.bullet_green
        resources.ApplyResources(Me.btnPrintPrevT, "btnPrintPrevT")
        Me.btnPrintPrevT.Name = "btnPrintPrevT"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'btnPrintPrevCh
        '
        Me.btnPrintPrevCh.Image = Global.BelbeVan.My.Resources.Resources.bullet_green
        resources.ApplyResources(Me.btnPrintPrevCh, "btnPrintPrevCh")
        Me.btnPrintPrevCh.Name = "btnPrintPrevCh"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveSourceTableToolStripMenuItem, Me.SaveDataPreviewTableToolStripMenuItem, Me.ToolStripMenuItem2, Me.SaveDataPreviewPlotToolStripMenuItem})
        resources.ApplyResources(Me.ToolStripSplitButton2, "ToolStripSplitButton2")
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        '
        'SaveSourceTableToolStripMenuItem
        '
        Me.SaveSourceTableToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.table
        resources.ApplyResources(Me.SaveSourceTableToolStripMenuItem, "SaveSourceTableToolStripMenuItem")
        Me.SaveSourceTableToolStripMenuItem.Name = "SaveSourceTableToolStripMenuItem"
        '
        'SaveDataPreviewTableToolStripMenuItem
        '
        Me.SaveDataPreviewTableToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.table
        resources.ApplyResources(Me.SaveDataPreviewTableToolStripMenuItem, "SaveDataPreviewTableToolStripMenuItem")
        Me.SaveDataPreviewTableToolStripMenuItem.Name = "SaveDataPreviewTableToolStripMenuItem"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'SaveDataPreviewPlotToolStripMenuItem
        '
        Me.SaveDataPreviewPlotToolStripMenuItem.Image = Global.BelbeVan.My.Resources.Resources.PlotLine
        resources.ApplyResources(Me.SaveDataPreviewPlotToolStripMenuItem, "SaveDataPreviewPlotToolStripMenuItem")
        Me.SaveDataPreviewPlotToolStripMenuItem.Name = "SaveDataPreviewPlotToolStripMenuItem"
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFilename})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'lblFilename
        '
        Me.lblFilename.ForeColor = System.Drawing.Color.Gray
        Me.lblFilename.Name = "lblFilename"
        resources.ApplyResources(Me.lblFilename, "lblFilename")
        '
        'lnkHelp2
        '
        resources.ApplyResources(Me.lnkHelp2, "lnkHelp2")
        Me.lnkHelp2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lnkHelp2.Name = "lnkHelp2"
        Me.lnkHelp2.UseCompatibleTextRendering = True
        '
        'cmbDepthUnit
        '
        resources.ApplyResources(Me.cmbDepthUnit, "cmbDepthUnit")
        Me.cmbDepthUnit.BackColor = System.Drawing.Color.White
        Me.cmbDepthUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDepthUnit.DropDownWidth = 200
        Me.cmbDepthUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbDepthUnit.FormattingEnabled = True
        Me.cmbDepthUnit.Items.AddRange(New Object() {resources.GetString("cmbDepthUnit.Items"), resources.GetString("cmbDepthUnit.Items1"), resources.GetString("cmbDepthUnit.Items2"), resources.GetString("cmbDepthUnit.Items3"), resources.GetString("cmbDepthUnit.Items4"), resources.GetString("cmbDepthUnit.Items5")})
        Me.cmbDepthUnit.Name = "cmbDepthUnit"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.cmbRowDepthTo)
        Me.GroupBox1.Controls.Add(Me.LinkLabel6)
        Me.GroupBox1.Controls.Add(Me.LinkLabel5)
        Me.GroupBox1.Controls.Add(Me.cmbRowDepthFrom)
        Me.GroupBox1.Controls.Add(Me.LinkLabel4)
        Me.GroupBox1.Controls.Add(Me.cmbColDepth)
        Me.GroupBox1.Controls.Add(Me.LinkLabel3)
        Me.GroupBox1.Controls.Add(Me.cmbDepthUnit)
        Me.GroupBox1.Controls.Add(Me.lnkHelp2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmbRowDepthTo
        '
        resources.ApplyResources(Me.cmbRowDepthTo, "cmbRowDepthTo")
        Me.cmbRowDepthTo.BackColor = System.Drawing.Color.White
        Me.cmbRowDepthTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRowDepthTo.DropDownWidth = 200
        Me.cmbRowDepthTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbRowDepthTo.FormattingEnabled = True
        Me.cmbRowDepthTo.Items.AddRange(New Object() {resources.GetString("cmbRowDepthTo.Items"), resources.GetString("cmbRowDepthTo.Items1"), resources.GetString("cmbRowDepthTo.Items2"), resources.GetString("cmbRowDepthTo.Items3"), resources.GetString("cmbRowDepthTo.Items4"), resources.GetString("cmbRowDepthTo.Items5"), resources.GetString("cmbRowDepthTo.Items6")})
        Me.cmbRowDepthTo.Name = "cmbRowDepthTo"
        '
        'LinkLabel6
        '
        resources.ApplyResources(Me.LinkLabel6, "LinkLabel6")
        Me.LinkLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.UseCompatibleTextRendering = True
        '
        'LinkLabel5
        '
        resources.ApplyResources(Me.LinkLabel5, "LinkLabel5")
        Me.LinkLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.UseCompatibleTextRendering = True
        '
        'cmbRowDepthFrom
        '
        resources.ApplyResources(Me.cmbRowDepthFrom, "cmbRowDepthFrom")
        Me.cmbRowDepthFrom.BackColor = System.Drawing.Color.White
        Me.cmbRowDepthFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRowDepthFrom.DropDownWidth = 200
        Me.cmbRowDepthFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbRowDepthFrom.FormattingEnabled = True
        Me.cmbRowDepthFrom.Items.AddRange(New Object() {resources.GetString("cmbRowDepthFrom.Items"), resources.GetString("cmbRowDepthFrom.Items1"), resources.GetString("cmbRowDepthFrom.Items2"), resources.GetString("cmbRowDepthFrom.Items3"), resources.GetString("cmbRowDepthFrom.Items4"), resources.GetString("cmbRowDepthFrom.Items5"), resources.GetString("cmbRowDepthFrom.Items6")})
        Me.cmbRowDepthFrom.Name = "cmbRowDepthFrom"
        '
        'LinkLabel4
        '
        resources.ApplyResources(Me.LinkLabel4, "LinkLabel4")
        Me.LinkLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.UseCompatibleTextRendering = True
        '
        'cmbColDepth
        '
        resources.ApplyResources(Me.cmbColDepth, "cmbColDepth")
        Me.cmbColDepth.BackColor = System.Drawing.Color.White
        Me.cmbColDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColDepth.DropDownWidth = 200
        Me.cmbColDepth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbColDepth.FormattingEnabled = True
        Me.cmbColDepth.Items.AddRange(New Object() {resources.GetString("cmbColDepth.Items"), resources.GetString("cmbColDepth.Items1"), resources.GetString("cmbColDepth.Items2"), resources.GetString("cmbColDepth.Items3"), resources.GetString("cmbColDepth.Items4"), resources.GetString("cmbColDepth.Items5"), resources.GetString("cmbColDepth.Items6")})
        Me.cmbColDepth.Name = "cmbColDepth"
        '
        'LinkLabel3
        '
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.UseCompatibleTextRendering = True
        '
        'grpTestValue
        '
        resources.ApplyResources(Me.grpTestValue, "grpTestValue")
        Me.grpTestValue.Controls.Add(Me.cmbRowTestTo)
        Me.grpTestValue.Controls.Add(Me.LinkLabel7)
        Me.grpTestValue.Controls.Add(Me.LinkLabel8)
        Me.grpTestValue.Controls.Add(Me.cmbRowTestFrom)
        Me.grpTestValue.Controls.Add(Me.LinkLabel9)
        Me.grpTestValue.Controls.Add(Me.cmbColTestValue)
        Me.grpTestValue.Controls.Add(Me.LinkLabel2)
        Me.grpTestValue.Name = "grpTestValue"
        Me.grpTestValue.TabStop = False
        '
        'cmbRowTestTo
        '
        resources.ApplyResources(Me.cmbRowTestTo, "cmbRowTestTo")
        Me.cmbRowTestTo.BackColor = System.Drawing.Color.White
        Me.cmbRowTestTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRowTestTo.DropDownWidth = 200
        Me.cmbRowTestTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbRowTestTo.FormattingEnabled = True
        Me.cmbRowTestTo.Items.AddRange(New Object() {resources.GetString("cmbRowTestTo.Items"), resources.GetString("cmbRowTestTo.Items1"), resources.GetString("cmbRowTestTo.Items2"), resources.GetString("cmbRowTestTo.Items3"), resources.GetString("cmbRowTestTo.Items4"), resources.GetString("cmbRowTestTo.Items5"), resources.GetString("cmbRowTestTo.Items6")})
        Me.cmbRowTestTo.Name = "cmbRowTestTo"
        '
        'LinkLabel7
        '
        resources.ApplyResources(Me.LinkLabel7, "LinkLabel7")
        Me.LinkLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.UseCompatibleTextRendering = True
        '
        'LinkLabel8
        '
        resources.ApplyResources(Me.LinkLabel8, "LinkLabel8")
        Me.LinkLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.UseCompatibleTextRendering = True
        '
        'cmbRowTestFrom
        '
        resources.ApplyResources(Me.cmbRowTestFrom, "cmbRowTestFrom")
        Me.cmbRowTestFrom.BackColor = System.Drawing.Color.White
        Me.cmbRowTestFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRowTestFrom.DropDownWidth = 200
        Me.cmbRowTestFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbRowTestFrom.FormattingEnabled = True
        Me.cmbRowTestFrom.Items.AddRange(New Object() {resources.GetString("cmbRowTestFrom.Items"), resources.GetString("cmbRowTestFrom.Items1"), resources.GetString("cmbRowTestFrom.Items2"), resources.GetString("cmbRowTestFrom.Items3"), resources.GetString("cmbRowTestFrom.Items4"), resources.GetString("cmbRowTestFrom.Items5"), resources.GetString("cmbRowTestFrom.Items6")})
        Me.cmbRowTestFrom.Name = "cmbRowTestFrom"
        '
        'LinkLabel9
        '
        resources.ApplyResources(Me.LinkLabel9, "LinkLabel9")
        Me.LinkLabel9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.UseCompatibleTextRendering = True
        '
        'cmbColTestValue
        '
        resources.ApplyResources(Me.cmbColTestValue, "cmbColTestValue")
        Me.cmbColTestValue.BackColor = System.Drawing.Color.White
        Me.cmbColTestValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColTestValue.DropDownWidth = 200
        Me.cmbColTestValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbColTestValue.FormattingEnabled = True
        Me.cmbColTestValue.Items.AddRange(New Object() {resources.GetString("cmbColTestValue.Items"), resources.GetString("cmbColTestValue.Items1"), resources.GetString("cmbColTestValue.Items2"), resources.GetString("cmbColTestValue.Items3"), resources.GetString("cmbColTestValue.Items4"), resources.GetString("cmbColTestValue.Items5"), resources.GetString("cmbColTestValue.Items6")})
        Me.cmbColTestValue.Name = "cmbColTestValue"
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'dgPreview
        '
        Me.dgPreview.AllowDelete = True
        Me.dgPreview.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        resources.ApplyResources(Me.dgPreview, "dgPreview")
        Me.dgPreview.AutoClipboard = True
        Me.dgPreview.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.dgPreview.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgPreview.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.dgPreview.CausesValidation = False
        Me.dgPreview.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.dgPreview.ExtendLastCol = True
        Me.dgPreview.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.dgPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgPreview.Name = "dgPreview"
        Me.dgPreview.Rows.Count = 3
        Me.dgPreview.Rows.DefaultSize = 20
        Me.dgPreview.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.RowRange
        Me.dgPreview.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.dgPreview.StyleInfo = resources.GetString("dgPreview.StyleInfo")
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.dgPreview)
        Me.GroupBox3.Controls.Add(Me.chPreview)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'chPreview
        '
        resources.ApplyResources(Me.chPreview, "chPreview")
        Me.chPreview.BackColor = System.Drawing.Color.Transparent
        Me.chPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chPreview.Interaction.Enabled = True
        Me.chPreview.Interaction.RotateData = "AxesXY;Alt;Right"
        Me.chPreview.Interaction.ScaleData = "AxesXY;Control;Right"
        Me.chPreview.Interaction.TranslationData = "AxesXY;Shift;Left"
        Me.chPreview.Interaction.ZoomData = "AxesXY;Shift;Right"
        Me.chPreview.Name = "chPreview"
        Me.chPreview.PropBag = resources.GetString("chPreview.PropBag")
        Me.chPreview.Tag = ""
        '
        'lblOutputUnits
        '
        resources.ApplyResources(Me.lblOutputUnits, "lblOutputUnits")
        Me.lblOutputUnits.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOutputUnits.Name = "lblOutputUnits"
        Me.lblOutputUnits.UseCompatibleTextRendering = True
        '
        'btnImport
        '
        resources.ApplyResources(Me.btnImport, "btnImport")
        Me.btnImport.ForeColor = System.Drawing.Color.Black
        Me.btnImport.Image = Global.BelbeVan.My.Resources.Resources.Import16
        Me.btnImport.Name = "btnImport"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = Global.BelbeVan.My.Resources.Resources.return16
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmImportExcel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.lblOutputUnits)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpTestValue)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tlbChart)
        Me.Controls.Add(Me.dgData)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmImportExcel"
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlbChart.ResumeLayout(False)
        Me.tlbChart.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpTestValue.ResumeLayout(False)
        Me.grpTestValue.PerformLayout()
        CType(Me.dgPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.chPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgData As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tlbChart As System.Windows.Forms.ToolStrip
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblFilename As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lnkHelp2 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbDepthUnit As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpTestValue As System.Windows.Forms.GroupBox
    Friend WithEvents cmbRowDepthTo As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbRowDepthFrom As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbColDepth As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbColTestValue As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbRowTestTo As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbRowTestFrom As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbSheet As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblWorksheet As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dgPreview As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents chPreview As C1.Win.C1Chart.C1Chart
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnPrintSourceT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrintPrevT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrintPrevCh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SaveSourceTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveDataPreviewTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveDataPreviewPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblOutputUnits As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton

End Class
