''' <summary>
''' Sets ScoreBoard's time from the typed number, starts ScoreBoard's timer, then closes this form.
''' </summary>
Public Class setBoard

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Call setTime()
    End Sub


    Private Sub setTime()
        Dim timeValue As Integer
        ' Val yields 0 for non-numeric text, and CInt rounds halves to even, so 2.5 becomes 2.
        timeValue = CInt(Val(txtTimer.Text))

        ScoreBoard.time = timeValue
        ScoreBoard.tmTimer.Enabled = True
        Me.Close()
    End Sub
End Class
