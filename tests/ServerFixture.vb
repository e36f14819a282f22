Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Starts stubs/Server on a free localhost port, points the library's settings at it, and stops
''' it afterwards.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    ''' <summary>
    ''' The stub server process, killed in Dispose if it is still running.
    ''' </summary>
    Private ReadOnly server As Process
    Public ReadOnly BaseUrl As String

    Public Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test output folder until one holds BelbeVan.slnx; that folder is the
        ' base for the stub's path.
        Do Until File.Exists(Path.Combine(root, "BelbeVan.slnx"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim port As Integer = FreePort()
        BaseUrl = "http://localhost:" & port & "/"
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(root, "stubs/Server/bin/Debug/net48/BelbeVan.StubServer.exe") & """ " & port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the stub prints its first line, which must start with "listening", so no
        ' test calls the stub before it listens.
        Dim line As String = server.StandardOutput.ReadLine()
        If line Is Nothing OrElse Not line.StartsWith("listening") Then Throw New InvalidOperationException("stub server did not start: " & line)
        ' Rewrites the shared default settings, so clients built afterwards reach the stub.
        With BelbeVan.My.MySettings.Default
            .Item("BelbeVan_com_bridafen_www_BelrilinVerifier") = BaseUrl & "BelrilinVerifier.asmx"
            .Item("BelbeVan_com_gallarasoftware_www_BelrilinVerifier") = BaseUrl & "BelrilinVerifier.asmx"
            .Item("GeocoderURL") = BaseUrl & "maps/geo"
        End With
    End Sub

    ''' <summary>A localhost port that nothing listens on.</summary>
    Public Shared Function FreePort() As Integer
        ' Port 0 lets the system pick an unused port.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not server.HasExited Then server.Kill()
        server.Dispose()
    End Sub
End Class
