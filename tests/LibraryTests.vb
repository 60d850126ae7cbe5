Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The other two versions of the control, DotMatrix and Component1, made and set as a caller would.
''' </summary>
Public Class LibraryTests
    ''' <summary>
    ''' Each theory below runs once for each type in this list, so both controls must pass the same
    ''' checks.
    ''' </summary>
    Public Shared ReadOnly Kinds As New TheoryData(Of Type) From {GetType(DotMatrix.DotMatrix), GetType(ClassLibrary1.Component1)}

    ''' <summary>
    ''' A shown window that holds one control of the kind, in normal style with the given text.
    ''' </summary>
    Private Shared Function Shown(kind As Type, text As String, animation As String) As Form
        ' The control is held as Object, so the property sets below are late bound. Enum.Parse
        ' takes the enum type from the property's current value, and an unknown name throws.
        Dim control As Object = Activator.CreateInstance(kind)
        control.SizeText = 10
        control.onColor = Color.Red
        control.offColor = Color.Silver
        control.StyleText = [Enum].Parse(control.StyleText.GetType(), "normal")
        control.TextShow = text
        control.Animation = [Enum].Parse(control.Animation.GetType(), animation)
        Dim window As New Form
        window.Controls.Add(control)
        ' Showing the window gives the control a handle and lets it paint, which Lit and the
        ' animation checks depend on.
        window.Show()
        Return window
    End Function

    <Theory>
    <MemberData(NameOf(Kinds))>
    Sub StaticTextLightsItsGlyphsAndSizesTheControl(kind As Type)
        UI.Run(Sub()
                   Using window = Shown(kind, "10", "none")
                       Dim control = window.Controls(0)
                       ' With SizeText 10, the text 10 spans columns 0 to 10 and rows 0 to 4 of
                       ' Ten. That is 11 by 5 cells of 10 pixels, so the size is 110 by 50.
                       UI.WaitFor(Function() control.Width = 110)
                       Assert.Equal(New Size(110, 50), control.Size)
                       Assert.True(Dots.Lit(control).SetEquals(Dots.Ten()))
                   End Using
               End Sub)
    End Sub

    <Theory>
    <MemberData(NameOf(Kinds))>
    Sub MoveLeftMovesTheLitDotsLeft(kind As Type)
        UI.Run(Sub()
                   Using window = Shown(kind, "ABC", "moveLeft")
                       Dots.AssertMoves(window.Controls(0), New Size(-1, 0))
                   End Using
               End Sub)
    End Sub

    <Theory>
    <MemberData(NameOf(Kinds))>
    Sub MoveUpMovesTheLitDotsUp(kind As Type)
        UI.Run(Sub()
                   ' moveUp should shift every lit dot one row up, which is the (0, -1) step.
                   Using window = Shown(kind, "ABC", "moveUp")
                       Dots.AssertMoves(window.Controls(0), New Size(0, -1))
                   End Using
               End Sub)
    End Sub

    <Theory>
    <MemberData(NameOf(Kinds))>
    Sub OutOneByOneLightsOneLetterFewerEachTick(kind As Type)
        UI.Run(Sub()
                   ' ABC lights three letters, so the count must run 3, 2, 1, 0.
                   Using window = Shown(kind, "ABC", "outOneByOne")
                       Dots.AssertOutOneByOne(window.Controls(0), 3)
                   End Using
               End Sub)
    End Sub

    <Theory>
    <MemberData(NameOf(Kinds))>
    Sub SwitchingAnimationStartsTheNewOneAfresh(kind As Type)
        UI.Run(Sub()
                   ' A one-letter text keeps the bounce limit of 5 that
                   ' AssertSwitchingStartsAfresh expects.
                   Using window = Shown(kind, "A", "none")
                       Dots.AssertSwitchingStartsAfresh(window.Controls(0))
                   End Using
               End Sub)
    End Sub
End Class
