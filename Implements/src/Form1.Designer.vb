<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnScore = New System.Windows.Forms.Button()
        Me.btnCount = New System.Windows.Forms.Button()
        Me.btnText = New System.Windows.Forms.Button()
        Me.btnTime = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnScore
        '
        Me.btnScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScore.Location = New System.Drawing.Point(12, 132)
        Me.btnScore.Name = "btnScore"
        Me.btnScore.Size = New System.Drawing.Size(160, 50)
        Me.btnScore.TabIndex = 0
        Me.btnScore.Text = "Score Board"
        Me.btnScore.UseVisualStyleBackColor = True
        '
        'btnCount
        '
        Me.btnCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCount.Location = New System.Drawing.Point(12, 188)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(160, 50)
        Me.btnCount.TabIndex = 1
        Me.btnCount.Text = "Count Down Timer"
        Me.btnCount.UseVisualStyleBackColor = True
        '
        'btnText
        '
        Me.btnText.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnText.Location = New System.Drawing.Point(12, 244)
        Me.btnText.Name = "btnText"
        Me.btnText.Size = New System.Drawing.Size(160, 50)
        Me.btnText.TabIndex = 2
        Me.btnText.Text = "Text Display"
        Me.btnText.UseVisualStyleBackColor = True
        '
        'btnTime
        '
        Me.btnTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTime.Location = New System.Drawing.Point(12, 300)
        Me.btnTime.Name = "btnTime"
        Me.btnTime.Size = New System.Drawing.Size(160, 50)
        Me.btnTime.TabIndex = 3
        Me.btnTime.Text = "Time Display"
        Me.btnTime.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(49, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 26)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "MENU"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(188, 362)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnTime)
        Me.Controls.Add(Me.btnText)
        Me.Controls.Add(Me.btnCount)
        Me.Controls.Add(Me.btnScore)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DRAVOLIA"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnScore As System.Windows.Forms.Button
    Friend WithEvents btnCount As System.Windows.Forms.Button
    Friend WithEvents btnText As System.Windows.Forms.Button
    Friend WithEvents btnTime As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
