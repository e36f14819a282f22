<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.lnkEULA = New System.Windows.Forms.LinkLabel()
        Me.lnkWeb = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.lblLicensedTo = New System.Windows.Forms.Label()
        Me.lblSystem = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkDataFolder = New System.Windows.Forms.LinkLabel()
        Me.lnkInstallFolder = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelProductName
        '
        resources.ApplyResources(Me.LabelProductName, "LabelProductName")
        Me.LabelProductName.BackColor = System.Drawing.Color.White
        Me.LabelProductName.ForeColor = System.Drawing.Color.Black
        Me.LabelProductName.Name = "LabelProductName"
        '
        'LabelCopyright
        '
        resources.ApplyResources(Me.LabelCopyright, "LabelCopyright")
        Me.LabelCopyright.BackColor = System.Drawing.Color.White
        Me.LabelCopyright.ForeColor = System.Drawing.Color.Black
        Me.LabelCopyright.Name = "LabelCopyright"
        '
        'lnkEULA
        '
        resources.ApplyResources(Me.lnkEULA, "lnkEULA")
        Me.lnkEULA.BackColor = System.Drawing.Color.Transparent
        Me.lnkEULA.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkEULA.Name = "lnkEULA"
        Me.lnkEULA.TabStop = True
        Me.lnkEULA.UseCompatibleTextRendering = true
        '
        'lnkWeb
        '
        resources.ApplyResources(Me.lnkWeb, "lnkWeb")
        Me.lnkWeb.BackColor = System.Drawing.Color.Transparent
        Me.lnkWeb.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkWeb.Name = "lnkWeb"
        Me.lnkWeb.TabStop = True
        Me.lnkWeb.UseCompatibleTextRendering = true
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'lblWelcome
        '
        resources.ApplyResources(Me.lblWelcome, "lblWelcome")
        Me.lblWelcome.BackColor = System.Drawing.Color.White
        Me.lblWelcome.Name = "lblWelcome"
        '
        'lblLicensedTo
        '
        resources.ApplyResources(Me.lblLicensedTo, "lblLicensedTo")
        Me.lblLicensedTo.BackColor = System.Drawing.Color.White
        Me.lblLicensedTo.ForeColor = System.Drawing.Color.Black
        Me.lblLicensedTo.Name = "lblLicensedTo"
        '
        'lblSystem
        '
        resources.ApplyResources(Me.lblSystem, "lblSystem")
        Me.lblSystem.Name = "lblSystem"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'lnkDataFolder
        '
        resources.ApplyResources(Me.lnkDataFolder, "lnkDataFolder")
        Me.lnkDataFolder.BackColor = System.Drawing.Color.Transparent
        Me.lnkDataFolder.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkDataFolder.Name = "lnkDataFolder"
        Me.lnkDataFolder.TabStop = True
        Me.lnkDataFolder.UseCompatibleTextRendering = true
        '
        'lnkInstallFolder
        '
        resources.ApplyResources(Me.lnkInstallFolder, "lnkInstallFolder")
        Me.lnkInstallFolder.BackColor = System.Drawing.Color.Transparent
        Me.lnkInstallFolder.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkInstallFolder.Name = "lnkInstallFolder"
        Me.lnkInstallFolder.TabStop = True
        Me.lnkInstallFolder.UseCompatibleTextRendering = true
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Image = Global.BelbeVan.My.Resources.Resources.GallaRaLogo
        Me.Label3.Name = "Label3"
        '
        'imgLogo
        '
        resources.ApplyResources(Me.imgLogo, "imgLogo")
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.TabStop = false
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'frmAbout
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lnkInstallFolder)
        Me.Controls.Add(Me.lnkDataFolder)
        Me.Controls.Add(Me.lblSystem)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLicensedTo)
        Me.Controls.Add(Me.lnkEULA)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.lnkWeb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblWelcome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lnkWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEULA As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents lblLicensedTo As System.Windows.Forms.Label
    Friend WithEvents lblSystem As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkDataFolder As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkInstallFolder As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
