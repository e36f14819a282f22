Imports System.Threading

''' <summary>The update check, the web-service clients and the placemark, against stubs/Server.</summary>
Public Class ServiceTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' xUnit creates one ServerFixture for this class and passes it to each test, so the tests
    ''' share one stub server.
    ''' </summary>
    Private ReadOnly server As ServerFixture

    Public Sub New(ByVal fixture As ServerFixture)
        server = fixture
    End Sub

    <Fact>
    Public Sub UpdatesShowsTheNewerVersionAndClosesWhenCurrent()
        ' 2.0.0 is older than the stub's 2.1.0, so no dialog opens and the form shows the newer
        ' version.
        Using f As New frmUpdates With {.tmp_mySoftware = "Jaldetia SPT", .tmp_Version = "2.0.0"}
            Assert.Empty(Answering(Sub() f.Show()))
            Assert.Equal("2.1.0", f.lblLastVer.Text)
            Assert.NotEqual("", f.lblNotes.Text)
            Assert.True(f.lnkDownload.Visible)
        End Using
        ' At the current version exactly one message reports it, and the form closes itself.
        Using f As New frmUpdates With {.tmp_mySoftware = "Jaldetia SPT", .tmp_Version = "2.1.0"}
            Dim said = Answering(Sub() f.Show())
            Assert.Contains("Is already updated", said.Single())
            Assert.True(f.IsDisposed)
        End Using
        ' An unknown software name yields a single message starting "Error: ".
        Using f As New frmUpdates With {.tmp_mySoftware = "No Such Software", .tmp_Version = "1.0"}
            Assert.StartsWith("Error: ", Answering(Sub() f.Show()).Single())
        End Using
    End Sub

    <Fact>
    Public Sub ProxiesRoundTripBlockingAndAsync()
        Dim belrilin As New com.belrilin.www.BelrilinVerifier
        ' The stub's reply is pipe-separated, with the status first and then the latest version.
        Assert.StartsWith("OK|2.1.0|", belrilin.Jaldetia_CheckUpdates("Jaldetia SPT", "2.0.0"))
        Assert.Contains("Hello", belrilin.SendMessage("user@example.com", "Example User", "Hello", "body", "", ""))
        Dim cell As String = "cell-1"
        ' The call returns False, and the last argument is checked to come back unchanged.
        Assert.False(belrilin.RegisterPackage("Jaldetia SPT", "2.0", "User", "u@example.com", "C", "S", "MAC", cell))
        Assert.Equal("cell-1", cell)

        Dim bridafen As New com.bridafen.www.BelrilinVerifier
        ' The completion handler writes these, and the test reads them only after done is set,
        ' which orders the two.
        Dim result As String = Nothing, state As Object = Nothing
        Dim done As New ManualResetEventSlim
        AddHandler bridafen.Jaldetia_CheckUpdatesCompleted, Sub(s, e)
                                                                result = e.Result : state = e.UserState : done.Set()
                                                            End Sub
        bridafen.Jaldetia_CheckUpdatesAsync("Jaldetia SPT", "2.1.0", "call-1")
        ' Waits at most ten seconds, so a missing reply fails the test instead of hanging it.
        Assert.True(done.Wait(10000))
        Assert.Equal("NA", result)
        ' The UserState given to the async call comes back unchanged in the event.
        Assert.Equal("call-1", state)
    End Sub

    <Fact>
    Public Sub LicenceOperationsAlwaysRefuse()
        ' Every licence call to the stub gives False or a reply starting "Refused".
        Dim p As New com.bridafen.www.BelrilinVerifier
        Assert.False(p.Jaldetia_ActivateSoftware("Jaldetia SPT", "2.0", "HID", "data"))
        Assert.False(p.SendOrder("HID", "n", "c", "e", "w", "h", "s", "d", "m", "1", "r", "x"))
        Assert.StartsWith("Refused", p.VerPack("Jaldetia SPT", "2.0", "en", "c", "serial", "co", 1, True))
        Assert.StartsWith("Refused", p.Jaldetia_DeActivateSoftware("Jaldetia SPT", "KEY", "n", "pc", "co", "HID"))
        Assert.StartsWith("Refused", p.Jaldetia_CanLicenseBeActivated("Jaldetia SPT", "KEY", "n", "pc", "co", "HID"))
    End Sub

    <Fact>
    Public Sub GoogleEarthWritesThePlacemarkAndRefusesABlankAddress()
        ' Under the test host, Application.StartupPath is the host's folder: the template goes there.
        Dim template As String = Path.Combine(Application.StartupPath, "GE_proj_base.nov")
        ' Copied only when missing, so later runs reuse it.
        If Not File.Exists(template) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GE_proj_base.nov"), template)
        Dim address As String = "Via Roma 1, Milano"
        ' Commas become underscores, so "Via Roma 1, Milano" gives "Via Roma 1_ Milano.kml"; the
        ' file accesses below swap "\" for "/".
        Dim kml As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & address.Replace(",", "_") & ".kml"
        If File.Exists(kml.Replace("\", "/")) Then File.Delete(kml.Replace("\", "/"))
        Answering(Sub() LoadGoogleEarth("Site A", address))
        Dim text As String = File.ReadAllText(kml.Replace("\", "/"))
        Assert.Contains("<Placemark><name>Site A</name>", text)
        Assert.Contains("<coordinates>9.19,45.4642,0</coordinates>", text)
        Assert.EndsWith("</Document></kml>", text.TrimEnd())

        ' A title with "&", an address with "/" and a culture with decimal commas still give a
        ' well-formed file beside the others, with the coordinates in invariant form.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE writes decimals with commas; the Finally restores the thread's culture even if the
        ' call throws.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Answering(Sub() LoadGoogleEarth("Smith & Sons", "Corso Como 10/A, Milano"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Dim placemark As New Xml.XmlDocument
        ' "/" and "," both become "_", giving "Corso Como 10_A_ Milano.kml"; XmlDocument.Load
        ' throws on malformed XML, so loading it proves the "&" was escaped.
        placemark.Load(Path.Combine(Path.GetDirectoryName(kml.Replace("\", "/")), "Corso Como 10_A_ Milano.kml"))
        ' The placemark's name is the second name element in the file.
        Assert.Equal("Smith & Sons", placemark.GetElementsByTagName("name").Item(1).InnerText)
        ' Longitude comes first, written with dots despite the German culture.
        Assert.Equal("9.188,45.482,0", placemark.GetElementsByTagName("coordinates").Item(0).InnerText)

        ' The stub's answer for "Nowhere 99" is reported as not accurate enough, in one message.
        Assert.Contains("not accurate enough", Answering(Sub() LoadGoogleEarth("Site B", "Nowhere 99")).Single())
        Assert.StartsWith("Please enter the project title and address", Answering(Sub() LoadGoogleEarth("Site C", "")).Single())
    End Sub
End Class
