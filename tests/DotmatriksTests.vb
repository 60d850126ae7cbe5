Imports System.Drawing
Imports [Implements].My
Imports Xunit

''' <summary>
''' The dotmatriks control as the program's windows make it.
''' </summary>
Public Class DotmatriksTests

    <Fact>
    Sub StaticTextLightsItsGlyphsAndSizesTheControl()
        UI.Run(Sub()
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   board.txtSetHome.Text = "10"
                   board.btnSetHome.PerformClick()
                   Dim one = {New Point(2, 0), New Point(1, 1), New Point(2, 1), New Point(2, 2), New Point(2, 3), New Point(1, 4), New Point(2, 4), New Point(3, 4)}
                   Dim zero = {New Point(1, 0), New Point(2, 0), New Point(3, 0), New Point(0, 1), New Point(4, 1), New Point(0, 2), New Point(4, 2), New Point(0, 3), New Point(4, 3), New Point(1, 4), New Point(2, 4), New Point(3, 4)}
                   Dim expected = one.Concat(zero.Select(Function(cell) New Point(cell.X + 6, cell.Y)))
                   UI.WaitFor(Function() board.dotHome.Width <> 75)
                   Assert.Equal(New Size(165, 75), board.dotHome.Size)
                   Assert.True(Dots.Lit(board.dotHome).SetEquals(expected))
               End Sub)
    End Sub

    <Fact>
    Sub BlinkAlternatesTheTextWithAsManyBlanks()
        UI.Run(Sub()
                   MyProject.Forms.textDisplay = Nothing
                   Dim window = MyProject.Forms.textDisplay
                   window.Show()
                   Dim text = window.dmDate.TextShow
                   Dim seen As New List(Of String) From {text}
                   UI.WaitFor(Function()
                                  If seen.Last() <> window.dmDate.TextShow Then seen.Add(window.dmDate.TextShow)
                                  Return seen.Count = 4
                              End Function)
                   Assert.Equal({text, Space(text.Length), text, Space(text.Length)}, seen)
               End Sub)
    End Sub

    <Fact>
    Sub MoveLeftMovesTheLitDotsLeft()
        UI.Run(Sub()
                   MyProject.Forms.countDown = Nothing
                   Dim window = MyProject.Forms.countDown
                   window.Show()
                   window.Dotmatriks1.TextShow = "pbk"
                   Dots.AssertMovesLeft(window.Dotmatriks1)
               End Sub)
    End Sub

    <Fact>
    Sub InsertOneByOneShowsAGrowingPrefix()
        UI.Run(Sub()
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   board.dotWiner.TextShow = "Guest"
                   Dim seen As New List(Of String) From {"Guest"}
                   UI.WaitFor(Function()
                                  If seen.Last() <> board.dotWiner.TextShow Then seen.Add(board.dotWiner.TextShow)
                                  Return seen.Count = 7
                              End Function)
                   Assert.Equal({"Guest", "G    ", "Gu   ", "Gue  ", "Gues ", "Guest", "     "}, seen)
               End Sub)
    End Sub

    <Fact>
    Sub OutOneByOneLightsOneLetterFewerEachTick()
        UI.Run(Sub()
                   MyProject.Forms.countDown = Nothing
                   Dim window = MyProject.Forms.countDown
                   window.Show()
                   window.Dotmatriks1.Animation = dotmatriks.dotmatriks.animate.outOneByOne
                   Dots.AssertOutOneByOne(window.Dotmatriks1, 3)
               End Sub)
    End Sub
End Class
