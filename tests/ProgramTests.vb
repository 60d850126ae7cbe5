Imports System.Globalization
Imports System.Windows.Forms
Imports [Implements].My
Imports Xunit

''' <summary>
''' The program's jobs, through the My.Forms default instances that the menu's buttons open.
''' </summary>
Public Class ProgramTests
    ''' <summary>
    ''' Day and month have no leading zeros, so day 5 of month 3 reads 5/3/ followed by the year.
    ''' The invariant culture makes the separator a slash. The value is computed once, when the
    ''' class loads.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Now.ToString("d/M/yyyy", CultureInfo.InvariantCulture)

    <Fact>
    Sub MenuButtonsOpenTheirWindowsAndTheMenuStaysOpen()
        UI.Run(Sub()
                   ' The four windows are reset so that each button has to open a fresh form; the
                   ' menu itself is reused.
                   MyProject.Forms.ScoreBoard = Nothing
                   MyProject.Forms.countDown = Nothing
                   MyProject.Forms.textDisplay = Nothing
                   MyProject.Forms.timeDisplay = Nothing
                   Dim menu = MyProject.Forms.Form1
                   menu.Show()
                   ' Each value reads the default instance only when it is called, after the
                   ' click, so it sees the form that the click opened.
                   Dim windows As New Dictionary(Of Button, Func(Of Form)) From {
                       {menu.btnScore, Function() MyProject.Forms.ScoreBoard},
                       {menu.btnCount, Function() MyProject.Forms.countDown},
                       {menu.btnText, Function() MyProject.Forms.textDisplay},
                       {menu.btnTime, Function() MyProject.Forms.timeDisplay}}
                   For Each button In windows.Keys
                       button.PerformClick()
                       ' The button's caption is the failure message, so it names the window that
                       ' did not appear.
                       Assert.True(UI.WaitFor(Function() windows(button)().Visible), button.Text)
                   Next
                   Assert.True(menu.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub ScoreBoardStartsAtZeroAndAddsTheTypedPoints()
        UI.Run(Sub()
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   Assert.Equal({"0", "0", "0"}, {board.dotHome.TextShow, board.dotTogo.TextShow, board.dotGuest.TextShow})
                   Assert.Matches("^\d\d:\d\d$", board.dotTime.TextShow)
                   ' Home gets 3 and then 4, giving 7; the empty entry must leave the score
                   ' unchanged.
                   For Each points In {"3", "4", ""}
                       board.txtSetHome.Text = points
                       board.btnSetHome.PerformClick()
                   Next
                   board.txtSetGuest.Text = "5"
                   board.btnSetGuest.PerformClick()
                   ' The second click finds the box cleared by the first, so the guest score stays
                   ' at 5 rather than 10.
                   board.btnSetGuest.PerformClick()
                   Assert.Equal("7", board.dotHome.TextShow)
                   Assert.Equal("5", board.dotGuest.TextShow)
                   Assert.Equal("", board.txtSetGuest.Text)
               End Sub)
    End Sub

    <Theory>
    <InlineData("3", "5", "Guest")>
    <InlineData("5", "3", "Home")>
    <InlineData("4", "4", "Draw")>
    Sub SetBoardStartsTheCountdownThatNamesTheWinner(home As String, guest As String, winner As String)
        UI.Run(Sub()
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   board.txtSetHome.Text = home
                   board.btnSetHome.PerformClick()
                   board.txtSetGuest.Text = guest
                   board.btnSetGuest.PerformClick()
                   board.btnSet.PerformClick()
                   Dim dialog = MyProject.Forms.setBoard
                   Assert.True(dialog.Visible)
                   dialog.txtTimer.Text = "2"
                   ' This time is taken just before Start, so the range check below measures the
                   ' whole countdown.
                   Dim started = Date.Now
                   dialog.btnStart.PerformClick()
                   Assert.False(dialog.Visible)
                   ' The countdown shows 2 first, and the score group stays visible while it runs.
                   Assert.True(UI.WaitFor(Function() board.dotTogo.TextShow = "2"))
                   Assert.True(board.gbScore.Visible)
                   Assert.True(UI.WaitFor(Function() board.gbFinish.Visible))
                   ' When the finish group appears, the count reads 1 and between 1.5 and 4
                   ' seconds have passed since Start.
                   Assert.Equal("1", board.dotTogo.TextShow)
                   Assert.InRange((Date.Now - started).TotalSeconds, 1.5, 4)
                   Assert.False(board.gbScore.Visible)
                   ' The wait lets the display settle on the name; its result is ignored, and the
                   ' assertion decides.
                   UI.WaitFor(Function() board.dotWiner.TextShow = winner)
                   Assert.Equal(winner, board.dotWiner.TextShow)
               End Sub)
    End Sub

    <Fact>
    Sub SetBoardWithNoCountEndsTheGameAtTheFirstTick()
        UI.Run(Sub()
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   board.btnSet.PerformClick()
                   ' An empty count should end the game on the first tick, so the finish group
                   ' must show within three seconds.
                   MyProject.Forms.setBoard.txtTimer.Text = ""
                   MyProject.Forms.setBoard.btnStart.PerformClick()
                   Assert.True(UI.WaitFor(Function() board.gbFinish.Visible, 3))
               End Sub)
    End Sub

    <Fact>
    Sub TextDisplayShowsTheDateUnpadded()
        UI.Run(Sub()
                   MyProject.Forms.textDisplay = Nothing
                   Dim window = MyProject.Forms.textDisplay
                   window.Show()
                   ' The date is polled because the window may set it only after showing, in the
                   ' unpadded d/M/yyyy form.
                   UI.WaitFor(Function() window.dmDate.TextShow = Today)
                   Assert.Equal(Today, window.dmDate.TextShow)
               End Sub)
    End Sub

    <Fact>
    Sub TimeDisplayShowsTheClockAfterTheFirstTickAndTheDate()
        UI.Run(Sub()
                   MyProject.Forms.timeDisplay = Nothing
                   Dim window = MyProject.Forms.timeDisplay
                   window.Show()
                   ' In a Like pattern each # matches one digit, so the wait lasts until the clock
                   ' reads hh:mm:ss, for up to three seconds.
                   UI.WaitFor(Function() window.dmTime.TextShow Like "##:##:##", 3)
                   Assert.Matches("^\d\d:\d\d:\d\d$", window.dmTime.TextShow)
                   UI.WaitFor(Function() window.dmDate.TextShow = Today)
                   Assert.Equal(Today, window.dmDate.TextShow)
               End Sub)
    End Sub
End Class
