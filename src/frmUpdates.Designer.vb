<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdates))
        Me.lblVer1 = New System.Windows.Forms.Label()
        Me.lblLastVer1 = New System.Windows.Forms.Label()
        Me.lblNotes1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tmUpdates = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLastVer = New System.Windows.Forms.Label()
        Me.lblVer = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.lnkDownload = New System.Windows.Forms.LinkLabel()
        Me.lnkView = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'lblVer1
        '
        resources.ApplyResources(Me.lblVer1, "lblVer1")
        Me.lblVer1.BackColor = System.Drawing.Color.Transparent
        Me.lblVer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVer1.Name = "lblVer1"
        '
        'lblLastVer1
        '
        resources.ApplyResources(Me.lblLastVer1, "lblLastVer1")
        Me.lblLastVer1.BackColor = System.Drawing.Color.Transparent
        Me.lblLastVer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLastVer1.Name = "lblLastVer1"
        '
        'lblNotes1
        '
        resources.ApplyResources(Me.lblNotes1, "lblNotes1")
        Me.lblNotes1.BackColor = System.Drawing.Color.Transparent
        Me.lblNotes1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblNotes1.Name = "lblNotes1"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.Image = My.Resources.Resources.return16
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tmUpdates
        '
        Me.tmUpdates.Enabled = True
        Me.tmUpdates.Interval = 200
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Image = My.Resources.Resources.CheckUpdates
        Me.Label1.Name = "Label1"
        '
        'lblLastVer
        '
        resources.ApplyResources(Me.lblLastVer, "lblLastVer")
        Me.lblLastVer.BackColor = System.Drawing.Color.Transparent
        Me.lblLastVer.ForeColor = System.Drawing.Color.Maroon
        Me.lblLastVer.Name = "lblLastVer"
        '
        'lblVer
        '
        resources.ApplyResources(Me.lblVer, "lblVer")
        Me.lblVer.BackColor = System.Drawing.Color.Transparent
        Me.lblVer.ForeColor = System.Drawing.Color.Black
        Me.lblVer.Name = "lblVer"
        '
        'lblNotes
        '
        resources.ApplyResources(Me.lblNotes, "lblNotes")
        Me.lblNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblNotes.ForeColor = System.Drawing.Color.Maroon
        Me.lblNotes.Name = "lblNotes"
        '
        'lnkDownload
        '
        resources.ApplyResources(Me.lnkDownload, "lnkDownload")
        Me.lnkDownload.BackColor = System.Drawing.Color.Transparent
        Me.lnkDownload.Image = My.Resources.Resources.bullet_green
        Me.lnkDownload.Name = "lnkDownload"
        Me.lnkDownload.TabStop = True
        Me.lnkDownload.UseCompatibleTextRendering = True
        '
        'lnkView
        '
        resources.ApplyResources(Me.lnkView, "lnkView")
        Me.lnkView.BackColor = System.Drawing.Color.Transparent
        Me.lnkView.Image = My.Resources.Resources.bullet_green
        Me.lnkView.Name = "lnkView"
        Me.lnkView.TabStop = True
        Me.lnkView.UseCompatibleTextRendering = True
        '
        'frmUpdates
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.lnkView)
        Me.Controls.Add(Me.lnkDownload)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.lblLastVer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblNotes1)
        Me.Controls.Add(Me.lblLastVer1)
        Me.Controls.Add(Me.lblVer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdates"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVer1 As System.Windows.Forms.Label
    Friend WithEvents lblLastVer1 As System.Windows.Forms.Label
    Friend WithEvents lblNotes1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tmUpdates As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLastVer As System.Windows.Forms.Label
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lnkDownload As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkView As System.Windows.Forms.LinkLabel
End Class
