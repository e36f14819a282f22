Imports System.IO
Imports System.Drawing.Imaging

''' <summary>
''' Helpers shared by the dialogs: opening addresses, preparing grids for saving and turning
''' charts into images.
''' </summary>
Public Class Project

    ''' <summary>
    ''' The dialogs create a Project only for its chart images; the flag changes nothing here.
    ''' </summary>
    Public Sub New(ByVal blnOpen As Boolean)
    End Sub

    ''' <summary>
    ''' Opens the address in the default browser. An address without a scheme, such as
    ''' "www.example.com", gets "http://" in front.
    ''' </summary>
    Public Shared Sub Navigate2(ByVal url As String)
        If Not url.Contains("://") Then url = "http://" & url
        Process.Start(url)
    End Sub

    ''' <summary>
    ''' Empties every cell that holds an infinite number, so the grid can be saved.
    ''' </summary>
    Public Shared Sub RemoveInfinity(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid)
        For r As Integer = 0 To grid.Rows.Count - 1
            For c As Integer = 0 To grid.Cols.Count - 1
                Dim v As Object = grid.GetData(r, c)
                If (TypeOf v Is Double AndAlso Double.IsInfinity(CDbl(v))) OrElse (TypeOf v Is Single AndAlso Single.IsInfinity(CSng(v))) Then
                    grid.SetData(r, c, Nothing)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns the chart drawn at scale times its size. With transparent set, the chart's back
    ''' colour becomes transparent.
    ''' </summary>
    Public Function GenerateImageFromChart(ByVal chart As C1.Win.C1Chart.C1Chart, ByVal scale As Single, ByVal transparent As Boolean) As Image
        Dim ms As New MemoryStream
        chart.SaveImage(ms, ImageFormat.Png, New Size(CInt(chart.Width * scale), CInt(chart.Height * scale)))
        ms.Position = 0
        Dim bmp As New Bitmap(ms)
        If transparent Then bmp.MakeTransparent(chart.BackColor)
        Return bmp
    End Function
End Class
