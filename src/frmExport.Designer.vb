<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.btnPrintG = New System.Windows.Forms.Button()
        Me.btnSaveG = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbTables = New System.Windows.Forms.TabControl()
        Me.tabTables = New System.Windows.Forms.TabPage()
        Me.prgExport2 = New System.Windows.Forms.ProgressBar()
        Me.btnPrintT = New System.Windows.Forms.Button()
        Me.btnSaveT = New System.Windows.Forms.Button()
        Me.imgIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.tbGraphs = New System.Windows.Forms.TabControl()
        Me.tabGraphs = New System.Windows.Forms.TabPage()
        Me.prgExport1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOutputFolder = New System.Windows.Forms.TextBox()
        Me.btnBrows = New System.Windows.Forms.Button()
        Me.tbTables.SuspendLayout()
        Me.tabTables.SuspendLayout()
        Me.tbGraphs.SuspendLayout()
        Me.tabGraphs.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrintG
        '
        resources.ApplyResources(Me.btnPrintG, "btnPrintG")
        Me.btnPrintG.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnPrintG.ForeColor = System.Drawing.Color.Black
        Me.btnPrintG.Image = Global.BelbeVan.My.Resources.Resources.Print24
        Me.btnPrintG.Name = "btnPrintG"
        Me.btnPrintG.UseVisualStyleBackColor = True
        '
        'btnSaveG
        '
        resources.ApplyResources(Me.btnSaveG, "btnSaveG")
        Me.btnSaveG.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSaveG.ForeColor = System.Drawing.Color.Black
        Me.btnSaveG.Image = Global.BelbeVan.My.Resources.Resources.Save
        Me.btnSaveG.Name = "btnSaveG"
        Me.btnSaveG.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'tbTables
        '
        resources.ApplyResources(Me.tbTables, "tbTables")
        Me.tbTables.Controls.Add(Me.tabTables)
        Me.tbTables.HotTrack = True
        Me.tbTables.ImageList = Me.imgIcons
        Me.tbTables.Name = "tbTables"
        Me.tbTables.SelectedIndex = 0
        '
        'tabTables
        '
        Me.tabTables.Controls.Add(Me.prgExport2)
        Me.tabTables.Controls.Add(Me.btnPrintT)
        Me.tabTables.Controls.Add(Me.btnSaveT)
        Me.tabTables.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tabTables, "tabTables")
        Me.tabTables.Name = "tabTables"
        Me.tabTables.UseVisualStyleBackColor = True
        '
        'prgExport2
        '
        resources.ApplyResources(Me.prgExport2, "prgExport2")
        Me.prgExport2.Name = "prgExport2"
        Me.prgExport2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'btnPrintT
        '
        resources.ApplyResources(Me.btnPrintT, "btnPrintT")
        Me.btnPrintT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnPrintT.ForeColor = System.Drawing.Color.Black
        Me.btnPrintT.Image = Global.BelbeVan.My.Resources.Resources.Print24
        Me.btnPrintT.Name = "btnPrintT"
        Me.btnPrintT.UseVisualStyleBackColor = True
        '
        'btnSaveT
        '
        resources.ApplyResources(Me.btnSaveT, "btnSaveT")
        Me.btnSaveT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSaveT.ForeColor = System.Drawing.Color.Black
        Me.btnSaveT.Image = Global.BelbeVan.My.Resources.Resources.Excel24
        Me.btnSaveT.Name = "btnSaveT"
        Me.btnSaveT.UseVisualStyleBackColor = True
        '
        'imgIcons
        '
        Me.imgIcons.ImageStream = CType(resources.GetObject("imgIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcons.Images.SetKeyName(0, "PlotLine.png")
        Me.imgIcons.Images.SetKeyName(1, "Table12.png")
        '
        'tbGraphs
        '
        resources.ApplyResources(Me.tbGraphs, "tbGraphs")
        Me.tbGraphs.Controls.Add(Me.tabGraphs)
        Me.tbGraphs.HotTrack = True
        Me.tbGraphs.ImageList = Me.imgIcons
        Me.tbGraphs.Name = "tbGraphs"
        Me.tbGraphs.SelectedIndex = 0
        '
        'tabGraphs
        '
        Me.tabGraphs.Controls.Add(Me.prgExport1)
        Me.tabGraphs.Controls.Add(Me.btnPrintG)
        Me.tabGraphs.Controls.Add(Me.btnSaveG)
        resources.ApplyResources(Me.tabGraphs, "tabGraphs")
        Me.tabGraphs.Name = "tabGraphs"
        Me.tabGraphs.UseVisualStyleBackColor = True
        '
        'prgExport1
        '
        resources.ApplyResources(Me.prgExport1, "prgExport1")
        Me.prgExport1.Name = "prgExport1"
        Me.prgExport1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtOutputFolder
        '
        resources.ApplyResources(Me.txtOutputFolder, "txtOutputFolder")
        Me.txtOutputFolder.Name = "txtOutputFolder"
        '
        'btnBrows
        '
        resources.ApplyResources(Me.btnBrows, "btnBrows")
        Me.btnBrows.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnBrows.ForeColor = System.Drawing.Color.Black
        Me.btnBrows.Image = Global.BelbeVan.My.Resources.Resources.open16
        Me.btnBrows.Name = "btnBrows"
        Me.btnBrows.UseVisualStyleBackColor = True
        '
        'frmExport
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btnBrows)
        Me.Controls.Add(Me.txtOutputFolder)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbGraphs)
        Me.Controls.Add(Me.tbTables)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExport"
        Me.tbTables.ResumeLayout(False)
        Me.tabTables.ResumeLayout(False)
        Me.tbGraphs.ResumeLayout(False)
        Me.tabGraphs.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSaveG As Button
    Friend WithEvents btnPrintG As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents tbTables As TabControl
    Friend WithEvents tabTables As TabPage
    Friend WithEvents tbGraphs As TabControl
    Friend WithEvents tabGraphs As TabPage
    Friend WithEvents btnPrintT As Button
    Friend WithEvents btnSaveT As Button
    Friend WithEvents imgIcons As ImageList
    Friend WithEvents Label2 As Label
    Friend WithEvents txtOutputFolder As TextBox
    Friend WithEvents btnBrows As Button
    Friend WithEvents prgExport1 As ProgressBar
    Friend WithEvents prgExport2 As ProgressBar
End Class
