' Draws text as a grid of round dots on a Label-derived control and animates it with timers.
' OnPaint turns each character of iText into a small Boolean dot pattern, fills a field of unlit
' dots, then paints the lit dots at an offset held in _iLoc, either solid or with a diagonal
' gradient. Setting Animation goes through setAnimation to one starter method per animation. Each
' starter first calls none() to stop every timer and restore the text, then enables a single
' timer. The tick handlers change shared state (counter, counterout, iText, _iLoc) and call
' Invalidate, so every visible change happens on the next paint, while words keeps the text set
' through TextShow.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

''' <summary>
''' The shown OnPaint does not call the base Label painting, so what appears is the dot drawing
''' only. The Label Text property plays no part in it; the drawn text comes from TextShow.
''' </summary>
Public Class DotMatrix
    Inherits System.Windows.Forms.Label

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor, so InitializeComponent has run before
        ' the control is added. Adding it to the container lets the container dispose it along
        ' with its other components.
        MyClass.New()
        If container IsNot Nothing Then
            container.Add(Me)
        End If
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Chooses how lit dots are filled in OnPaint. gradient is the first member and so has the
    ''' value 0, which means an unset _style paints with the gradient.
    ''' </summary>
    Enum style
        gradient
        normal
    End Enum
    Private _style As style
    <Category("Dot Matrix"), Description("Text Style")> _
    Public Property StyleText() As style
        Get
            Return _style
        End Get
        Set(ByVal Value As style)
            _style = Value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Each value maps to exactly one starter method in setAnimation. none has the value 0, so a
    ''' new control starts with no animation until the Animation property is set.
    ''' </summary>
    Enum animate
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
    Private iAnimation As animate
    <Category("Dot Matrix"), Description("Text Animation")> _
    Public Property Animation() As animate
        Get
            Return iAnimation
        End Get
        Set(ByVal Value As animate)
            ' The value is stored before setAnimation runs. The starter stops all timers, resets
            ' the shared state and enables one timer, and Invalidate then repaints the reset text
            ' at once.
            iAnimation = Value
            setAnimation(Value)
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Fills every dot of the background grid in OnPaint, whatever style is chosen.
    ''' </summary>
    Private _offColor As Color
    ''' <summary>
    ''' _onColor fills lit dots only when the style is normal. Gradient style ignores it and blends
    ''' the two shadow colors instead.
    ''' </summary>
    <Category("Dot Matrix"), Description("Active color")> _
    Public Property onColor() As Color
        Get
            Return _onColor
        End Get
        Set(ByVal Value As Color)
            _onColor = Value
            Me.Invalidate()
        End Set
    End Property
    Private _onColor As Color
    <Category("Dot Matrix"), Description("Inactive color")> _
    Public Property offColor() As Color
        Get
            Return _offColor
        End Get
        Set(ByVal Value As Color)
            _offColor = Value
            Me.Invalidate()
        End Set
    End Property
    Private _onShadowColor As Color
    ''' <summary>
    ''' Start color of the diagonal gradient for a lit dot. It is used only in gradient style.
    ''' </summary>
    <Category("Dot Matrix"), Description("Active shadow color")> _
    Public Property onShadowColor() As Color
        Get
            Return _onShadowColor
        End Get
        Set(ByVal Value As Color)
            _onShadowColor = Value
            Me.Invalidate()
        End Set
    End Property
    Private _offShadowColor As Color
    ''' <summary>
    ''' End color of the diagonal gradient for a lit dot. It is used only in gradient style.
    ''' </summary>
    <Category("Dot Matrix"), Description("Inactive shadow color")> _
    Public Property offShadowColor() As Color
        Get
            Return _offShadowColor
        End Get
        Set(ByVal Value As Color)
            _offShadowColor = Value
            Me.Invalidate()
        End Set
    End Property
    Private _size As Integer
    ''' <summary>
    ''' Gives the diameter of each dot in pixels and also the base of the step between dots. For
    ''' example, with _size 10 and initX 0, neighbouring dots sit 10 pixels apart and touch. A value
    ''' of 0 draws nothing visible and shrinks the auto-sized control.
    ''' </summary>
    <Category("Dot Matrix"), Description("Inactive shadow color")> _
    Public Property SizeText() As Integer
        Get
            Return _size
        End Get
        Set(ByVal Value As Integer)
            _size = Value
            Me.Invalidate()
        End Set
    End Property
    Private iText As String
    <Category("Dot Matrix"), Description("Inactive shadow color")> _
    Public Property TextShow() As String
        Get
            Return iText
        End Get
        Set(ByVal Value As String)
            ' words keeps the full text, while the blink and insert timers overwrite iText with
            ' padded copies built from it. Resetting counter and counterout restarts the running
            ' animation from its first step.
            iText = Value
            words = iText
            counter = 0
            ' Value must not be Nothing, because Length is read here. An empty string gives
            ' counterout = -1, which the out animation paints as no lit characters.
            counterout = iText.Length - 1
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' One glyph. dot(column, row) is True where a dot is lit, with column 0 on the left and row 0
    ''' at the top. OnPaint sizes it to 6 by 6.
    ''' </summary>
    Structure tMatrix
        Dim dot(,) As Boolean
    End Structure
    ''' <summary>
    ''' Extra pixels between lit dots. OnPaint adds it to _size to get the pitch used for the lit
    ''' dots and the auto size. The background grid steps by _size alone.
    ''' </summary>
    Private initX As Integer
    ''' <summary>
    ''' When True, OnPaint resizes the control to fit the text. none() sets it, and the moving tick
    ''' handlers clear it so a shifted text does not resize the control while it moves.
    ''' </summary>
    Private iAuto As Boolean
    ''' <summary>
    ''' Offset of the lit text in dot pitches, not pixels. X is driven by the horizontal timers and
    ''' Y by the vertical ones. none() sets it back to (0, 0).
    ''' </summary>
    Private _iLoc As Point
    ''' <summary>
    ''' One step counter is shared by the blink, scroll and insert timers. Switching animation
    ''' and TextShow reset it to 0.
    ''' </summary>
    Dim counter As Integer
    ''' <summary>
    ''' The full text last set through TextShow. Blink and insert ticks build iText from it, and
    ''' none() copies it back into iText.
    ''' </summary>
    Private words As String
    Private onCol As Color
    Private onShaCol As Color
    ''' <summary>
    ''' Builds glyphs for the current iText, then paints in two layers. The first layer is unlit
    ''' dots in _offColor. The second is lit dots, placed by _iLoc and the pitch _size + initX.
    ''' Finally, if iAuto is set, the control is resized to fit.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Graphic As Graphics = e.Graphics
        Graphic.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' One glyph per character. An empty iText gives an empty array, so every loop below is
        ' skipped and nothing is drawn.
        Dim uca(iText.Length - 1) As tMatrix
        Dim sText As Char() = iText.ToCharArray
        Dim txe As Integer
        Dim ea As Integer
        For ea = 0 To uca.GetLength(0) - 1
            ' ReDim (5, 5) gives indices 0 to 5 in both dimensions. The loop below clears only the
            ' 5 by 5 part, so column 5 and row 5 keep their default False. Column 5 therefore acts
            ' as the blank gap between characters.
            ReDim uca(ea).dot(5, 5)
            Dim i As Integer, ii As Integer
            For i = 0 To 4
                For ii = 0 To 4
                    uca(ea).dot(i, ii) = False
                Next ii
            Next i
        Next ea
        ' LCase makes upper and lower case share a glyph. Any character with no Case below, such
        ' as a space, stays blank but still takes its place. For example, "l" lights column 0 in
        ' rows 0 to 4 and row 4 in columns 1 to 4.
        For txe = 0 To sText.Length - 1
            Select Case LCase(sText(txe))
                Case "a"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "b"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "c"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "d"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "e"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "f"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(0, 4) = True
                Case "g"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "h"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "i"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(2, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "j"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                Case "k"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "l"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "m"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "n"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(4, 4) = True
                ' The letter o and the digit zero share one glyph.
                Case "o", "0"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "p"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(0, 4) = True
                Case "q"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "r"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "s"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "t"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(2, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(2, 4) = True
                Case "u"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "v"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(2, 4) = True
                Case "w"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(2, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "x"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "y"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(2, 4) = True

                Case "z"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "1"
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(2, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "2"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                    uca(txe).dot(4, 4) = True
                Case "3"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "4"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(3, 3) = True
                    uca(txe).dot(3, 4) = True
                Case "5"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "6"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "7"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(2, 4) = True
                Case "8"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case "9"
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(3, 0) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(4, 1) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(4, 2) = True
                    uca(txe).dot(4, 3) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(3, 4) = True
                Case ":"
                    uca(txe).dot(2, 1) = True
                    uca(txe).dot(2, 3) = True
                Case "."
                    uca(txe).dot(2, 4) = True
                Case "/"
                    uca(txe).dot(4, 0) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(0, 4) = True
                Case ","
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(1, 4) = True
                Case "-"
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                Case "="
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(2, 1) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(0, 3) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(2, 3) = True
                    uca(txe).dot(3, 3) = True
                Case "["
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 0) = True
                    uca(txe).dot(2, 0) = True
                    uca(txe).dot(0, 4) = True
                    uca(txe).dot(1, 4) = True
                    uca(txe).dot(2, 4) = True
                    uca(txe).dot(0, 1) = True
                    uca(txe).dot(0, 2) = True
                    uca(txe).dot(0, 3) = True
                Case ">"
                    uca(txe).dot(0, 0) = True
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(0, 4) = True
                Case "+"
                    uca(txe).dot(2, 1) = True
                    uca(txe).dot(1, 2) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(3, 2) = True
                    uca(txe).dot(2, 3) = True
                Case "*"
                    uca(txe).dot(1, 1) = True
                    uca(txe).dot(3, 1) = True
                    uca(txe).dot(2, 2) = True
                    uca(txe).dot(1, 3) = True
                    uca(txe).dot(3, 3) = True
            End Select
        Next txe
        ' Background layer. It ignores _iLoc and initX, so it stays still while the lit text moves
        ' over it.
        Dim charIndex As Integer
        Dim t2 As Integer
        For charIndex = 0 To sText.Length - 1
            Dim ty As Integer = 5
            Dim tx As Integer = 5
            ' Each character's block starts 5 dots after the previous one and spans len + 4
            ' columns, so the blocks overlap. For 2 characters with _size 10, block 0 covers x 0
            ' to 50 and block 1 covers x 50 to 100. In general the last column lands at (6 * len -
            ' 2) * _size, which is the same place as the last lit column when initX is 0.
            Dim aLoc As Integer = (charIndex * (5 * _size))
            Dim t1 As Integer
            For t1 = 0 To ty - 1 + sText.Length - 1
                Dim x As Integer = aLoc + (t1 * (_size))
                Dim t3 As Integer
                For t3 = 0 To tx - 1
                    ' Five rows starting at the top edge, each _size pixels lower than the one
                    ' before.
                    Dim y As Integer = (0) + (t3 * (_size))
                    Dim c As New SolidBrush(_offColor)
                    Graphic.FillEllipse(c, x, y, _size, _size)
                    c.Dispose()
                Next t3
            Next t1
        Next charIndex
        ' While the out animation runs, only characters 0 to counterout are lit. The other branch
        ' lights every character.
        If timerOutOneByOne.Enabled Then
            Dim ty As Short = 5
            ' counterout is -1 for one tick of each cycle. On that tick only the unlit grid is
            ' painted.
            If counterout > -1 Then
                Dim c As Integer
                For c = 0 To counterout
                    ' The last character scans columns 0 to 4 and the others scan 0 to 5. Column 5
                    ' is never lit, so the difference only limits the loop range.
                    If c = sText.Length - 1 Then
                        ty = 4
                    Else
                        ty = 5
                    End If
                    Dim at1 As Integer
                    For at1 = 0 To ty
                        For t2 = 0 To 4
                            ' Each character takes 6 pitches, meaning 5 columns plus a gap,
                            ' shifted by _iLoc.X pitches. For example, with _size 10, initX 0 and
                            ' _iLoc.X 0, column 2 of character 1 is at x = 1 * 10 * 6 + 2 * 10 =
                            ' 80.
                            Dim aLoc As Integer = ((c * (_size + initX)) * 6) + (_iLoc.X * (_size + initX))
                            Dim x As Integer = (aLoc) + ((at1) * (_size + initX))
                            Dim y As Integer = ((_iLoc.Y) * (_size + initX)) + ((t2) * (_size + initX))
                            Dim cOn As New SolidBrush(_onColor)
                            If uca(c).dot(at1, t2) Then
                                ' A new solid brush is created and disposed for every cell, lit or
                                ' not. Only lit cells are filled with it, and only in normal
                                ' style.
                                If _style = style.normal Then
                                    Graphic.FillEllipse(cOn, x, y, _size, _size)
                                ElseIf _style = style.gradient Then
                                    Dim gbOn As New Rectangle(x, y, _size, _size)
                                    ' The gradient runs across the dot's own bounding square, from
                                    ' _onShadowColor at the top left to _offShadowColor at the
                                    ' bottom right.
                                    Dim lgbOn As New LinearGradientBrush(gbOn, _onShadowColor, _offShadowColor, LinearGradientMode.ForwardDiagonal)
                                    Graphic.FillEllipse(lgbOn, x, y, _size, _size)
                                    lgbOn.Dispose()
                                End If
                            End If
                            cOn.Dispose()
                        Next t2
                    Next at1
                Next c
            End If

        Else
            ' No out animation is running, so every character of iText is lit. Blink and insert
            ' still hide characters because their ticks replace them with spaces, which have blank
            ' glyphs.
            Dim ty As Short = 5
            Dim c As Integer
            For c = 0 To iText.Length - 1
                If c = iText.Length - 1 Then
                    ty = 4
                Else
                    ty = 5
                End If
                Dim at1 As Integer
                For at1 = 0 To ty
                    For t2 = 0 To 4
                        ' Same placement as in the out branch. A negative _iLoc.X, set by
                        ' timerLeft or the bounce, moves dots left past the edge, where they are
                        ' not seen.
                        Dim aLoc As Integer = ((c * (_size + initX)) * 6) + (_iLoc.X * (_size + initX))
                        Dim x As Integer = (aLoc) + ((at1) * (_size + initX))
                        Dim y As Integer = ((_iLoc.Y) * (_size + initX)) + ((t2) * (_size + initX))
                        Dim cOn As New SolidBrush(_onColor)
                        If uca(c).dot(at1, t2) Then

                            If _style = style.normal Then
                                Graphic.FillEllipse(cOn, x, y, _size, _size)
                            ElseIf _style = style.gradient Then
                                Dim gbOn As New Rectangle(x, y, _size, _size)
                                Dim lgbOn As New LinearGradientBrush(gbOn, _onShadowColor, _offShadowColor, LinearGradientMode.ForwardDiagonal)
                                Graphic.FillEllipse(lgbOn, x, y, _size, _size)
                                lgbOn.Dispose()
                            End If
                        End If
                        cOn.Dispose()
                    Next t2
                Next at1
            Next c
        End If

        ' Width covers len * 6 pitches, minus the gap and trailing spacing, plus the X offset. For
        ' example, 3 characters with _size 10 and initX 0 give w = 180 and Width = 170, which is
        ' 17 dot columns ending at x 160 + 10. Height is 5 dots plus 4 spacings plus the Y offset,
        ' which here is 50.
        If iAuto Then
            Dim w As Integer = (iText.Length * 6 * (_size + initX)) - (2 * initX) + (_iLoc.X * (_size + initX))
            Dim h As Integer = (5 * _size + 4 * initX) + (_iLoc.Y * (_size + initX))
            Me.Width = w - _size
            Me.Height = h
        End If
    End Sub
    ''' <summary>
    ''' Dispatches to one starter per enum value. A value outside the enum matches no branch and
    ''' leaves the timers as they are.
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
        ' iText may still hold spaces or a padded prefix left by a blink or insert tick. Copying
        ' words back restores the full text before the next animation starts.
        iText = words
        _iLoc = New Point(0, 0)
        iAuto = True
        ' tanda and counterout are not reset here. A new bounce therefore keeps its last
        ' direction, and the out animation resumes from the current counterout.
        counter = 0
    End Sub
    ''' <summary>
    ''' Each starter follows the same order: none() resets the shared state first, then its own
    ''' timer is enabled. As a result, at most one animation timer runs after any Animation change.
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
    ''' Even ticks show spaces, odd ticks show words, starting blank on tick 0. The spaces have the
    ''' same length as words, so character positions and the auto-sized width stay the same while
    ''' blinking.
    ''' </summary>
    Private Sub timerBlink_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBlink.Tick
        If counter Mod 2 = 0 Then
            iText = ""
            Dim c As Integer
            For c = 0 To words.Length - 1
                iText += " "
            Next c
        Else
            iText = words
        End If
        counter += 1
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Each DotMatrix instance has its own direction flag. A value of 0 moves the text right and 1
    ''' moves it left.
    ''' </summary>
    Private tanda As Integer = 0
    ''' <summary>
    ''' Bounces the text between -limit and +limit pitches, where limit = 6 * len - 1. Because limit
    ''' is recomputed from iText on every tick, changing the text mid-bounce changes the turning
    ''' points.
    ''' </summary>
    Private Sub timerLeftRight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLeftRight.Tick
        ' For 2 characters the limit is 11. X climbs 1 to 11, then the next tick sees 11, sets
        ' tanda to 1 and steps back down to -11. At -11 it turns up again.
        If counter = iText.Length * 5 + (iText.Length - 1) Then
            tanda = 1
        ElseIf counter = -(iText.Length * 5 + (iText.Length - 1)) Then
            tanda = 0
        End If

        If tanda = 0 Then
            counter += 1
            iAuto = False

        Else
            counter -= 1
            iAuto = False
        End If
        ' The offset equals the counter, so one tick moves the text one pitch.
        _iLoc.X = counter
        Me.Invalidate()
    End Sub

   
    ''' <summary>
    ''' Scrolls left: X = -counter until counter passes 6 * len - 1. After that, counter restarts
    ''' negative, so the text comes back from the right. For 2 characters X goes -1 to -11, then 0
    ''' on the wrap tick, then 10, 9 and on down to 0 and beyond.
    ''' </summary>
    Private Sub timerLeft_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLeft.Tick
        counter += 1
        If counter > ((iText.Length * 5 + (iText.Length - 1))) Then
            tampung = counter
            _iLoc.X = 0
            counter = 0
            ' Starting at -(old counter) + 1 puts the text just off the right side. For 2
            ' characters, 12 gives -11, and the next tick shows it at X 10.
            counter = -tampung + 1
        Else
            _iLoc.X = -counter
            iAuto = False
        End If
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Holds the counter at the moment it passes the limit. The left and right tick handlers both
    ''' use it to compute the restart value.
    ''' </summary>
    Dim tampung As Integer
    Private Sub timerRight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerRight.Tick
        counter += 1
        If counter > ((iText.Length * 5 + (iText.Length - 1))) Then
            tampung = counter
            _iLoc.X = 0
            counter = 0
            counter = -tampung + 1
        Else
            _iLoc.X = counter
            iAuto = False
        End If
        ' As in timerLeft_Tick, the counter cycle shifts the text, but here _iLoc.X follows
        ' counter directly. For 2 characters the text steps from -10 right to 11, with 0 on the
        ' wrap tick.
        Me.Invalidate()
    End Sub

  
    ''' <summary>
    ''' VB Mod keeps the sign of the dividend, so counter steps 0, -1, -2, -3, -4, -5, then -6 Mod 6
    ''' = 0. The text therefore rises up to 5 rows and snaps back.
    ''' </summary>
    Private Sub timerUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerUp.Tick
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

  
    ''' <summary>
    ''' Counter cycles 1, 2, 3, 4, 5, 0, so the text drops by up to 5 rows and then returns to the
    ''' top.
    ''' </summary>
    Private Sub timerDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerDown.Tick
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

  
    ''' <summary>
    ''' Reveals words one more character per tick, then shows a blank frame. For "abc" the frames
    ''' are "a  ", "ab ", "abc", "   ", then "a  " again.
    ''' </summary>
    Private Sub timerInsertOneByOne_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerInsertOneByOne.Tick
        ' Once every character has been shown, -1 selects the blank frame. The increment below
        ' then brings counter back to 0 for the next cycle.
        If counter = words.Length Then
            counter = -1
        End If
        If counter = -1 Then
            iText = ""
            Dim c As Integer
            For c = 0 To words.Length - 1
                iText += " "
            Next c
        Else
            iText = words.Substring(0, counter + 1)
            Dim c As Integer
            ' Pads with spaces to the full length of words, so glyph positions and the auto-sized
            ' width do not change while characters appear.
            For c = 1 To words.Length - (counter + 1)
                iText += " "
            Next c
        End If
        counter += 1
        Me.Invalidate()
    End Sub

   
    ''' <summary>
    ''' Index of the last character lit while the out animation runs. TextShow sets it to len - 1,
    ''' and only timerOutOneByOne_Tick changes it after that.
    ''' </summary>
    Private counterout As Integer
    ''' <summary>
    ''' Removes one character from the right on each tick. For 3 characters, counterout goes 2, 1,
    ''' 0, -1, so OnPaint shows "abc", "ab", "a" and then nothing, before it wraps.
    ''' </summary>
    Private Sub timerOutOneByOne_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerOutOneByOne.Tick
        counterout -= 1
        ' The reset reads iText.Length. During this animation that equals the length of words,
        ' because none() restored iText and no other timer changes it.
        If counterout = -2 Then
            counterout = iText.Length - 1
        End If
        Me.Invalidate()
    End Sub
End Class
