<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class textDisplay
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
        Me.dmText = New dotmatriks.dotmatriks(Me.components)
        Me.dmDate = New dotmatriks.dotmatriks(Me.components)
        Me.SuspendLayout()
        '
        'dmText
        '
        Me.dmText.Animation = dotmatriks.dotmatriks.animate.moveUp
        Me.dmText.BackColor = System.Drawing.Color.Transparent
        Me.dmText.Location = New System.Drawing.Point(12, 525)
        Me.dmText.Name = "dmText"
        Me.dmText.offColor = System.Drawing.Color.DarkGray
        Me.dmText.offShadowColor = System.Drawing.Color.Violet
        Me.dmText.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dmText.onShadowColor = System.Drawing.Color.Red
        Me.dmText.Size = New System.Drawing.Size(505, 50)
        Me.dmText.SizeText = 10
        Me.dmText.StyleText = dotmatriks.dotmatriks.style.normal
        Me.dmText.TabIndex = 0
        Me.dmText.Text = "Dotmatriks1"
        Me.dmText.TextShow = "UJIAN PBK"
        '
        'dmDate
        '
        Me.dmDate.Animation = dotmatriks.dotmatriks.animate.blink
        Me.dmDate.BackColor = System.Drawing.Color.Transparent
        Me.dmDate.Location = New System.Drawing.Point(12, 479)
        Me.dmDate.Name = "dmDate"
        Me.dmDate.offColor = System.Drawing.Color.Pink
        Me.dmDate.offShadowColor = System.Drawing.Color.DarkMagenta
        Me.dmDate.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dmDate.onShadowColor = System.Drawing.Color.Maroon
        Me.dmDate.Size = New System.Drawing.Size(119, 35)
        Me.dmDate.SizeText = 7
        Me.dmDate.StyleText = dotmatriks.dotmatriks.style.normal
        Me.dmDate.TabIndex = 2
        Me.dmDate.Text = "Dotmatriks1"
        Me.dmDate.TextShow = "pbk"
        '
        'textDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Untitled
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(929, 584)
        Me.Controls.Add(Me.dmDate)
        Me.Controls.Add(Me.dmText)
        Me.DoubleBuffered = True
        Me.Name = "textDisplay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "textDisplay"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dmText As dotmatriks.dotmatriks
    Friend WithEvents dmDate As dotmatriks.dotmatriks
End Class
