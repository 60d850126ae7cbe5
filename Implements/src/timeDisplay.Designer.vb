<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class timeDisplay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.dmTime = New dotmatriks.dotmatriks(Me.components)
        Me.tmTime = New System.Windows.Forms.Timer(Me.components)
        Me.dmDate = New dotmatriks.dotmatriks(Me.components)
        Me.SuspendLayout()
        '
        'dmTime
        '
        Me.dmTime.Animation = dotmatriks.dotmatriks.animate.blink
        Me.dmTime.BackColor = System.Drawing.Color.Transparent
        Me.dmTime.Location = New System.Drawing.Point(12, 500)
        Me.dmTime.Name = "dmTime"
        Me.dmTime.offColor = System.Drawing.Color.Black
        Me.dmTime.offShadowColor = System.Drawing.Color.Maroon
        Me.dmTime.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dmTime.onShadowColor = System.Drawing.Color.Red
        Me.dmTime.Size = New System.Drawing.Size(214, 64)
        Me.dmTime.SizeText = 12
        Me.dmTime.StyleText = dotmatriks.dotmatriks.style.normal
        Me.dmTime.TabIndex = 0
        Me.dmTime.Text = "Dotmatriks1"
        Me.dmTime.TextShow = "pbk"
        '
        'tmTime
        '
        Me.tmTime.Interval = 1000
        '
        'dmDate
        '
        Me.dmDate.Animation = dotmatriks.dotmatriks.animate.blink
        Me.dmDate.BackColor = System.Drawing.Color.Transparent
        Me.dmDate.Location = New System.Drawing.Point(12, 454)
        Me.dmDate.Name = "dmDate"
        Me.dmDate.offColor = System.Drawing.Color.Black
        Me.dmDate.offShadowColor = System.Drawing.Color.Maroon
        Me.dmDate.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dmDate.onShadowColor = System.Drawing.Color.Red
        Me.dmDate.Size = New System.Drawing.Size(119, 35)
        Me.dmDate.SizeText = 7
        Me.dmDate.StyleText = dotmatriks.dotmatriks.style.normal
        Me.dmDate.TabIndex = 1
        Me.dmDate.Text = "Dotmatriks1"
        Me.dmDate.TextShow = "pbk"
        '
        'timeDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._138461_1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(942, 590)
        Me.Controls.Add(Me.dmDate)
        Me.Controls.Add(Me.dmTime)
        Me.Name = "timeDisplay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "timeDisplay"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dmTime As dotmatriks.dotmatriks
    Friend WithEvents tmTime As System.Windows.Forms.Timer
    Friend WithEvents dmDate As dotmatriks.dotmatriks
End Class
