' Draws text as a grid of round dots, like a dot-matrix sign, with optional animation driven by
' timers. OnPaint turns each character of iText into a 5-by-5 on/off pattern held in a
' per-character tMatrix. It then paints a fixed background of off dots, paints the lit dots
' shifted by _iLoc in a flat colour or a diagonal gradient, and may resize the control to fit. The
' Animation property calls setAnimation, which always goes through none to stop every timer and
' restore text and position before it enables the one timer for the chosen effect. Each tick
' handler only updates fields (iText, _iLoc, counter, counterout, tanda, iAuto) and calls
' Invalidate, so all drawing happens in OnPaint, while words keeps the text last set through
' TextShow.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.ComponentModel

Public Class dotmatriks
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Each value except none maps, in setAnimation, to exactly one timer that drives the effect;
    ''' none stops them all.
    ''' </summary>
    Public Enum animate
        none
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
    ''' normal fills lit dots with onColor, while gradient ignores onColor and blends onShadowColor
    ''' into offShadowColor across each dot.
    ''' </summary>
    Public Enum style
        gradient
        normal
    End Enum
    ''' <summary>
    ''' OnPaint sizes dot as (0 To 5, 0 To 5), indexed (column, row) with row 0 at the top; glyphs
    ''' only set columns 0 to 4, so column 5 stays False and acts as the gap between characters.
    ''' </summary>
    Public Structure tMatrix
        Dim dot(,) As Boolean
    End Structure

    Private _style As style
    ''' <summary>
    ''' Direction flag for the left-right bounce: 0 makes counter rise and 1 makes it fall. none
    ''' does not reset it, so a restarted bounce keeps its last direction.
    ''' </summary>
    Private tanda As Integer = 0

    <Description("Text Style"), Category("Dot Matrix")> _
    Public Property StyleText() As style
        Get
            Return _style
        End Get
        Set(ByVal Value As style)
            _style = Value
            ' The setters here only store the value and ask for a repaint; OnPaint reads the field
            ' on its next run.
            Invalidate()
        End Set
    End Property

    Private iAnimation As animate
    <Description("Text Animation"), Category("Dot Matrix")> _
    Public Property Animation() As animate
        Get
            Return iAnimation
        End Get
        Set(ByVal Value As animate)
            iAnimation = Value
            ' Because setAnimation always runs none first, choosing a new animation also restores
            ' iText from words, for example after blink left it blank.
            setAnimation(Value)
            Invalidate()
        End Set
    End Property

    Private _onColor As Color
    <Description("Active color"), Category("Dot Matrix")> _
    Public Property onColor() As Color
        Get
            Return _onColor
        End Get
        Set(ByVal Value As Color)
            ' Used only for lit dots in the normal style; gradient uses the two shadow colours
            ' instead.
            _onColor = Value
            Invalidate()
        End Set
    End Property

    Private _offColor As Color
    <Category("Dot Matrix"), Description("Inactive color")> _
    Property offColor() As Color
        Get
            Return _offColor
        End Get
        Set(ByVal Value As Color)
            ' Fills every background dot whatever the style, and whether or not that dot is lit.
            _offColor = Value
            Invalidate()
        End Set
    End Property

    Private _onShadowColor As Color
    <Description("Active shadow color"), Category("Dot Matrix")> _
    Public Property onShadowColor() As Color
        Get
            Return _onShadowColor
        End Get
        Set(ByVal Value As Color)
            ' Start colour of the gradient on each lit dot (top-left corner of the dot's square).
            _onShadowColor = Value
            Invalidate()
        End Set
    End Property

    Private _offShadowColor As Color
    <Description("Inactive shadow color"), Category("Dot Matrix")> _
    Public Property offShadowColor() As Color
        Get
            Return _offShadowColor
        End Get
        Set(ByVal Value As Color)
            ' End colour of the gradient on each lit dot (bottom-right corner of the dot's
            ' square).
            _offShadowColor = Value
            Invalidate()
        End Set
    End Property

    Private _size As Integer
    <Category("Dot Matrix"), Description("Inactive shadow color")> _
    Property SizeText() As Integer
        Get
            Return _size
        End Get
        Set(ByVal Value As Integer)
            ' _size is both the diameter of each dot in pixels and the base step between dots; lit
            ' dots step by _size + initX.
            _size = Value
            Invalidate()
        End Set
    End Property
    Private iText As String
    <Category("Dot Matrix"), Description("Inactive shadow color")> _
    Property TextShow() As String
        Get
            Return iText
        End Get
        Set(ByVal value As String)
            iText = value
            ' words keeps this text while the animations overwrite iText with blank or partial
            ' frames built from it.
            words = iText
            ' Counter is shared by blink, insert, scroll and bounce, so new text restarts
            ' whichever of these is running; counterout restarts out-one-by-one.
            counter = 0
            ' Setting counterout to the last index makes an out-one-by-one frame draw every
            ' character again; an empty string gives -1, which draws none.
            counterout = iText.Length - 1
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Extra pixels added to the step between lit dots and to the auto-size sums; the off-dot
    ''' background grid does not use it.
    ''' </summary>
    Private initX As Integer
    ''' <summary>
    ''' While True, OnPaint resizes the control to fit the text. none sets it, and every moving
    ''' animation clears it on its first tick, so the size found at _iLoc (0,0) is kept while the
    ''' text moves.
    ''' </summary>
    Private iAuto As Boolean
    ''' <summary>
    ''' Offset of the lit text counted in dot steps, not pixels; with _size 10 and initX 0, X = -3
    ''' shifts the text 30 pixels left.
    ''' </summary>
    Private _iLoc As Point
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' One tMatrix per character of the current frame; empty text gives a zero-length array, so
        ' none of the loops below run.
        Dim matrix(iText.Length - 1) As tMatrix
        Dim sText As Char() = iText.ToCharArray

        'clear matrix
        Dim j As Integer = 0
        Do While j <= matrix.GetLength(0) - 1
            ' ReDim (5, 5) gives indices 0 to 5, a 6-by-6 array whose values start False; the
            ' clearing loop covers only 0 to 4, and column 5 stays False because no glyph sets it.
            ReDim matrix(j).dot(5, 5)
            Dim x As Integer = 0
            Do While x <= 4
                Dim y As Integer = 0
                Do While y <= 4
                    matrix(j).dot(x, y) = False
                    y = y + 1
                Loop
                x = x + 1
            Loop
            j = j + 1
        Loop
        '

        Dim j2 As Integer = 0
        Do While j2 <= sText.Length - 1
            ' LCase makes upper and lower case share one glyph. Any character without a Case, a
            ' space included, leaves all its dots off, and blink and insert-one-by-one use this to
            ' draw blank frames of the same width.
            Select Case LCase(sText(j2))
                ' Each glyph sets dot(column, row) on a 5-by-5 grid, column 0 at the left and row
                ' 0 at the top.
                Case "a"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(4, 4) = True
                Case "b"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "c"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True

                    matrix(j2).dot(0, 2) = True

                    matrix(j2).dot(0, 3) = True


                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "d"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True


                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True


                Case "e"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True


                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True


                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True
                    matrix(j2).dot(4, 4) = True
                Case "f"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True


                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(0, 3) = True

                    matrix(j2).dot(0, 4) = True

                Case "g"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True

                    matrix(j2).dot(0, 2) = True


                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True
                    matrix(j2).dot(4, 2) = True
                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "h"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "i"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(2, 1) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(2, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "j"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(0, 3) = True


                    matrix(j2).dot(3, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True


                Case "k"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(3, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "l"
                    matrix(j2).dot(0, 0) = True

                    matrix(j2).dot(0, 1) = True

                    matrix(j2).dot(0, 2) = True

                    matrix(j2).dot(0, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "m"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(3, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "n"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True


                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(3, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(4, 4) = True

                ' The letter o and the digit 0 are drawn with the same pattern.
                Case "o", "0"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True


                Case "p"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(0, 3) = True

                    matrix(j2).dot(0, 4) = True

                Case "q"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(4, 2) = True


                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(3, 3) = True


                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "r"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(3, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "s"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True


                    matrix(j2).dot(0, 1) = True


                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(4, 3) = True


                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "t"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(2, 1) = True

                    matrix(j2).dot(2, 2) = True


                    matrix(j2).dot(2, 3) = True

                    matrix(j2).dot(2, 4) = True

                Case "u"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "v"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(1, 3) = True
                    matrix(j2).dot(3, 3) = True

                    matrix(j2).dot(2, 4) = True


                Case "w"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(2, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(2, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "x"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True


                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(2, 2) = True

                    matrix(j2).dot(1, 3) = True
                    matrix(j2).dot(3, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "y"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(2, 2) = True

                    matrix(j2).dot(2, 3) = True

                    matrix(j2).dot(2, 4) = True

                Case "z"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(2, 2) = True

                    matrix(j2).dot(1, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "1"
                    matrix(j2).dot(2, 0) = True

                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(2, 1) = True

                    matrix(j2).dot(2, 2) = True

                    matrix(j2).dot(2, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "2"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True


                    matrix(j2).dot(1, 3) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True
                    matrix(j2).dot(4, 4) = True

                Case "3"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(4, 3) = True


                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "4"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(3, 3) = True

                    matrix(j2).dot(3, 4) = True


                Case "5"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(0, 1) = True


                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(4, 3) = True


                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "6"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True

                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True


                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                Case "7"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(2, 3) = True

                    matrix(j2).dot(2, 4) = True

                Case "8"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True


                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True


                Case "9"
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True
                    matrix(j2).dot(3, 0) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(4, 1) = True

                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True
                    matrix(j2).dot(4, 2) = True

                    matrix(j2).dot(4, 3) = True

                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True
                    matrix(j2).dot(3, 4) = True

                ' Punctuation glyphs use the same 5-by-5 grid; the colon lights the centre column
                ' on rows 1 and 3.
                Case ":"
                    matrix(j2).dot(2, 1) = True
                    matrix(j2).dot(2, 3) = True
                Case "."
                    matrix(j2).dot(2, 4) = True
                Case "/"
                    matrix(j2).dot(4, 0) = True

                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(2, 2) = True

                    matrix(j2).dot(1, 3) = True

                    matrix(j2).dot(0, 4) = True

                Case ","
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(2, 3) = True

                    matrix(j2).dot(1, 4) = True


                Case "-"
                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True
                Case "="
                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(2, 1) = True
                    matrix(j2).dot(3, 1) = True
                    matrix(j2).dot(0, 3) = True
                    matrix(j2).dot(1, 3) = True
                    matrix(j2).dot(2, 3) = True
                    matrix(j2).dot(3, 3) = True
                Case "["
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 0) = True
                    matrix(j2).dot(2, 0) = True

                    matrix(j2).dot(0, 4) = True
                    matrix(j2).dot(1, 4) = True
                    matrix(j2).dot(2, 4) = True

                    matrix(j2).dot(0, 1) = True
                    matrix(j2).dot(0, 2) = True
                    matrix(j2).dot(0, 3) = True
                Case ">"
                    matrix(j2).dot(0, 0) = True
                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(1, 3) = True
                    matrix(j2).dot(0, 4) = True
                Case "+"
                    matrix(j2).dot(2, 1) = True

                    matrix(j2).dot(1, 2) = True
                    matrix(j2).dot(2, 2) = True
                    matrix(j2).dot(3, 2) = True

                    matrix(j2).dot(2, 3) = True
                Case "*"
                    matrix(j2).dot(1, 1) = True
                    matrix(j2).dot(3, 1) = True

                    matrix(j2).dot(2, 2) = True

                    matrix(j2).dot(1, 3) = True
                    matrix(j2).dot(3, 3) = True
            End Select



            j2 = j2 + 1
        Loop
        'now render

        Dim jg As Integer = 0
        Do While jg <= sText.Length - 1
            Dim ix As Integer = 5
            Dim iy As Integer = 5
            ' The background grid starts each character 5 dots apart, at jg * 5 * _size pixels,
            ' with no _iLoc or initX in the sum, so the off dots stay still while the lit dots
            ' move.
            Dim startcol As Integer = jg * (5 * _size)
            Dim jgj As Integer = 0
            ' Each character draws len + 4 background columns, so the runs of neighbouring
            ' characters overlap; for three characters and _size 10 the off dots land at x = 0,
            ' 10, … 150 on rows y = 0 to 40.
            Do While jgj <= ix - 1 + sText.Length - 1
                Dim xx As Integer = (startcol) + (jgj * _size)
                Dim jgk As Integer = 0
                Do While jgk <= iy - 1
                    Dim yx As Integer = 0 + (jgk * _size)
                    ' A new brush per background dot, released by Using as soon as the ellipse is
                    ' filled.
                    Using offBrush As New SolidBrush(_offColor)
                        g.FillEllipse(offBrush, xx, yx, _size, _size)
                    End Using
                    jgk = jgk + 1
                Loop
                jgj = jgj + 1
            Loop
            jg = jg + 1
        Loop
        ' Out-one-by-one draws only characters 0 to counterout; every other mode draws all
        ' characters in the Else branch.
        If timerOutOneByOne.Enabled = True Then
            Dim iMaxX As Short = 5
            ' counterout of -1 gives a frame with no lit dots at all, just the background.
            If counterout > -1 Then
                Dim jk As Integer = 0
                Do While jk <= counterout
                    ' The last character draws columns 0 to 4 and every other character draws 0 to
                    ' 5; column 5 is always False, so this changes only how far the loop runs, not
                    ' what is lit.
                    If jk = sText.Length - 1 Then
                        iMaxX = 4
                    Else : iMaxX = 5
                    End If
                    Dim ji As Integer = 0
                    Do While ji <= iMaxX
                        Dim i2 As Integer = 0
                        Do While i2 <= 4
                            ' Each character spans 6 steps (5 dot columns plus the gap) and the
                            ' whole text is moved by _iLoc.X steps; with jk = 2, _size 10, initX 0
                            ' and X = -3, start2 = 120 - 30 = 90 pixels.
                            Dim start2 As Integer = ((jk * (_size + initX)) * 6) + (_iLoc.X * (_size + initX))

                            Dim iX2 As Integer = start2 + (ji * (_size + initX))
                            ' Rows step downward by _size + initX, starting _iLoc.Y steps from the
                            ' top; a negative Y from the up animation draws rows above the
                            ' control's top edge.
                            Dim iy2 As Integer = (_iLoc.Y * (_size + initX)) + (i2 * (_size + initX))


                            ' This brush is created and disposed for every dot, lit or not,
                            ' although only the normal style fills with it.
                            Dim onbrushTmp As New SolidBrush(_onColor)
                            If matrix(jk).dot(ji, i2) = True Then
                                If _style = style.normal Then
                                    g.FillEllipse(onbrushTmp, iX2, iy2, _size, _size)
                                ElseIf _style = style.gradient Then
                                    Dim offRect As New Rectangle(iX2, iy2, _size, _size)
                                    ' The gradient spans only this dot's own square, running from
                                    ' onShadowColor at its top-left to offShadowColor at its
                                    ' bottom-right, so every lit dot gets the same shading.
                                    Dim onGradientTmp As New LinearGradientBrush(offRect, _onShadowColor, _offShadowColor, LinearGradientMode.ForwardDiagonal)
                                    g.FillEllipse(onGradientTmp, iX2, iy2, _size, _size)
                                    onGradientTmp.Dispose()
                                End If
                            End If
                            onbrushTmp.Dispose()
                            i2 = i2 + 1
                        Loop
                        ji = ji + 1
                    Loop
                    jk = jk + 1
                Loop
            End If
        Else
            ' Same drawing as the out-one-by-one branch, but across every character of iText.
            Dim iMaxX As Short = 5

            For x2 As Integer = 0 To sText.Length - 1
                If x2 = sText.Length - 1 Then
                    iMaxX = 4
                Else
                    iMaxX = 5
                End If

                For j1 As Integer = 0 To iMaxX

                    For i1 As Integer = 0 To 4
                        ' Same position formula as start2: 6 steps per character plus the _iLoc.X
                        ' offset, each step _size + initX pixels.
                        Dim start1 As Integer = ((x2 * (_size + initX)) * 6) + (_iLoc.X * (_size + initX))

                        Dim iX1 As Integer = start1 + (j1 * (_size + initX))
                        Dim iy1 As Integer = (_iLoc.Y * (_size + initX)) + (i1 * (_size + initX))


                        Dim onbrushTmp1 As New SolidBrush(_onColor)
                        If matrix(x2).dot(j1, i1) = True Then
                            If _style = style.normal Then
                                g.FillEllipse(onbrushTmp1, iX1, iy1, _size, _size)
                            ElseIf _style = style.gradient Then
                                Dim offRect As New Rectangle(iX1, iy1, _size, _size)
                                Dim onGradientTmp As New LinearGradientBrush(offRect, _onShadowColor, _offShadowColor, LinearGradientMode.ForwardDiagonal)
                                g.FillEllipse(onGradientTmp, iX1, iy1, _size, _size)
                                onGradientTmp.Dispose()
                            End If
                        End If
                        onbrushTmp1.Dispose()
                    Next
                Next
            Next
        End If

        'end render
        If iAuto = True Then
            ' Width of 6 steps per character, less two initX gaps, plus the current X offset; with
            ' three characters, _size 10, initX 0 and _iLoc (0,0) this is 180.
            Dim iwidth As Integer = (sText.Length * 6 * (_size + initX)) - (2 * initX) + (_iLoc.X * (_size + initX))
            ' Five dot rows plus four initX gaps plus the Y offset; the example above gives 50.
            Dim iheight As Integer = (5 * _size) + (4 * initX) + (_iLoc.Y * (_size + initX))

            ' Taking off one _size removes the trailing gap column, so the example gives Width
            ' 170, exactly the right edge of the last lit column (index 16: 16 × 10 + 10).
            Width = iwidth - _size
            Height = iheight
        End If


    End Sub
    ''' <summary>
    ''' Each branch ends in none, either directly or through a method that calls it first, so only
    ''' one animation timer is ever left running; a value outside the enum changes nothing.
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
        ' Restores the full text that blink or insert-one-by-one may have replaced with a blank or
        ' partial frame.
        iText = words
        ' Puts the text back at the control's origin after any move, scroll or bounce.
        _iLoc = New Point(0, 0)
        iAuto = True
        counter = 0
    End Sub
    ''' <summary>
    ''' counter is 0 after none, so the first blink tick shows a blank frame.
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
    ''' <summary>
    ''' Counter is shared by every animation except out-one-by-one, which uses counterout. Switching
    ''' animation starts it again from 0.
    ''' </summary>
    Dim counter As Integer
    ''' <summary>
    ''' Full text as last set through TextShow; blink and insert build their frames from it, and
    ''' none copies it back into iText.
    ''' </summary>
    Dim words As String
    Dim onCol As Color
    Dim onShaCol As Color

    Private Sub timerBlink_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerBlink.Tick
        ' Even ticks replace iText with as many spaces as words has characters, so the matrix,
        ' background grid and auto size keep the same width while every lit dot goes off; odd
        ' ticks restore the text.
        If counter Mod 2 = 0 Then
            iText = ""
            Dim y As Integer = 0
            Do While y <= words.Length - 1
                iText += " "
                y = y + 1
            Loop
        Else
            iText = words
        End If
        counter += 1
        Invalidate()

    End Sub

    Private Sub timerInsertOneByOne_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerInsertOneByOne.Tick
        ' Once every character has been shown, counter equals the length and becomes -1, which
        ' yields one blank frame before the cycle starts again; for "abc" the frames run "a  ",
        ' "ab ", "abc", "   ", then "a  ".
        If counter = words.Length Then
            counter = -1
        End If
        If counter = -1 Then
            'hilang kabeh
            iText = ""
            Dim x As Integer = 0
            Do While x <= words.Length - 1
                iText += " "
                x = x + 1
            Loop
        Else
            ' Shows the first counter + 1 characters and pads with spaces up to the length of
            ' words, so the frame width never changes during the reveal.
            iText = words.Substring(0, counter + 1)
            Dim y As Integer = 1
            Do While y <= (words.Length - (counter + 1))
                iText += " "
                y = y + 1
            Loop

        End If
        counter += 1
        Invalidate()
    End Sub
    ''' <summary>
    ''' Index of the last character drawn in out-one-by-one; -1 draws none. none does not reset it,
    ''' only TextShow and the tick below do.
    ''' </summary>
    Dim counterout As Integer
    Private Sub timerOutOneByOne_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerOutOneByOne.Tick
        ' For three characters the frames go 2 (all shown), 1, 0, -1 (blank), and then -2 wraps
        ' straight back to 2, giving a cycle of length + 1 frames.
        counterout -= 1
        If counterout = -2 Then
            ' Uses iText.Length, which equals the length of words here because none restored iText
            ' before this timer was enabled.
            counterout = iText.Length - 1
        End If

        Invalidate()
    End Sub

    Private Sub timerDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerDown.Tick
        ' Mod 6 keeps counter between 0 and 5 as it rises from 0, so Y runs 1, 2, 3, 4, 5, 0 and
        ' repeats, lowering the text one dot step per tick.
        counter = (counter + 1) Mod 6
        If counter > 5 Then
            _iLoc.Y = 0
            counter = 0
        Else
            _iLoc.Y = counter
            ' Clearing iAuto keeps the control at its unshifted size while the lit dots move down.
            iAuto = False
        End If
        Invalidate()
    End Sub

    Private Sub timerUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerUp.Tick
        ' Visual Basic Mod keeps the sign of the dividend, so from 0 the values are -1 to -5 and
        ' then -6 Mod 6 = 0; Y steps upward by up to five dot steps and then snaps back.
        counter = (counter - 1) Mod 6
        If counter > 5 Then
            _iLoc.Y = 0
            counter = 0
        Else
            _iLoc.Y = counter
            iAuto = False
        End If
        Invalidate()
    End Sub
    ''' <summary>
    ''' Holds the counter value for the wrap step in the left and right scrolls.
    ''' </summary>
    Dim tampung As Integer
    Private Sub timerLeft_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLeft.Tick
        counter += 1
        ' The limit is 6 × length - 1, one step per dot column including the gaps; for three
        ' characters the text scrolls left for 17 ticks, and on the 18th tick counter exceeds the
        ' limit.
        If counter > ((iText.Length * 5) + iText.Length - 1) Then
            tampung = counter
            _iLoc.X = 0
            counter = 0
            ' Wrapping sets counter to -(limit), -17 in the example, so the next tick gives
            ' counter -16 and X = 16: the text comes back in from the right and slides through 0
            ' and off to the left again.
            counter = -tampung + 1

        Else
            _iLoc.X = 0 - counter
            iAuto = False
        End If
        Invalidate()
    End Sub

    Private Sub timerRight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerRight.Tick
        counter += 1
        ' Same limit and wrap as the left scroll; only the sign of the offset differs.
        If counter > ((iText.Length * 5) + iText.Length - 1) Then
            tampung = counter
            _iLoc.X = 0
            counter = 0
            counter = -tampung + 1

        Else
            ' X follows counter, so the text moves right; after a wrap, counter -16 gives X = -16
            ' and the text comes in from the left.
            _iLoc.X = counter
            iAuto = False
        End If
        Invalidate()
    End Sub

    Private Sub timerLeftRight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLeftRight.Tick
        ' The bounce turns round at plus and minus (6 × length - 1) steps; for three characters X
        ' runs 1 to 17, then down to -17, then up again.
        If counter = (iText.Length * 5) + (iText.Length - 1) Then
            tanda = 1
        ElseIf counter = -((iText.Length * 5) + (iText.Length - 1)) Then
            tanda = 0
        End If
        If tanda = 0 Then
            counter += 1
            iAuto = False
        Else
            counter -= 1
            iAuto = False
        End If
        ' The offset is set on every tick, including the ticks where tanda changes direction.
        _iLoc.X = counter

        Invalidate()
    End Sub
End Class
