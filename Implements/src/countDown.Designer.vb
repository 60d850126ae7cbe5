<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class countDown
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
        Me.Dotmatriks1 = New dotmatriks.dotmatriks(Me.components)
        Me.SuspendLayout()
        '
        'Dotmatriks1
        '
        Me.Dotmatriks1.Animation = dotmatriks.dotmatriks.animate.moveLeft
        Me.Dotmatriks1.Location = New System.Drawing.Point(12, 9)
        Me.Dotmatriks1.Name = "Dotmatriks1"
        Me.Dotmatriks1.offColor = System.Drawing.Color.Silver
        Me.Dotmatriks1.offShadowColor = System.Drawing.Color.Maroon
        Me.Dotmatriks1.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Dotmatriks1.onShadowColor = System.Drawing.Color.Red
        Me.Dotmatriks1.Size = New System.Drawing.Size(705, 75)
        Me.Dotmatriks1.SizeText = 15
        Me.Dotmatriks1.StyleText = dotmatriks.dotmatriks.style.normal
        Me.Dotmatriks1.TabIndex = 0
        Me.Dotmatriks1.Text = "Dotmatriks1"
        Me.Dotmatriks1.TextShow = "pbk"
        '
        'countDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 262)
        Me.Controls.Add(Me.Dotmatriks1)
        Me.Name = "countDown"
        Me.Text = "countDown"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Dotmatriks1 As dotmatriks.dotmatriks
End Class
