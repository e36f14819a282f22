' Shared, program-wide state: licensing and activation values, customer details, update and
' maintenance information, folder and file names, and a few small types and enums. It also has two
' UI helpers. ShowMaintenanceNotice picks a maintenance message from a day count, records whether
' maintenance has expired, and shows it in a modal form. LoadGoogleEarth geocodes an address,
' builds a KML file from a template plus one placemark, and opens that file and its folder.
Imports System.IO
Imports System.Xml
Public Module GeneralDefinitions_Jaldetia

    Public strWebServerURL As String = "https://licensing.example/qlmlicenseserver/qlmservice.asmx"
    ''' <summary>
    ''' Appended as the key query parameter of the geocoder request in LoadGoogleEarth.
    ''' </summary>
    Private strGoogleEarthAPI As String = "YOUR_GOOGLE_API_KEY"
    Public clrBackColor As Color = Color.White

    ' Software activation 
    Public SoftwareName As String = "{undefined}"
    Public SoftwareGUID As String = "{undefined}"
    Public SoftwareActivationKey As String = "{undefined}"
    Public SoftwarePublicKey As String = "{undefined}"
    Public SoftwareDescription As String = "{undefined}"
    Public SoftwareLicense_Type As String = "{undefined}"
    Public SoftwareLicense_IsTrial As Boolean = False
    Public SoftwareVersion As String = "0.0.0.0"
    Public SoftwareLicense_DaysRemaining As Integer ' Output
    Public SoftwareLicense_TrialExpired As Boolean
    Public SoftwareLicense_WrongProductVersion As Boolean
    Public SoftwareProductID As Integer

    Public MajorVersion As Integer
    Public MinorVersion As Integer

    Public CustomerFullName As String
    Public CustomerCompany As String
    Public CustomerState As String
    Public CustomerCountry As String
    Public CustomerEmail As String

    Public Software_LatestVersion As String
    Public Software_ReleaseNotes As String
    Public Software_DownloadURL As String
    Friend PendingText As String
    Public Software_MaintenanceExpiry As Date
    Public Software_Maintenance_Expired As Boolean = False

    ' Folders, files and saved-setting names that the dialogs use. The paths are appended to
    ' Application.StartupPath, so each starts with a backslash.
    Public DATA_FOLDER As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
    ''' <summary>
    ''' Read once, when the module is first used, so it holds the startup folder of the running
    ''' executable.
    ''' </summary>
    Public INSTALL_FOLDER As String = Application.StartupPath
    Public HelpFilePath As String = "\help.chm"
    Public license_file As String = "\LicenseHelper.exe"
    Public DllDirectory As String = "\"
    Public C1Tools As String = "C1Tools"
    Public MainFrmTitle As String = "License Manager"
    Public License_HID As String = "HID"
    ''' <summary>
    ''' The message depends on the day count. For example, 10 gives "will expire in 10 days!" and
    ''' -99999 gives the fixed "is expired!" text, because that case is tested before the general
    ''' &lt;= 0 branch. The call also sets Software_Maintenance_Expired and blocks until the form is
    ''' closed.
    ''' </summary>
    Friend Sub ShowMaintenanceNotice(ByVal DaysToExpiry As Long, ByVal Customer As String)

        Dim frmMNT As New frmMaintenance
        ' Expired only when no days are left; 15 or more days show only the general notice text.
        Software_Maintenance_Expired = (DaysToExpiry <= 0)
        With frmMNT
            If DaysToExpiry > 0 And DaysToExpiry < 15 Then
                .lblMessage.Text = "Your 'Maintenance Plan' will expire in " & DaysToExpiry & " days!"
                Software_Maintenance_Expired = False
            ElseIf DaysToExpiry = -99999 Then
                .lblMessage.Text = "Your 'Maintenance Plan' is expired!"
            ElseIf DaysToExpiry <= 0 Then
                .lblMessage.Text = "Your 'Maintenance Plan' was expired "
                ' Example: -30 gives "was expired 30 days ago!", while -400 gives "more than a
                ' year ago!".
                If Math.Abs(DaysToExpiry) <= 365 Then
                    .lblMessage.Text += Math.Abs(DaysToExpiry) & " days ago!"
                Else
                    .lblMessage.Text += "more than a year ago!"
                End If
            End If
            .lblMessage.Text += vbCrLf & "Without a 'Maintenance Plan' you will not be able to upgrade to new versions, benefit from our support, and switch licenses to other computers."
            .lblVersion.Text = SoftwareVersion & vbCrLf & "Licensed to: " & Customer
            .ShowDialog()
        End With


    End Sub


    ''' <summary>
    ''' The template copy holds the start of the KML document, and the placemark string written
    ''' below supplies the closing Document and kml tags.
    ''' </summary>
    Sub LoadGoogleEarth(ByVal strPlacemark As String, ByVal strAddress As String, Optional ByVal sngEle As Single = 400, Optional ByVal sngTilt As Single = 30)

        If (strAddress = "") Or strPlacemark = "" Then MsgBox("Please enter the project title and address; then try again!", MsgBoxStyle.Information) : Exit Sub

        ' The same address always maps to the same file name, so the file from an earlier call is
        ' replaced. Commas and the characters a file name cannot hold become "_".
        Dim kmlFile As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & String.Join("_", strAddress.Split(",\/:*?""<>|".ToCharArray())) & ".kml"
        File.Copy(Application.StartupPath & "\GE_proj_base.nov", kmlFile, True) ' existing is overwritten
        ' Append mode makes the placemark follow the copied template content.
        Using sw As New StreamWriter(kmlFile, True)
            Dim lat, lon As Single
            Try
                Dim xml = New XmlDocument()
                Dim settings As New XmlReaderSettings()
                settings.DtdProcessing = DtdProcessing.Prohibit
                ' The address is URL-escaped. Because DTD processing is prohibited, a response
                ' carrying a DTD throws, and the outer Catch handles it.
                Using reader As XmlReader = XmlReader.Create(My.Settings.GeocoderURL & "?q='" & Uri.EscapeDataString(strAddress) & "'&output=xml&key=" & strGoogleEarthAPI, settings)
                    xml.Load(reader)
                End Using
                ' The first coordinates element has comma-separated text: field 0 is longitude and
                ' field 1 is latitude. If the element is absent, Item(0) is Nothing, the call
                ' throws, and the outer Catch reports it.
                lon = Val(xml.GetElementsByTagName("coordinates").Item(0).InnerText.Split(",")(0))
                lat = Val(xml.GetElementsByTagName("coordinates").Item(0).InnerText.Split(",")(1))
                Dim strKML As String
                ' Escape keeps markup characters in the name from breaking the XML. Invariant
                ' culture keeps the decimal point as "." whatever the user's locale.
                strKML = "<Placemark><name>" & System.Security.SecurityElement.Escape(strPlacemark) & "</name>" _
                        & "<visibility>1</visibility><styleUrl>#msn_donut</styleUrl><Point>" _
                        & "<coordinates>" & lon.ToString(Globalization.CultureInfo.InvariantCulture) & "," & lat.ToString(Globalization.CultureInfo.InvariantCulture) & ",0</coordinates></Point></Placemark>" _
                        & "</Document></kml>"
                sw.WriteLine(strKML)
                ' Closing here flushes the file and releases it before another program opens it.
                ' Disposing at End Using after Close has no further effect.
                sw.Close()

                Try
                    ' Opens the file with whatever program is associated with .kml, then opens the
                    ' application-data folder that contains it.
                    Process.Start(kmlFile) ' open file in google earth (requires Google Earth installation)
                    Process.Start(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Catch ex As Exception
                ' Reached when geocoding, parsing or writing fails. The .kml file then holds the
                ' template without the placemark.
                MsgBox("Project address is not accurate enough to get geographical coordinates!" & vbCrLf & ex.Message)
            End Try


        End Using


    End Sub


    ''' <summary>
    ''' Pairs a depth with the test value measured at that depth.
    ''' </summary>
    Public Structure stTestData
        Dim Depth As Single
        Dim TestValue As Single
    End Structure

    ' units
    Public Enum enUnitsSystem
        Metric = 1
        US_Customary = 2

    End Enum


    ''' <summary>
    ''' As in the other enums here, numbering starts at 1, so an unassigned variable of this type
    ''' (value 0) matches no member.
    ''' </summary>
    Public Enum enTestType
        SPT = 1
        BDT = 2
        Vs = 3
        CPT = 4
    End Enum

    ' new GINT subscription levels
    Public Enum iLOG_Subscriptions
        Lite = 1
        Pro_gINT = 2
        Enterprise = 3
        Enterprise_Plus = 4
    End Enum

End Module
