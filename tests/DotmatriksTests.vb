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
                   ' Setting a My.Forms default instance to Nothing disposes it, so the next read
                   ' makes a fresh ScoreBoard and no state from an earlier test carries over.
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   board.txtSetHome.Text = "10"
                   board.btnSetHome.PerformClick()
                   ' The wait pumps messages for up to five seconds until the width is no longer
                   ' 75; its result is ignored, and the size check below decides.
                   UI.WaitFor(Function() board.dotHome.Width <> 75)
                   Assert.Equal(New Size(165, 75), board.dotHome.Size)
                   ' Set equality with Ten fails on any extra lit dot as well as on a missing one.
                   Assert.True(Dots.Lit(board.dotHome).SetEquals(Dots.Ten()))
               End Sub)
    End Sub

    <Fact>
    Sub BlinkAlternatesTheTextWithAsManyBlanks()
        UI.Run(Sub()
                   MyProject.Forms.textDisplay = Nothing
                   Dim window = MyProject.Forms.textDisplay
                   window.Show()
                   Dim text = window.dmDate.TextShow
                   ' Texts records only changes, so its four entries must be the text, a blank run
                   ' of the same length, and then the two again.
                   Assert.Equal({text, Space(text.Length), text, Space(text.Length)}, Dots.Texts(window.dmDate, 4))
               End Sub)
    End Sub

    <Fact>
    Sub MoveLeftMovesTheLitDotsLeft()
        UI.Run(Sub()
                   MyProject.Forms.countDown = Nothing
                   Dim window = MyProject.Forms.countDown
                   window.Show()
                   window.Dotmatriks1.TextShow = "pbk"
                   Dots.AssertMoves(window.Dotmatriks1, New Size(-1, 0))
               End Sub)
    End Sub

    <Fact>
    Sub InsertOneByOneShowsAGrowingPrefix()
        UI.Run(Sub()
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   board.dotWiner.TextShow = "Guest"
                   ' Seven changes are expected: the full name, prefixes padded with spaces to
                   ' five characters, the full name again and then a blank.
                   Assert.Equal({"Guest", "G    ", "Gu   ", "Gue  ", "Gues ", "Guest", "     "}, Dots.Texts(board.dotWiner, 7))
               End Sub)
    End Sub

    <Fact>
    Sub OutOneByOneLightsOneLetterFewerEachTick()
        UI.Run(Sub()
                   MyProject.Forms.countDown = Nothing
                   Dim window = MyProject.Forms.countDown
                   window.Show()
                   ' AssertOutOneByOne with 3 expects the lit letter count to fall 3, 2, 1, 0 on
                   ' successive frames, starting within the first three frames.
                   window.Dotmatriks1.Animation = dotmatriks.dotmatriks.animate.outOneByOne
                   Dots.AssertOutOneByOne(window.Dotmatriks1, 3)
               End Sub)
    End Sub

    <Fact>
    Sub SwitchingAnimationStartsTheNewOneAfresh()
        UI.Run(Sub()
                   MyProject.Forms.ScoreBoard = Nothing
                   Dim board = MyProject.Forms.ScoreBoard
                   board.Show()
                   ' dotTogo starts with the one-letter text 0, as the score board tests check,
                   ' and the bounce limit in AssertSwitchingStartsAfresh relies on a single
                   ' letter.
                   Dots.AssertSwitchingStartsAfresh(board.dotTogo)
               End Sub)
    End Sub
End Class
