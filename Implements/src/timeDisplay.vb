''' <summary>
''' Shows the date once at load, then refreshes dmTime with the 24-hour clock time on each tmTime
''' tick.
''' </summary>
Public Class timeDisplay

    Private Sub timeDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load does not fill dmTime, so it stays blank until the first tick.
        tmTime.Start()

        Dim dt As Date = Date.Now

        Dim sdt As String = dt.Day & "/" & dt.Month & "/" & dt.Year

        dmDate.TextShow = sdt
    End Sub

    Private Sub tmTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmTime.Tick
        Dim val As String
        val = Format(Date.Now, "HH:mm:ss")

        dmTime.TextShow = val
    End Sub
End Class
