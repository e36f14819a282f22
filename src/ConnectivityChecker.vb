Imports System.Net

''' <summary>
''' Tells whether a server answers, with one HTTP request and a short timeout.
''' </summary>
Public Class ConnectivityChecker

    Public Function CreatePinger() As Pinger
        Return New Pinger
    End Function

    Public Class Pinger
        Private Const Timeout As Integer = 5000

        ''' <summary>
        ''' Sends one GET to url. pStart is set to when the request started and strPing to what
        ''' came back (the status or the error). True when the server answered at all, even with an
        ''' error status.
        ''' </summary>
        Public Function PingEx(ByVal url As String, ByRef strPing As String, ByRef pStart As DateTime) As Boolean
            pStart = DateTime.Now
            Try
                Dim req As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                req.Timeout = Timeout
                req.ReadWriteTimeout = Timeout
                Using resp As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
                    strPing = CInt(resp.StatusCode) & " " & resp.StatusDescription
                End Using
                Return True
            Catch ex As WebException When ex.Response IsNot Nothing
                strPing = ex.Message
                ex.Response.Close()
                Return True
            Catch ex As Exception
                strPing = ex.Message
                Return False
            End Try
        End Function
    End Class
End Class
