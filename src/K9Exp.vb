''' <summary>
''' Each K9 of the signed-in user with the count and hours of its training and deployment
''' records (a record without an end counts no hours).
''' </summary>
Public Class K9Exp

    Private Sub K9Exp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FillGrid(dgvExp, 1, "SELECT K9_ID, K9_Name AS K9," &
                     " (SELECT COUNT(*) FROM Training t WHERE t.K9_ID = K9.K9_ID) AS [Training records]," &
                     " (SELECT ROUND(IFNULL(SUM(julianday(Tng_End) - julianday(Tng_Start)), 0) * 24, 2) FROM Training t WHERE t.K9_ID = K9.K9_ID) AS [Training hours]," &
                     " (SELECT COUNT(*) FROM Usage u WHERE u.K9_ID = K9.K9_ID) AS [Deployment records]," &
                     " (SELECT ROUND(IFNULL(SUM(julianday(Use_End) - julianday(Use_Start)), 0) * 24, 2) FROM Usage u WHERE u.K9_ID = K9.K9_ID) AS [Deployment hours]" &
                     " FROM K9 WHERE User_ID = @p0 ORDER BY K9_Name", CInt(strUser(14)))
        Catch ex As Exception
            Logger.LogError(ex)
            MessageBox.Show("An error has occurred: " & ex.Message, "K95", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
