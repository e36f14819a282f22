Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart

''' <summary>
''' Plays the caller's part for one dialog or call of the library, named by the first argument,
''' and prints what the caller reads back afterwards.
''' </summary>
Module Program

    ''' <summary>
    ''' Main lower-cases the first argument before looking it up here, so "About" and "ABOUT" are
    ''' both accepted. Each of the eleven names has a matching Case below, and the usage line prints
    ''' them in this order.
    ''' </summary>
    Private ReadOnly Names As String() = {"about", "skins", "updates", "license", "licenseinfo", "maintenance", "export", "import", "chart", "googleearth", "service"}
    ''' <summary>
    ''' This is the base address for the licence-server URL and the download URL that LicenseInfo
    ''' puts into the shared settings.
    ''' </summary>
    Private Const StubServer As String = "http://localhost:8765/"

    ''' <summary>
    ''' Main returns 1 after printing the usage line and 0 once the chosen case has run. An
    ''' exception thrown inside a case is not caught here.
    ''' </summary>
    Function Main(ByVal args As String()) As Integer
        ' OrElse matters here: with no arguments the test stops before args(0) is read, so an
        ' empty command line gives the usage text instead of an index error.
        If args.Length = 0 OrElse Array.IndexOf(Names, args(0).ToLower) < 0 Then
            Console.WriteLine("usage: BelbeVan.Example <name>, with name one of: " & String.Join(", ", Names))
            Return 1
        End If
        ' EnableVisualStyles runs before any form is created, which is required for it to affect
        ' the dialogs shown below.
        Application.EnableVisualStyles()
        Select Case args(0).ToLower
            Case "about" : About()
            Case "skins" : Skins()
            Case "updates" : Updates()
            Case "license" : License()
            Case "licenseinfo" : LicenseInfo(args)
            ' An optional second argument gives the days passed to the notice, with 5 when it is
            ' absent. For example, "maintenance 0" passes 0. A non-numeric value makes CLng throw
            ' before any notice is shown.
            Case "maintenance" : ShowMaintenanceNotice(If(args.Length > 1, CLng(args(1)), 5), "Example Customer")
                ' The shared flag is printed after the notice returns, so any value set while the
                ' notice ran shows up here.
                Console.WriteLine("Software_Maintenance_Expired = " & Software_Maintenance_Expired)
            Case "export" : Export()
            Case "import" : Import()
            Case "chart" : Chart()
            Case "googleearth" : GoogleEarth(args)
            Case "service" : Service()
        End Select
        Return 0
    End Function

    Private Sub About()
        Dim f As New frmAbout
        f.AboutText = "BelbeVan example" & vbCrLf & "Dialogs shared by the geotechnical programs."
        f.lblLicensedTo.Text = "Example Customer"
        f.ShowDialog()
        ' This reads the label after ShowDialog returns, so it shows whatever the dialog left in
        ' it rather than what was set before.
        Console.WriteLine("lblWelcome = " & f.lblWelcome.Text)
    End Sub

    Private Sub Skins()
        ' Software is also the application name for GetSetting below. GetSetting reads the
        ' per-user Visual Basic program settings and returns "" when a key has not been saved.
        Dim f As New frmSkins With {.Software = "BelbeVan Example"}
        f.ShowDialog()
        Console.WriteLine("SkinPath\Status = " & GetSetting(f.Software, "SkinPath", "Status", ""))
        Console.WriteLine("SkinPath\File = " & GetSetting(f.Software, "SkinPath", "File", ""))
    End Sub

    Private Sub Updates()
        ' The two tmp_ fields hand the software name and version to the dialog before it is shown.
        Dim f As New frmUpdates With {.tmp_mySoftware = "Jaldetia SPT", .tmp_Version = "2.0.0"}
        f.ShowDialog()
        Console.WriteLine("latest version = " & f.lblLastVer.Text & ", notes = " & f.lblNotes.Text)
    End Sub

    Private Sub License()
        Dim f As New frmLicense With {.SoftwareName = "Jaldetia SPT"}
        f.txtHID.Text = "HID-1234-ABCD"
        f.lblValidLicense.Text = "No valid licence found"
        f.lblValidLicense.ForeColor = Color.Red
        Dim info As String(,) = {{"Software", "Jaldetia SPT"}, {"Version", "2.0.0"}, {"Licence", "none"}}
        ' GetUpperBound(0) is 2 here, so r runs 0 to 2 and fills grid rows 1 to 3, leaving row 0
        ' untouched.
        For r = 0 To info.GetUpperBound(0)
            f.dgData.SetData(r + 1, 0, info(r, 0))
            f.dgData.SetData(r + 1, 1, info(r, 1))
        Next
        f.ShowDialog()
        Console.WriteLine("blnForceInvalidation = " & f.blnForceInvalidation)
        ' This prints "" when nothing was saved under that section and key during the dialog.
        Console.WriteLine("saved HID = " & GetSetting(C1Tools, MainFrmTitle, License_HID, ""))
    End Sub

    Private Sub LicenseInfo(ByVal args As String())
        ' These shared values are set before the dialog is created and before the update call
        ' below runs.
        strWebServerURL = StubServer & "qlmlicenseserver/qlmservice.asmx"
        Software_DownloadURL = StubServer & "download"
        SoftwareName = "Jaldetia SPT" : SoftwareVersion = "2.0.0"
        ' The caller's maintenance check: with no days left on the plan, Upgrade shows the notice.
        Software_Maintenance_Expired = (If(args.Length > 1, CLng(args(1)), 30) <= 0)
        ' With "licenseinfo 0" the maintenance expression above gives True. With no second
        ' argument the default of 30 gives False.
        Dim f As New frmLicenseInfo_Updates
        f.lblWelcome.Text = "You are using an unactivated version of " & SoftwareName & ". Thank you for your support."
        f.lblSoftwareDescr.Text = SoftwareName & " " & SoftwareVersion
        ' SoftwareActivationKey is shared state that this routine does not set, so the label shows
        ' whatever it already holds.
        f.lblActKey.Text = SoftwareActivationKey
        f.lblCustomer.Text = "Example Customer"
        f.lblStatus.Text = "Not activated"
        f.btnOrder.Visible = True
        ' The call is synchronous and finishes before the dialog opens. The reply is split on "|",
        ' and an "OK" reply is then read as status, latest version and release notes, so it needs
        ' at least three fields.
        Dim reply As String() = New com.belrilin.www.BelrilinVerifier().Jaldetia_CheckUpdates(SoftwareName, SoftwareVersion).Split("|"c)
        If reply(0) = "OK" Then
            Software_LatestVersion = reply(1)
            Software_ReleaseNotes = reply(2)
            f.lnkUpgrade.Text = "Upgrade to version " & Software_LatestVersion
            f.lnkUpgrade.Visible = True
            ' BringToFront raises the link above any control overlapping it, once it has been made
            ' visible.
            f.lnkUpgrade.BringToFront()
            f.lblUpdates.Text = Software_ReleaseNotes
        End If
        f.ShowDialog()
        Console.WriteLine("blnShowLicenseManager = " & f.blnShowLicenseManager)
        Dim keyFile As String = Application.CommonAppDataPath & "/License_ActKey.txt"
        ' The key file is printed only when something has written it by the time the dialog
        ' closes.
        If File.Exists(keyFile) Then Console.WriteLine(keyFile & ":" & vbLf & File.ReadAllText(keyFile))
    End Sub

    ''' <summary>
    ''' SetData below addresses columns by the names "z" and "n", so those names must come from
    ''' ColumnInfo. Rows.Count = 6 gives row 0 plus data rows 1 to 5; for example, row 3 gets depth
    ''' 4.5 and N 17.
    ''' </summary>
    Private Function SampleGrid(ByVal title As String) As C1FlexGrid
        Dim g As New C1FlexGrid With {.Text = title}
        g.ColumnInfo = "3,1|:|z:Depth (m)|n:SPT N"
        g.Rows.Count = 6
        For r = 1 To 5
            g.SetData(r, 0, r)
            g.SetData(r, "z", r * 1.5)
            g.SetData(r, "n", 8 + r * 3)
        Next
        Return g
    End Function

    ''' <summary>
    ''' This builds two series of six points each, with X = 5 + 4i + 3s and Y = 1.5i. Series 0 at i
    ''' = 1 is (9, 1.5), and series 1 at i = 6 is (32, 9). The third point of the second series gets
    ''' X = -99999 instead.
    ''' </summary>
    Private Function SampleChart(ByVal title As String) As C1Chart
        Dim c As New C1Chart With {.Text = title, .Size = New Size(400, 300)}
        c.ChartArea.AxisX.Text = "SPT N"
        c.ChartArea.AxisY.Text = "Depth (m)"
        For s = 0 To 1
            Dim series = c.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            series.Label = "Borehole " & (s + 1)
            ' The explicit line colour replaces whatever colour the series received when
            ' AddNewSeries created it.
            series.LineStyle.Color = If(s = 0, Color.Blue, Color.Green)
            For i = 1 To 6
                series.X.Add(If(s = 1 And i = 3, -99999, 5 + i * 4 + s * 3))
                series.Y.Add(i * 1.5)
            Next
        Next
        Return c
    End Function

    Private Sub Export()
        Dim f As New frmExport
        f.TOptionsControls.Add(SampleGrid("Results Table"))
        f.TOptionsControls.Add(SampleGrid("SPT (corrected) Table"))
        f.GOptionsControls.Add(SampleChart("Profile Graph"))
        f.GOptionsControls.Add(SampleChart("SPT Graph"))
        f.ShowDialog()
        Console.WriteLine("output folder = " & f.txtOutputFolder.Text)
        ' The subfolder name is appended with no separator, so these paths only name subfolders
        ' when the output folder text ends with a path separator.
        For Each sub_ In {"Tables", "Charts"}
            If Directory.Exists(f.txtOutputFolder.Text & sub_) Then
                For Each fn In Directory.GetFiles(f.txtOutputFolder.Text & sub_) : Console.WriteLine("  " & fn) : Next
            End If
        Next
    End Sub

    Private Sub Import()
        ' A sample workbook to open in the dialog.
        Dim sample As String = Path.Combine(Path.GetTempPath(), "BelbeVan_sample.xls")
        ' Row 0 and column 0 stay empty. Rows 1 to 7 hold depths 1.5 to 10.5 in steps of 1.5 and
        ' values 12 to 24 in steps of 2.
        Dim g As New C1FlexGrid
        g.Rows.Count = 8 : g.Cols.Count = 3
        For r = 1 To 7
            g.SetData(r, 1, r * 1.5)
            g.SetData(r, 2, 10 + r * 2)
        Next
        g.SaveExcel(sample, "Borehole 1", FileFlags.None)
        Console.WriteLine("sample workbook: " & sample)

        ' The test type and output units are set before ShowDialog so the dialog opens with them.
        Dim f As New frmImportExcel With {.myTestType = enTestType.SPT, .myOutputUnits = enUnitsSystem.Metric}
        f.ShowDialog()
        Console.WriteLine("blnIsConfirmed = " & f.blnIsConfirmed)
        ' TestData1 is listed whether or not the import was confirmed, so a cancelled dialog shows
        ' whatever the list holds at that point.
        For Each d In f.TestData1
            Console.WriteLine("  depth " & d.Depth & ", value " & d.TestValue)
        Next
    End Sub

    Private Sub Chart()
        Dim f As New frmChart
        ' The chart is assigned to the form's field before ShowDialog, so the form has it when it
        ' is shown.
        f.c1Chart = SampleChart("Profile Graph")
        f.ShowDialog()
    End Sub

    Private Sub GoogleEarth(ByVal args As String())
        Dim title As String = If(args.Length > 1, args(1), "Example project")
        Dim address As String = If(args.Length > 2, args(2), "Via Roma 1, Milano")
        LoadGoogleEarth(title, address)
        ' The file name is the address split on , \ / : * ? " < > | and rejoined with "_". For
        ' example, "a,b/c" becomes "a_b_c.kml" in the user's application-data folder. The file is
        ' printed only if it exists there after LoadGoogleEarth returns.
        Dim kmlFile As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & String.Join("_", address.Split(",\/:*?""<>|".ToCharArray())) & ".kml"
        If File.Exists(kmlFile) Then Console.WriteLine(kmlFile & ":" & vbLf & File.ReadAllText(kmlFile))
    End Sub

    Private Sub Service()
        Dim belrilin As New com.belrilin.www.BelrilinVerifier
        Dim bridafen As New com.bridafen.www.BelrilinVerifier
        Dim cell As String = "cell-1"
        Console.WriteLine("Jaldetia_CheckUpdates: " & belrilin.Jaldetia_CheckUpdates("Jaldetia SPT", "2.0.0"))
        Console.WriteLine("SendMessage: " & belrilin.SendMessage("user@example.com", "Example User", "Hello", "body", "", ""))
        Console.WriteLine("VerPack: " & belrilin.VerPack("Jaldetia SPT", "2.0.0", "en", "Example", "S-1", "Example Co", 1, False))
        ' cell is read after the call, so any value the proxy writes back into it is printed.
        Console.WriteLine("RegisterPackage: " & belrilin.RegisterPackage("Jaldetia SPT", "2.0.0", "Example User", "user@example.com", "C-1", "S-1", "00:11", cell) & ", CellValue " & cell)
        Console.WriteLine("SendOrder: " & belrilin.SendOrder("HID", "Example User", "Example Co", "user@example.com", "", "", "Jaldetia SPT", "2026-01-01", "card", "0", "", ""))
        Console.WriteLine("Jaldetia_ActivateSoftware: " & belrilin.Jaldetia_ActivateSoftware("Jaldetia SPT", "2.0.0", "HID", ""))
        Console.WriteLine("Jaldetia_DeActivateSoftware: " & belrilin.Jaldetia_DeActivateSoftware("Jaldetia SPT", "KEY", "Example User", "pc", "Example Co", "HID"))
        Console.WriteLine("Jaldetia_CanLicenseBeActivated: " & belrilin.Jaldetia_CanLicenseBeActivated("Jaldetia SPT", "KEY", "Example User", "pc", "Example Co", "HID"))

        ' The same operations through the other proxy, each Async with its completion event.
        Dim done As New System.Threading.CountdownEvent(8)
        ' All handlers are attached before any Async call starts, so no completion can be raised
        ' before its handler exists. Each completion calls Report once, which signals the
        ' countdown of 8 once.
        AddHandler bridafen.Jaldetia_CheckUpdatesCompleted, Sub(s, e) Report("Jaldetia_CheckUpdatesAsync", e.Result, done)
        AddHandler bridafen.SendMessageCompleted, Sub(s, e) Report("SendMessageAsync", e.Result, done)
        AddHandler bridafen.VerPackCompleted, Sub(s, e) Report("VerPackAsync", e.Result, done)
        AddHandler bridafen.RegisterPackageCompleted, Sub(s, e) Report("RegisterPackageAsync", e.Result & ", CellValue " & e.CellValue, done)
        AddHandler bridafen.SendOrderCompleted, Sub(s, e) Report("SendOrderAsync", e.Result, done)
        AddHandler bridafen.Jaldetia_ActivateSoftwareCompleted, Sub(s, e) Report("Jaldetia_ActivateSoftwareAsync", e.Result, done)
        AddHandler bridafen.Jaldetia_DeActivateSoftwareCompleted, Sub(s, e) Report("Jaldetia_DeActivateSoftwareAsync", e.Result, done)
        AddHandler bridafen.Jaldetia_CanLicenseBeActivatedCompleted, Sub(s, e) Report("Jaldetia_CanLicenseBeActivatedAsync", e.Result, done)
        ' The final argument of each call is a distinct user-state object, 1 to 8. With no
        ' synchronization context in a console program, the completions arrive on pool threads, so
        ' the blocking Wait below does not hold them up and output order can vary.
        bridafen.Jaldetia_CheckUpdatesAsync("Jaldetia SPT", "2.1.0", 1)
        bridafen.SendMessageAsync("user@example.com", "Example User", "Hello again", "body", "", "", 2)
        bridafen.VerPackAsync("Jaldetia SPT", "2.0.0", "en", "Example", "S-1", "Example Co", 1, False, 3)
        bridafen.RegisterPackageAsync("Jaldetia SPT", "2.0.0", "Example User", "user@example.com", "C-1", "S-1", "00:11", "cell-2", 4)
        bridafen.SendOrderAsync("HID", "Example User", "Example Co", "user@example.com", "", "", "Jaldetia SPT", "2026-01-01", "card", "0", "", "", 5)
        bridafen.Jaldetia_ActivateSoftwareAsync("Jaldetia SPT", "2.0.0", "HID", "", 6)
        bridafen.Jaldetia_DeActivateSoftwareAsync("Jaldetia SPT", "KEY", "Example User", "pc", "Example Co", "HID", 7)
        bridafen.Jaldetia_CanLicenseBeActivatedAsync("Jaldetia SPT", "KEY", "Example User", "pc", "Example Co", "HID", 8)
        ' If fewer than eight completions reach Report within 20 seconds, only a message is
        ' printed. The method then returns normally.
        If Not done.Wait(20000) Then Console.WriteLine("timed out waiting for the Async calls")
    End Sub

    ''' <summary>
    ''' Reading e.Result in the handler throws when that call failed, before Report runs. That
    ''' completion therefore never signals, and Wait ends by timing out.
    ''' </summary>
    Private Sub Report(ByVal name As String, ByVal result As Object, ByVal done As System.Threading.CountdownEvent)
        Console.WriteLine(name & ": " & CStr(result))
        done.Signal()
    End Sub
End Module
