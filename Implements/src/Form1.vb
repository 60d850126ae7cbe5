' Acts as a menu: each of four button click handlers calls Show on a different display, passing no
' data to it.
Option Strict On
Option Explicit On

Public Class Form1

    ''' <summary>
    ''' The Handles clause binds this handler to btnScore's Click event, so the handler stops
    ''' running if that control is renamed or removed.
    ''' </summary>
    Private Sub btnScore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScore.Click
        ScoreBoard.Show()
    End Sub

    Private Sub btnCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click
        countDown.Show()
    End Sub

    Private Sub btnText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.Click
        textDisplay.Show()
    End Sub

    Private Sub btnTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTime.Click
        timeDisplay.Show()
    End Sub
End Class
