Public Class ScoreBoard
    Dim home As Integer = 0
    Dim guest As Integer = 0
    Public time As Integer
    Private Sub btnSet_Click(sender As Object, e As EventArgs) Handles btnSet.Click
        setBoard.Show()
    End Sub

    Private Sub btnSetHome_Click(sender As Object, e As EventArgs) Handles btnSetHome.Click
        homescore()
    End Sub
    Private Sub homescore()
        ' Val reads only a leading number, so empty or non-numeric text adds 0.
        Dim score As Integer = Val(txtSetHome.Text)
        home += score
        dotHome.TextShow = home
        txtSetHome.Text = ""
    End Sub
    Private Sub btnSetGuest_Click(sender As Object, e As EventArgs) Handles btnSetGuest.Click
        guestScore()
    End Sub
    Private Sub guestScore()
        Dim scores As Integer = Val(txtSetGuest.Text)
        guest += scores
        dotGuest.TextShow = guest
        txtSetGuest.Text = ""
    End Sub

    Private Sub ScoreBoard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This local String hides the public time field, which stays unchanged here.
        Dim time As String = Format(Date.Now(), "HH:mm")
        dotHome.TextShow = "0"
        dotGuest.TextShow = "0"
        dotTogo.TextShow = "0"
        dotTime.TextShow = time
        tmTimer.Enabled = False
        gbFinish.Visible = False
    End Sub

    Private Sub tmTimer_Tick(sender As Object, e As EventArgs) Handles tmTimer.Tick
        ' Shown before decrementing, so starting from 3 the board shows 3, 2, 1, then the finish
        ' panel appears when time reaches 0; starting from 0 or less it ends at the first tick.
        dotTogo.TextShow = time
        time = time - 1
        If time <= 0 Then
            ' A tie takes the Else branch and shows a draw. The check reads the displayed scores,
            ' not the home and guest fields.
            If Val(dotGuest.TextShow) > Val(dotHome.TextShow) Then
                tmTimer.Stop()
                dotWiner.TextShow = "Guest"
                gbScore.Visible = False
                gbFinish.Visible = True

            Else
                tmTimer.Stop()
                dotWiner.TextShow = If(Val(dotHome.TextShow) > Val(dotGuest.TextShow), "Home", "Draw")
                gbScore.Visible = False
                gbFinish.Visible = True
            End If
        End If
    End Sub
End Class
