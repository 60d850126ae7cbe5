''' <summary>
''' Shows today's date in dmDate when the form loads.
''' </summary>
Public Class textDisplay

    Private Sub textDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As Date = Date.Now

        ' Day and month are not zero-padded, so this gives 5/3 rather than 05/03.
        Dim sdt As String = dt.Day & "/" & dt.Month & "/" & dt.Year

        dmDate.TextShow = sdt
    End Sub
End Class
