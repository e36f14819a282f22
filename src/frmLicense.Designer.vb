<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicense))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lnkPrintInfo = New System.Windows.Forms.LinkLabel()
        Me.lnkWeb = New System.Windows.Forms.LinkLabel()
        Me.btnDeactivate = New System.Windows.Forms.Button()
        Me.dgData = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblValidLicense = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnOrder = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lnkPrintInfo)
        Me.GroupBox1.Controls.Add(Me.lnkWeb)
        Me.GroupBox1.Controls.Add(Me.btnDeactivate)
        Me.GroupBox1.Controls.Add(Me.dgData)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblValidLicense)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'lnkPrintInfo
        '
        resources.ApplyResources(Me.lnkPrintInfo, "lnkPrintInfo")
        Me.lnkPrintInfo.Name = "lnkPrintInfo"
        Me.lnkPrintInfo.TabStop = True
        Me.ToolTip1.SetToolTip(Me.lnkPrintInfo, resources.GetString("lnkPrintInfo.ToolTip"))
        '
        'lnkWeb
        '
        resources.ApplyResources(Me.lnkWeb, "lnkWeb")
        Me.lnkWeb.ForeColor = System.Drawing.Color.Maroon
        Me.lnkWeb.Image = Global.BelbeVan.My.Resources.Resources.buy
        Me.lnkWeb.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lnkWeb.Name = "lnkWeb"
        Me.lnkWeb.TabStop = True
        Me.ToolTip1.SetToolTip(Me.lnkWeb, resources.GetString("lnkWeb.ToolTip"))
        Me.lnkWeb.UseCompatibleTextRendering = True
        '
        'btnDeactivate
        '
        resources.ApplyResources(Me.btnDeactivate, "btnDeactivate")
        Me.btnDeactivate.Image = Global.BelbeVan.My.Resources.Resources.StopSign
        Me.btnDeactivate.Name = "btnDeactivate"
        Me.ToolTip1.SetToolTip(Me.btnDeactivate, resources.GetString("btnDeactivate.ToolTip"))
        Me.btnDeactivate.UseVisualStyleBackColor = True
        '
        'dgData
        '
        resources.ApplyResources(Me.dgData, "dgData")
        Me.dgData.AllowEditing = False
        Me.dgData.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.dgData.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.dgData.BackColor = System.Drawing.Color.White
        Me.dgData.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.dgData.CausesValidation = False
        Me.dgData.EditOptions = C1.Win.C1FlexGrid.EditFlags.None
        Me.dgData.ExtendLastCol = True
        Me.dgData.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.dgData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgData.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.dgData.Name = "dgData"
        Me.dgData.Rows.Count = 7
        Me.dgData.Rows.DefaultSize = 20
        Me.dgData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgData.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.dgData.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.dgData.StyleInfo = resources.GetString("dgData.StyleInfo")
        Me.ToolTip1.SetToolTip(Me.dgData, resources.GetString("dgData.ToolTip"))
        Me.dgData.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'lblValidLicense
        '
        resources.ApplyResources(Me.lblValidLicense, "lblValidLicense")
        Me.lblValidLicense.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValidLicense.ForeColor = System.Drawing.Color.Maroon
        Me.lblValidLicense.Name = "lblValidLicense"
        Me.ToolTip1.SetToolTip(Me.lblValidLicense, resources.GetString("lblValidLicense.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'txtHID
        '
        resources.ApplyResources(Me.txtHID, "txtHID")
        Me.txtHID.BackColor = System.Drawing.Color.White
        Me.txtHID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtHID.Name = "txtHID"
        Me.txtHID.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtHID, resources.GetString("txtHID.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.btnHelp)
        Me.GroupBox2.Controls.Add(Me.btnOrder)
        Me.GroupBox2.Controls.Add(Me.txtHID)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Image = Global.BelbeVan.My.Resources.Resources.help
        Me.btnHelp.Name = "btnHelp"
        Me.ToolTip1.SetToolTip(Me.btnHelp, resources.GetString("btnHelp.ToolTip"))
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnOrder
        '
        resources.ApplyResources(Me.btnOrder, "btnOrder")
        Me.btnOrder.Image = Global.BelbeVan.My.Resources.Resources.link
        Me.btnOrder.Name = "btnOrder"
        Me.ToolTip1.SetToolTip(Me.btnOrder, resources.GetString("btnOrder.ToolTip"))
        Me.btnOrder.UseVisualStyleBackColor = True
        '
        'frmLicense
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicense"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblValidLicense As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dgData As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeactivate As System.Windows.Forms.Button
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents lnkWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPrintInfo As System.Windows.Forms.LinkLabel
End Class
