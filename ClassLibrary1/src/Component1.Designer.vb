Partial Class Component1

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.timerLeft = New System.Windows.Forms.Timer(Me.components)
        Me.timerRight = New System.Windows.Forms.Timer(Me.components)
        Me.timerUp = New System.Windows.Forms.Timer(Me.components)
        Me.timerDown = New System.Windows.Forms.Timer(Me.components)
        Me.timerOutOneByOne = New System.Windows.Forms.Timer(Me.components)
        Me.timerInsertOneByOne = New System.Windows.Forms.Timer(Me.components)
        Me.timerBlink = New System.Windows.Forms.Timer(Me.components)
        Me.timerLeftRight = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'timerLeft
        '
        Me.timerLeft.Interval = 500
        '
        'timerRight
        '
        Me.timerRight.Interval = 500
        '
        'timerUp
        '
        Me.timerUp.Interval = 500
        '
        'timerDown
        '
        Me.timerDown.Interval = 500
        '
        'timerOutOneByOne
        '
        Me.timerOutOneByOne.Interval = 500
        '
        'timerInsertOneByOne
        '
        Me.timerInsertOneByOne.Interval = 500
        '
        'timerBlink
        '
        Me.timerBlink.Interval = 500
        '
        'timerLeftRight
        '
        Me.timerLeftRight.Interval = 500
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timerLeft As System.Windows.Forms.Timer
    Friend WithEvents timerRight As System.Windows.Forms.Timer
    Friend WithEvents timerUp As System.Windows.Forms.Timer
    Friend WithEvents timerDown As System.Windows.Forms.Timer
    Friend WithEvents timerOutOneByOne As System.Windows.Forms.Timer
    Friend WithEvents timerInsertOneByOne As System.Windows.Forms.Timer
    Friend WithEvents timerBlink As System.Windows.Forms.Timer
    Friend WithEvents timerLeftRight As System.Windows.Forms.Timer

End Class
