' Draws text as a grid of round dots on a Label-derived control and animates it with timers.
' OnPaint looks up a 5 by 5 glyph for each character of iText, paints a fixed grid of off dots,
' then paints the lit dots shifted by _iLoc in a flat or gradient style, and resizes the control
' when iAuto is set. Setting Animation goes through setAnimation, which calls none to stop every
' timer and restore the text before it starts a single timer. Each tick handler changes shared
' state (iText, counter, counterout or _iLoc) and then invalidates, so all drawing happens in
' OnPaint. TextShow stores the full text in words, and the blink and insert ticks rebuild iText
' from it.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Public Class Component1
    Inherits Label

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' One character's dot grid, indexed dot(column, row). OnPaint sizes it 6 by 6, and the glyphs
    ''' light only columns and rows 0 to 4, so column 5 stays off and serves as the gap before the
    ''' next character.
    ''' </summary>
    Public Structure tMatrix
        Dim dot(,) As Boolean
    End Structure

    ''' <summary>
    ''' Chooses the running timer through setAnimation. none, the default 0, runs no timer, and each
    ''' other value starts exactly one.
    ''' </summary>
    Public Enum animate
        none = 0
        blink
        moveLeftRight
        moveLeft
        moveRight
        moveUp
        moveBottom
        insertOneByOne
        outOneByOne
    End Enum

    ''' <summary>
    ''' gradient is 0, so a _style that was never set paints lit dots with the shadow-color gradient
    ''' rather than with onColor.
    ''' </summary>
    Public Enum style
        gradient = 0
        normal
    End Enum
    ''' <summary>
    ''' Direction for timerLeftRight_Tick: 0 makes counter rise and 1 makes it fall. none does not
    ''' reset it.
    ''' </summary>
    Private tanda As Integer = 0

    Private _style As style
    ''' <summary>
    ''' Every property setter here calls Invalidate, so a change made in the designer or at run time
    ''' repaints at once.
    ''' </summary>
    <Category("Dot Matrix")>
    <Description("Text Style")>
    Public Property StyleText() As style
        Get
            Return _style
        End Get
        Set(ByVal value As style)
            _style = value
            Me.Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' Lit dots use _onColor in normal style and the two shadow colors in gradient style, and
    ''' _offColor fills the background grid. _offShadowColor is only the end color of that gradient
    ''' and is never used for unlit dots.
    ''' </summary>
    Private _offColor, _onColor, _onShadowColor, _offShadowColor As Drawing.Color
    ''' <summary>
    ''' Dot diameter in pixels, and together with initX the pitch between lit dots. At its default
    ''' of 0 every dot has no size.
    ''' </summary>
    Private _size As Integer

    ''' <summary>
    ''' The string that is actually painted. The animations overwrite it with padded or blank copies
    ''' of words, and each copy keeps the length of words.
    ''' </summary>
    Private iText As String

    Private iAnimation As animate
    <Description("Text Animation")>
    <Category("Dot Matrix")>
    Public Property Animation() As animate
        Get
            Return iAnimation
        End Get
        Set(ByVal value As animate)
            iAnimation = value
            ' setAnimation runs before the repaint, so the frame shows the state none resets to,
            ' with the text restored and the offset zeroed.
            setAnimation(value)
            Me.Invalidate()
        End Set
    End Property

    <Description("Active color")>
    <Category("Dot Matrix")>
    Public Property onColor() As Color
        Get
            Return _onColor
        End Get
        Set(ByVal value As Color)
            _onColor = value
            Me.Invalidate()
        End Set
    End Property
    <Category("Dot Matrix")>
    <Description("Inactive color")>
    Public Property offColor() As Color
        Get
            Return _offColor
        End Get
        Set(ByVal value As Color)
            _offColor = value
            Me.Invalidate()
        End Set
    End Property

    <Description("Active shadow color")>
    <Category("Dot Matrix")>
    Public Property onShadowColor() As Color
        Get
            Return _onShadowColor
        End Get
        Set(ByVal value As Color)
            _onShadowColor = value
            Me.Invalidate()
        End Set
    End Property

    <Description("Inactive shadow color")>
    <Category("Dot Matrix")>
    Public Property offShadowColor() As Color
        Get
            Return _offShadowColor
        End Get
        Set(ByVal value As Color)
            _offShadowColor = value
            Me.Invalidate()
        End Set
    End Property

    <Category("Dot Matrix")>
    <Description("Inactive shadow color")>
    Public Property SizeText() As Integer
        Get
            Return _size
        End Get
        Set(ByVal value As Integer)
            _size = value
            Me.Invalidate()
        End Set
    End Property

    <Category("Dot Matrix")>
    <Description("Inactive shadow color")>
    Public Property TextShow() As String
        Get
            Return iText
        End Get
        Set(ByVal value As String)
            ' words keeps the full text, and the animation timers rebuild iText from it. counter
            ' is shared by every tick handler and restarts from 0 here, and counterout restarts
            ' from the last character.
            iText = value
            words = iText
            counter = 0
            counterout = iText.Length - 1
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Extra spacing added to _size in the lit-dot pitch and in the auto size. The off-dot grid is
    ''' spaced by _size alone.
    ''' </summary>
    Dim initX As Integer

    ''' <summary>
    ''' When True, OnPaint resizes the control to fit the text. It starts False, so no resizing
    ''' happens until Animation is first assigned. none sets it, and the moving ticks clear it so
    ''' the size stays fixed while the text shifts.
    ''' </summary>
    Private iAuto As Boolean
    ''' <summary>
    ''' Offset of the lit text in dot pitches, with columns in X and rows in Y. The moving timers
    ''' set it and none zeroes it.
    ''' </summary>
    Dim _iLoc As Point

    ''' <summary>
    ''' Step count shared by all tick handlers. Its meaning depends on the running timer: the blink
    ''' phase, the number of revealed characters, or a column or row offset.
    ''' </summary>
    Dim counter As Integer

    Dim words As String
    Dim onCol As Color

    Dim onShaCol As Color

    ''' <summary>
    ''' Index of the last character OnPaint lights while timerOutOneByOne runs, where -1 lights
    ''' none. none leaves it unchanged; TextShow and the wrap in the tick reset it.
    ''' </summary>
    Dim counterout As Integer
    ''' <summary>
    ''' Holds counter at the moment timerLeft or timerRight wraps, so the negative restart value can
    ''' be computed from it.
    ''' </summary>
    Dim tampung As Integer

    ''' <summary>
    ''' Paints in three passes over data rebuilt on every call: it builds glyph grids from iText,
    ''' draws the off-dot background, then draws the lit dots. It expects iText to hold a string,
    ''' because its Length is read first.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        ' Antialiasing keeps the small ellipses round at any _size.
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' One grid per character. Empty text gives an empty array, and the drawing loops then do
        ' nothing.
        Dim dotM(iText.Length - 1) As tMatrix
        Dim sText() As Char = iText.ToCharArray

        Dim cellCols, cellRows As Integer
        Dim i, j, k, m As Integer

        Dim X, Y, coorX, coorY As Integer
        Dim lw As Integer
        Dim iheight As Integer

        Dim iwidth As Integer

        Dim onBrush As SolidBrush
        Dim iB As Drawing2D.LinearGradientBrush

        ' ReDim with upper bound 5 gives a 6 by 6 array that is already all False, and the loop
        ' then clears the 5 by 5 glyph area again.
        For R As Integer = 0 To dotM.GetLength(0) - 1
            ReDim dotM(R).dot(5, 5)

            For col As Integer = 0 To 4
                For row As Integer = 0 To 4
                    dotM(R).dot(col, row) = False
                Next
            Next

        Next

        ' LCase lets upper and lower case share one glyph. A character with no Case, such as a
        ' space, keeps an all-off grid, which blink and insert rely on to blank a cell while
        ' keeping its place.
        For i = 0 To sText.Length - 1

            Select Case LCase(sText(i))
                ' The first index is the column from the left and the second is the row from the
                ' top, so row 0 of this glyph lights columns 1, 2 and 3.
                Case "a" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(4, 4) = True
                Case "b" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "c" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True : dotM(i).dot(4, 4) = True
                Case "d" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "e" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True : dotM(i).dot(4, 4) = True
                Case "f" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(0, 4) = True
                Case "g" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "h" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(4, 4) = True
                Case "i" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(2, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True : dotM(i).dot(4, 4) = True
                Case "j" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True
                Case "k" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(4, 4) = True
                Case "l" : dotM(i).dot(0, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True : dotM(i).dot(4, 4) = True
                Case "m" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(1, 1) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(4, 4) = True
                Case "n" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(1, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(4, 4) = True
                ' The letter o and the digit zero share one glyph.
                Case "o", "0" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "p" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(0, 4) = True
                Case "q" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(4, 4) = True
                Case "r" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(4, 4) = True
                Case "s" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "t" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(2, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(2, 4) = True
                Case "u" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "v" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(2, 4) = True
                Case "w" : dotM(i).dot(0, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(2, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(3, 4) = True
                Case "x" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(1, 1) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(4, 4) = True
                Case "y" : dotM(i).dot(0, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(1, 1) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(2, 4) = True
                Case "z" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True : dotM(i).dot(4, 4) = True
                Case "1" : dotM(i).dot(2, 0) = True : dotM(i).dot(1, 1) = True : dotM(i).dot(2, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "2" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True : dotM(i).dot(4, 4) = True
                Case "3" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "4" : dotM(i).dot(0, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(3, 3) = True : dotM(i).dot(3, 4) = True
                Case "5" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "6" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "7" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(4, 0) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(2, 4) = True
                Case "8" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case "9" : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(3, 0) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(4, 1) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(4, 2) = True : dotM(i).dot(4, 3) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(3, 4) = True
                Case ":" : dotM(i).dot(2, 1) = True : dotM(i).dot(2, 3) = True
                Case "." : dotM(i).dot(2, 4) = True
                Case "/" : dotM(i).dot(4, 0) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(0, 4) = True
                Case "," : dotM(i).dot(2, 2) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(1, 4) = True
                Case "-" : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True
                Case "=" : dotM(i).dot(0, 1) = True : dotM(i).dot(1, 1) = True : dotM(i).dot(2, 1) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(0, 3) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(2, 3) = True : dotM(i).dot(3, 3) = True
                Case "[" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 0) = True : dotM(i).dot(2, 0) = True : dotM(i).dot(0, 4) = True : dotM(i).dot(1, 4) = True : dotM(i).dot(2, 4) = True : dotM(i).dot(0, 1) = True : dotM(i).dot(0, 2) = True : dotM(i).dot(0, 3) = True
                Case ">" : dotM(i).dot(0, 0) = True : dotM(i).dot(1, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(0, 4) = True
                Case "+" : dotM(i).dot(2, 1) = True : dotM(i).dot(1, 2) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(3, 2) = True : dotM(i).dot(2, 3) = True
                Case "*" : dotM(i).dot(1, 1) = True : dotM(i).dot(3, 1) = True : dotM(i).dot(2, 2) = True : dotM(i).dot(1, 3) = True : dotM(i).dot(3, 3) = True
            End Select
        Next

        ' The background grid is drawn at pitch _size and ignores _iLoc, so it stays still while
        ' the lit text moves over it.
        For i = 0 To sText.Length - 1
            cellRows = 5
            cellCols = 5

            m = i * (5 * _size)
            ' For n characters, pass i covers columns 5i to 5i+4+(n-1). The passes overlap and
            ' together span columns 0 to 6n-2, which for n = 3 is columns 0 to 16.
            For j = 0 To cellCols - 1 + sText.Length - 1

                coorX = m + (j * _size)
                For k = 0 To cellRows - 1

                    coorY = 0 + (k * _size)
                    ' A new brush is made and disposed for each background dot.
                    Using offBrush As New SolidBrush(_offColor)
                        g.FillEllipse(offBrush, coorX, coorY, _size, _size)
                    End Using
                Next
            Next
        Next
        ' Column 5 of each grid is the gap column. The last character stops at column 4 because no
        ' character follows it.
        Dim iMaxX As Short = 5
        ' While timerOutOneByOne runs, only characters 0 to counterout are lit; at -1 none are.
        For i = 0 To If(timerOutOneByOne.Enabled, counterout, sText.Length - 1)


            If i = sText.Length - 1 Then
                iMaxX = 4
            Else
                iMaxX = 5

            End If
            For j = 0 To iMaxX
                For k = 0 To 4
                    ' Each character starts six pitches after the one before it, shifted by
                    ' _iLoc.X pitches. With _size 10, initX 0 and _iLoc.X -2, character 1 starts
                    ' at 60 - 20 = 40 px.
                    X = ((i * (_size + initX) * 6) + (_iLoc.X * (_size + initX)))
                    lw = X + (j * (_size + initX))
                    ' Rows shift by _iLoc.Y pitches. Negative values move the text up and past the
                    ' top edge.
                    Y = (_iLoc.Y * (_size + initX)) + (k * (_size + initX))
                    ' A brush is created and disposed for every grid position, lit or not.
                    onBrush = New SolidBrush(_onColor)
                    If dotM(i).dot(j, k) = True Then
                        If _style = style.normal Then
                            g.FillEllipse(onBrush, lw, Y, _size, _size)
                        ElseIf _style = style.gradient Then
                            Dim rekC As New Rectangle(lw, Y, _size, _size)

                            ' The gradient spans only this dot's bounds, so every lit dot gets the
                            ' same diagonal shading from _onShadowColor to _offShadowColor, and
                            ' onColor is not used.
                            iB = New Drawing2D.LinearGradientBrush(rekC, Me._onShadowColor, Me._offShadowColor, Drawing2D.LinearGradientMode.ForwardDiagonal)
                            g.FillEllipse(iB, lw, Y, _size, _size)
                            iB.Dispose()
                        End If
                    End If
                    onBrush.Dispose()
                Next
            Next

        Next

        If iAuto = True Then

            ' The width covers every character cell minus the last gap column. With 3 characters,
            ' _size 10, initX 0 and no offset, iwidth is 180 and Width is 170, which is 17 columns.
            ' Height is 5 rows, 50 px.
            iwidth = (sText.Length * 6 * (_size + initX)) - (2 * initX) + (_iLoc.X * (_size + initX))
            ' Every handler that changes _iLoc also leaves iAuto False, and none resets both
            ' together, so the offset terms are zero whenever this block runs.
            iheight = (5 * _size) + (4 * initX) + (_iLoc.Y * (_size + initX))

            Me.Width = iwidth - (_size)
            Me.Height = iheight

        End If

    End Sub

    ''' <summary>
    ''' Each starter called here begins with none, so switching animation stops whichever timer ran
    ''' before and restores the text, offset and counter.
    ''' </summary>
    Private Sub setAnimation(ByVal animasi As animate)
        If animasi = animate.none Then
            none()

        ElseIf animasi = animate.blink Then
            blink()
        ElseIf animasi = animate.moveLeftRight Then
            moveLeftRight()
        ElseIf animasi = animate.moveLeft Then
            moveLeft()
        ElseIf animasi = animate.moveRight Then
            moveRight()
        ElseIf animasi = animate.moveUp Then
            moveUp()
        ElseIf animasi = animate.moveBottom Then
            moveBottom()
        ElseIf animasi = animate.insertOneByOne Then
            insertOneByOne()
        ElseIf animasi = animate.outOneByOne Then
            outOneByOne()
        End If

    End Sub
    ''' <summary>
    ''' none stops all eight timers and puts the text back in place, and iAuto sizes the control to
    ''' fit it. Counter starts again from 0; every other animation starts from here.
    ''' </summary>
    Private Sub none()
        timerBlink.Enabled = False
        timerLeftRight.Enabled = False
        timerLeft.Enabled = False
        timerRight.Enabled = False
        timerUp.Enabled = False
        timerDown.Enabled = False
        timerInsertOneByOne.Enabled = False
        timerOutOneByOne.Enabled = False
        ' Undoes the spaces that blink and insert write into iText.
        iText = words
        _iLoc = New Point(0, 0)
        iAuto = True
        counter = 0
    End Sub
    ''' <summary>
    ''' Each starter below follows the same pattern: it resets through none, then enables its single
    ''' timer.
    ''' </summary>
    Private Sub blink()
        none()
        timerBlink.Enabled = True
    End Sub
    Private Sub moveLeftRight()
        none()
        timerLeftRight.Enabled = True
    End Sub
    Private Sub moveLeft()
        none()
        timerLeft.Enabled = True
    End Sub
    Private Sub moveRight()
        none()
        timerRight.Enabled = True
    End Sub
    Private Sub moveUp()
        none()
        timerUp.Enabled = True
    End Sub
    Private Sub moveBottom()
        none()
        timerDown.Enabled = True
    End Sub
    Private Sub insertOneByOne()
        none()
        timerInsertOneByOne.Enabled = True
    End Sub
    Private Sub outOneByOne()
        none()
        timerOutOneByOne.Enabled = True
    End Sub

    Private Sub timerBlink_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBlink.Tick
        ' counter starts from the 0 that none sets, so the first tick blanks the text. Even counts
        ' show spaces and odd counts show the full text. The blank string keeps the length of
        ' words, so the grid and the auto size do not change.
        If counter Mod 2 = 0 Then
            iText = ""
            For a As Integer = 0 To words.Length - 1
                iText += " "
            Next

        Else
            iText = words
        End If
        counter = counter + 1
        Me.Invalidate()
    End Sub

    Private Sub timerInsertOneByOne_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerInsertOneByOne.Tick

        ' Once the full text has shown, counter reaches words.Length and a blank frame follows.
        ' For "abc" the frames are "a  ", "ab ", "abc", "   ", then "a  " again, a cycle of length
        ' + 1.
        If counter = words.Length Then
            counter = -1
        End If
        If counter = -1 Then
            iText = ""
            For a As Integer = 0 To words.Length - 1
                iText += " "
            Next
        Else
            ' Substring takes the first counter + 1 characters, and the loop pads with spaces back
            ' to the length of words.
            iText = words.Substring(0, counter + 1)
            For b As Integer = 1 To words.Length - (counter + 1)
                iText += " "
            Next

        End If
        counter = counter + 1

        Me.Invalidate()
    End Sub

    Private Sub timerOutOneByOne_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerOutOneByOne.Tick
        ' Each tick hides one more character from the end. For three characters, counterout 2
        ' lights all three, 1 lights two, 0 lights one, -1 lights none, and -2 wraps straight back
        ' to 2 in the same tick.
        counterout = counterout - 1
        If counterout = -2 Then
            counterout = iText.Length - 1
        End If
        Me.Invalidate()
    End Sub

    Private Sub timerDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerDown.Tick

        ' Mod 6 keeps counter in 0 to 5, so the text steps down one row per tick from 1 to 5 and
        ' then returns to 0. The height stays as it was, so rows pushed below it fall outside the
        ' control.
        counter = (counter + 1) Mod 6
        If counter > 5 Then
            _iLoc.Y = 0
            counter = 0
        Else
            _iLoc.Y = counter

            iAuto = False
        End If

        Me.Invalidate()
    End Sub

    Private Sub timerUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerUp.Tick
        ' VB Mod keeps the sign of the dividend, so from 0 the counter runs -1, -2, -3, -4, -5,
        ' and then -6 Mod 6 gives 0. The text rises row by row past the top and then snaps back.
        counter = (counter - 1) Mod 6
        If counter > 5 Then
            _iLoc.Y = 0
            counter = 0
        Else
            _iLoc.Y = counter

            iAuto = False
        End If

        Me.Invalidate()
    End Sub

    Private Sub timerLeft_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLeft.Tick
        counter = counter + 1
        ' The limit is 6n - 1 columns, the width of n characters. For n = 3, _iLoc.X runs -1 to
        ' -17, the wrap tick shows 0 and sets counter to -17, then X goes 16, 15 and on down to 0
        ' as the text comes in from the right, and the cycle repeats.
        If counter > ((iText.Length * 5) + iText.Length - 1) Then
            tampung = counter
            _iLoc.X = 0
            counter = 0
            ' counter becomes 1 - tampung, the negative limit, so the next increment starts the
            ' re-entry at limit - 1 columns.
            counter = 0 - (tampung) + 1
        Else
            _iLoc.X = 0 - (counter)
            iAuto = False
        End If

        Me.Invalidate()
    End Sub

    Private Sub timerRight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerRight.Tick
        counter = counter + 1
        ' Same wrap as timerLeft_Tick with the sign flipped. For n = 3, X runs 1 to 17, the wrap
        ' tick shows 0, and then X goes from -16 up to 0 as the text enters from the left.
        If counter > ((iText.Length * 5) + iText.Length - 1) Then
            tampung = counter
            _iLoc.X = 0
            counter = 0
            counter = 0 - (tampung) + 1
        Else
            _iLoc.X = (counter)
            iAuto = False
        End If

        Me.Invalidate()

    End Sub

    Private Sub timerLeftRight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLeftRight.Tick
        If counter = ((iText.Length * 5) + (iText.Length - 1)) Then
            ' tanda is each instance's own direction flag. Starting from 0 the counter climbs to
            ' the limit, then falls to its negative, then climbs again; for 3 characters the limit
            ' is 17, so the text swings 17 columns either way.
            tanda = 1
        ElseIf counter = 0 - ((iText.Length * 5) + (iText.Length - 1)) Then
            tanda = 0
        End If

        ' none resets counter to 0 but not tanda, so a restarted swing continues in the direction
        ' it last had.
        If tanda = 0 Then
            counter = counter + 1
            iAuto = False
        Else
            counter = counter - 1
            iAuto = False
        End If
        _iLoc.X = counter
        Me.Invalidate()
    End Sub

End Class
