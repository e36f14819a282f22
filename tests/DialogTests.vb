Imports C1.Win.C1FlexGrid

''' <summary>About, skins, licence manager, licence information and maintenance notice.</summary>
Public Class DialogTests

    <Fact>
    Public Sub AboutShowsTheCallersText()
        Using f As New frmAbout With {.AboutText = "Example" & vbCrLf & "geotechnical dialogs"}
            f.Show()
            ' The label shows the text exactly, line break included.
            Assert.Equal(f.AboutText, f.lblWelcome.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SkinsSavesAndRestoresBothSettings()
        ' A fresh application name keeps the registry settings that GetSetting reads from clashing
        ' with earlier runs or other tests.
        Dim app As String = "BelbeVanTests" & Guid.NewGuid().ToString("N")
        Dim skin As String = Path.Combine(TempFolder(), "blue.vssk")
        ' An empty file is enough, since the test only checks that the path is kept.
        File.WriteAllText(skin, "")
        Using f As New frmSkins With {.Software = app}
            f.Show()
            ' With no saved settings the first option is selected.
            Assert.True(f.opt1.Checked)
            ' Selecting the second option asks for a skin file, and this path is given as the
            ' answer.
            Answering(Sub() f.opt2.Checked = True, fileName:=skin)
            Assert.Equal(skin, f.lblSkinPath.Text)
            f.btnOK.PerformClick()
        End Using
        ' OK stores Status "1" for the second option, and the next form restores it along with the
        ' path and an enabled Load button.
        Assert.Equal("1", GetSetting(app, "SkinPath", "Status"))
        Using f As New frmSkins With {.Software = app}
            f.Show()
            Assert.True(f.opt2.Checked)
            Assert.True(f.btnLoad.Enabled)
            Assert.Equal(skin, f.lblSkinPath.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LicenseOrdersOnlyForARedLabelAndDeactivateSetsTheFlag()
        Using f As New frmLicense
            f.txtHID.Text = "HID-" & Guid.NewGuid().ToString("N")
            ' A red validity label enables Order and disables Deactivate; the second form, left
            ' with its default colour, shows the reverse.
            f.lblValidLicense.ForeColor = Color.Red
            f.Show()
            Assert.True(f.btnOrder.Enabled)
            Assert.False(f.btnDeactivate.Enabled)
            Dim said = Answering(Sub() f.btnOrder.PerformClick())
            ' Ordering stores the hardware ID in the settings and reports, in its one message,
            ' that it was not found.
            Assert.Equal(f.txtHID.Text, GetSetting(C1Tools, MainFrmTitle, License_HID))
            Assert.Contains("was not found", said.Single())
        End Using
        Using f As New frmLicense
            f.Show()
            Assert.False(f.btnOrder.Enabled)
            Assert.True(f.btnDeactivate.Enabled)
            ' Answering No leaves blnForceInvalidation false; Yes sets it.
            Answering(Sub() f.btnDeactivate.PerformClick(), "No")
            Assert.False(f.blnForceInvalidation)
            Answering(Sub() f.btnDeactivate.PerformClick(), "Yes")
            Assert.True(f.blnForceInvalidation)
        End Using
    End Sub

    <Fact>
    Public Sub LicenseInfoShowsOfflineExportsTheKeyAndAsksForTheManager()
        ' Nothing is started on this port, so Show reports one connection failure and reveals the
        ' offline label.
        strWebServerURL = "http://localhost:" & ServerFixture.FreePort() & "/qlmlicenseserver/qlmservice.asmx"
        Using f As New frmLicenseInfo_Updates
            f.lblSoftwareDescr.Text = "Jaldetia SPT 2.0.0"
            Dim said = Answering(Sub() f.Show())
            Assert.StartsWith("Cannot connect to server!", said.Single())
            Assert.True(f.lblOffline.Visible)

            Answering(Sub() Raise(f, "lnkExport_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))
            ' The export writes two lines: the software description, then the activation key.
            Assert.Equal({"Jaldetia SPT 2.0.0", SoftwareActivationKey}, File.ReadAllLines(Application.CommonAppDataPath & "/License_ActKey.txt"))

            Raise(f, "lnkDeactivate_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
            Assert.True(f.blnShowLicenseManager)
        End Using
    End Sub

    <Fact>
    Public Sub MaintenanceNoticeMessageAndFlagByDaysToExpiry()
        ' Each case is (days to expiry, expected text, expected flag): 5 and 20 days keep the flag
        ' false, while 0 already counts as expired, -400 is more than a year ago and -99999 gets
        ' the plain "is expired!" text.
        Dim cases = {(5L, "will expire in 5 days!", False), (20L, "Without a 'Maintenance Plan'", False),
                     (0L, "was expired 0 days ago!", True), (-30L, "was expired 30 days ago!", True),
                     (-400L, "was expired more than a year ago!", True), (-99999L, "is expired!", True)}
        For Each c In cases
            Dim shown = Answering(Sub() ShowMaintenanceNotice(c.Item1, "Example Customer")).Single()
            Assert.Contains(c.Item2, shown)
            Assert.Contains("Licensed to: Example Customer", shown)
            ' The notice also sets Software_Maintenance_Expired, which is true from 0 days down.
            Assert.Equal(c.Item3, Software_Maintenance_Expired)
        Next
    End Sub

    <Fact>
    Public Sub UpgradeDownloadsUntilMaintenanceHasExpired()
        ' With the flag set, the upgrade link shows the expiry notice rather than the download
        ' message.
        Software_Maintenance_Expired = True
        Using f As New frmLicenseInfo_Updates
            f.lblCustomer.Text = "Example Customer"
            Dim shown = Answering(Sub() Raise(f, "lnkUpgrade_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))
            Assert.Contains("is expired!", shown.Single())
        End Using
        Software_Maintenance_Expired = False
        ' The download URL points at an unused port, and only the first message shown is checked.
        Software_DownloadURL = "http://localhost:" & ServerFixture.FreePort() & "/download"
        Using f As New frmLicenseInfo_Updates
            Dim shown = Answering(Sub() Raise(f, "lnkUpgrade_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))
            Assert.StartsWith("You will now be directed to our website", shown.First())
        End Using
    End Sub
End Class
