Partial Class dotmatriks
    Inherits System.Windows.Forms.Label

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.timerBlink = New System.Windows.Forms.Timer(Me.components)
        Me.timerLeft = New System.Windows.Forms.Timer(Me.components)
        Me.timerLeftRight = New System.Windows.Forms.Timer(Me.components)
        Me.timerRight = New System.Windows.Forms.Timer(Me.components)
        Me.timerUp = New System.Windows.Forms.Timer(Me.components)
        Me.timerDown = New System.Windows.Forms.Timer(Me.components)
        Me.timerOutOneByOne = New System.Windows.Forms.Timer(Me.components)
        Me.timerInsertOneByOne = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'timerBlink
        '
        Me.timerBlink.Enabled = True
        Me.timerBlink.Interval = 500
        '
        'timerLeft
        '
        Me.timerLeft.Enabled = True
        Me.timerLeft.Interval = 500
        '
        'timerLeftRight
        '
        Me.timerLeftRight.Enabled = True
        Me.timerLeftRight.Interval = 500
        '
        'timerRight
        '
        Me.timerRight.Enabled = True
        Me.timerRight.Interval = 500
        '
        'timerUp
        '
        Me.timerUp.Enabled = True
        Me.timerUp.Interval = 500
        '
        'timerDown
        '
        Me.timerDown.Enabled = True
        Me.timerDown.Interval = 500
        '
        'timerOutOneByOne
        '
        Me.timerOutOneByOne.Enabled = True
        Me.timerOutOneByOne.Interval = 500
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents timerBlink As System.Windows.Forms.Timer
    Friend WithEvents timerLeft As System.Windows.Forms.Timer
    Friend WithEvents timerLeftRight As System.Windows.Forms.Timer
    Friend WithEvents timerRight As System.Windows.Forms.Timer
    Friend WithEvents timerUp As System.Windows.Forms.Timer
    Friend WithEvents timerDown As System.Windows.Forms.Timer
    Friend WithEvents timerOutOneByOne As System.Windows.Forms.Timer
    Friend WithEvents timerInsertOneByOne As System.Windows.Forms.Timer

End Class
