<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DotMatrix
    Inherits System.Windows.Forms.Label

    'Control overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents timerBlink As System.Windows.Forms.Timer
    Friend WithEvents timerLeftRight As System.Windows.Forms.Timer
    Friend WithEvents timerLeft As System.Windows.Forms.Timer
    Friend WithEvents timerRight As System.Windows.Forms.Timer
    Friend WithEvents timerUp As System.Windows.Forms.Timer
    Friend WithEvents timerDown As System.Windows.Forms.Timer
    Friend WithEvents timerInsertOneByOne As System.Windows.Forms.Timer
    Friend WithEvents timerOutOneByOne As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.timerBlink = New System.Windows.Forms.Timer(Me.components)
        Me.timerLeftRight = New System.Windows.Forms.Timer(Me.components)
        Me.timerLeft = New System.Windows.Forms.Timer(Me.components)
        Me.timerRight = New System.Windows.Forms.Timer(Me.components)
        Me.timerUp = New System.Windows.Forms.Timer(Me.components)
        Me.timerDown = New System.Windows.Forms.Timer(Me.components)
        Me.timerInsertOneByOne = New System.Windows.Forms.Timer(Me.components)
        Me.timerOutOneByOne = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'timerBlink
        '
        Me.timerBlink.Interval = 500
        '
        'timerLeftRight
        '
        Me.timerLeftRight.Interval = 500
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
        'timerInsertOneByOne
        '
        Me.timerInsertOneByOne.Interval = 500
        '
        'DotMatrix
        '
        Me.ResumeLayout(False)

    End Sub

End Class
