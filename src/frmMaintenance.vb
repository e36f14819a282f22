''' <summary>
''' The maintenance notice that ShowMaintenanceNotice fills and shows.
''' </summary>
Friend Class frmMaintenance

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
