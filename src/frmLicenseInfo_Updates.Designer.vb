<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLicenseInfo_Updates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicenseInfo_Updates))
        Me.btnOrder = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lnkUpgrade = New System.Windows.Forms.LinkLabel()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSoftwareDescr = New System.Windows.Forms.Label()
        Me.lblActKey = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblUpdates = New System.Windows.Forms.TextBox()
        Me.lnkExport = New System.Windows.Forms.LinkLabel()
        Me.lnkDeactivate = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOffline = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnOrder
        '
        Me.btnOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOrder.Image = Global.BelbeVan.My.Resources.Resources.buy
        Me.btnOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrder.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOrder.Location = New System.Drawing.Point(12, 369)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(75, 36)
        Me.btnOrder.TabIndex = 2
        Me.btnOrder.Text = "Buy"
        Me.btnOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOrder.UseVisualStyleBackColor = True
        Me.btnOrder.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = Global.BelbeVan.My.Resources.Resources.Delete_16
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(369, 370)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 36)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lnkUpgrade
        '
        Me.lnkUpgrade.AutoSize = True
        Me.lnkUpgrade.Location = New System.Drawing.Point(9, 65)
        Me.lnkUpgrade.Name = "lnkUpgrade"
        Me.lnkUpgrade.Size = New System.Drawing.Size(97, 13)
        Me.lnkUpgrade.TabIndex = 13
        Me.lnkUpgrade.TabStop = True
        Me.lnkUpgrade.Text = "Upgrade to version"
        Me.lnkUpgrade.Visible = False
        '
        'lblWelcome
        '
        Me.lblWelcome.BackColor = System.Drawing.Color.White
        Me.lblWelcome.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(0, 2)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Padding = New System.Windows.Forms.Padding(7)
        Me.lblWelcome.Size = New System.Drawing.Size(458, 51)
        Me.lblWelcome.TabIndex = 1
        Me.lblWelcome.Text = "You are using a {license} version of {soft}. Thank you for your support."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Software:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 182)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 14)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Activation Key:"
        '
        'lblSoftwareDescr
        '
        Me.lblSoftwareDescr.AutoSize = True
        Me.lblSoftwareDescr.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftwareDescr.Location = New System.Drawing.Point(9, 82)
        Me.lblSoftwareDescr.Name = "lblSoftwareDescr"
        Me.lblSoftwareDescr.Size = New System.Drawing.Size(44, 14)
        Me.lblSoftwareDescr.TabIndex = 4
        Me.lblSoftwareDescr.Text = "{descr}"
        '
        'lblActKey
        '
        Me.lblActKey.AutoSize = True
        Me.lblActKey.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActKey.Location = New System.Drawing.Point(9, 201)
        Me.lblActKey.Name = "lblActKey"
        Me.lblActKey.Size = New System.Drawing.Size(44, 14)
        Me.lblActKey.TabIndex = 8
        Me.lblActKey.Text = "{descr}"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 230)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 14)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "License Status:"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(9, 249)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(44, 14)
        Me.lblStatus.TabIndex = 12
        Me.lblStatus.Text = "{descr}"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(9, 131)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(44, 14)
        Me.lblCustomer.TabIndex = 6
        Me.lblCustomer.Text = "{descr}"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Licensed To:"
        '
        'lblUpdates
        '
        Me.lblUpdates.AcceptsReturn = True
        Me.lblUpdates.AcceptsTab = True
        Me.lblUpdates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpdates.BackColor = System.Drawing.Color.White
        Me.lblUpdates.Location = New System.Drawing.Point(12, 82)
        Me.lblUpdates.Multiline = True
        Me.lblUpdates.Name = "lblUpdates"
        Me.lblUpdates.ReadOnly = True
        Me.lblUpdates.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblUpdates.Size = New System.Drawing.Size(432, 268)
        Me.lblUpdates.TabIndex = 14
        Me.lblUpdates.Text = "Your software is up to date!"
        '
        'lnkExport
        '
        Me.lnkExport.AutoSize = True
        Me.lnkExport.Location = New System.Drawing.Point(269, 210)
        Me.lnkExport.Name = "lnkExport"
        Me.lnkExport.Size = New System.Drawing.Size(58, 13)
        Me.lnkExport.TabIndex = 9
        Me.lnkExport.TabStop = True
        Me.lnkExport.Text = "Export Key"
        '
        'lnkDeactivate
        '
        Me.lnkDeactivate.AutoSize = True
        Me.lnkDeactivate.Location = New System.Drawing.Point(341, 210)
        Me.lnkDeactivate.Name = "lnkDeactivate"
        Me.lnkDeactivate.Size = New System.Drawing.Size(80, 13)
        Me.lnkDeactivate.TabIndex = 10
        Me.lnkDeactivate.TabStop = True
        Me.lnkDeactivate.Text = "Deactivate Key"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-1, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3)
        Me.Label1.Size = New System.Drawing.Size(458, 2)
        Me.Label1.TabIndex = 15
        '
        'lblOffline
        '
        Me.lblOffline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOffline.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOffline.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOffline.Location = New System.Drawing.Point(13, 351)
        Me.lblOffline.Name = "lblOffline"
        Me.lblOffline.Size = New System.Drawing.Size(432, 15)
        Me.lblOffline.TabIndex = 16
        Me.lblOffline.Text = "You are not connected to Internet and this data may be outdated!"
        Me.lblOffline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblOffline.Visible = False
        '
        'frmLicenseInfo_Updates
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(456, 416)
        Me.Controls.Add(Me.lblOffline)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lnkDeactivate)
        Me.Controls.Add(Me.lnkExport)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblActKey)
        Me.Controls.Add(Me.lblSoftwareDescr)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblWelcome)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOrder)
        Me.Controls.Add(Me.lnkUpgrade)
        Me.Controls.Add(Me.lblUpdates)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicenseInfo_Updates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "License Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lnkUpgrade As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWelcome As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblSoftwareDescr As Label
    Friend WithEvents lblActKey As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents lblCustomer As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblUpdates As System.Windows.Forms.TextBox
    Friend WithEvents lnkExport As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDeactivate As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents lblOffline As Label
End Class
