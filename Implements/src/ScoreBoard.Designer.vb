<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScoreBoard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScoreBoard))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.txtSetHome = New System.Windows.Forms.TextBox()
        Me.btnSetHome = New System.Windows.Forms.Button()
        Me.btnSetGuest = New System.Windows.Forms.Button()
        Me.txtSetGuest = New System.Windows.Forms.TextBox()
        Me.dotTime = New dotmatriks.dotmatriks(Me.components)
        Me.dotHome = New dotmatriks.dotmatriks(Me.components)
        Me.dotTogo = New dotmatriks.dotmatriks(Me.components)
        Me.dotGuest = New dotmatriks.dotmatriks(Me.components)
        Me.tmTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.gbScore = New System.Windows.Forms.GroupBox()
        Me.gbFinish = New System.Windows.Forms.GroupBox()
        Me.dotWin = New dotmatriks.dotmatriks(Me.components)
        Me.dotWiner = New dotmatriks.dotmatriks(Me.components)
        Me.gbScore.SuspendLayout()
        Me.gbFinish.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(47, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 31)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "HOME"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(256, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 31)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "TO GO"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(452, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 31)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "GUEST"
        '
        'btnSet
        '
        Me.btnSet.Location = New System.Drawing.Point(272, 407)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(105, 35)
        Me.btnSet.TabIndex = 4
        Me.btnSet.Text = "SET BOARD"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'txtSetHome
        '
        Me.txtSetHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetHome.Location = New System.Drawing.Point(70, 411)
        Me.txtSetHome.Name = "txtSetHome"
        Me.txtSetHome.Size = New System.Drawing.Size(45, 26)
        Me.txtSetHome.TabIndex = 8
        '
        'btnSetHome
        '
        Me.btnSetHome.Location = New System.Drawing.Point(121, 411)
        Me.btnSetHome.Name = "btnSetHome"
        Me.btnSetHome.Size = New System.Drawing.Size(47, 26)
        Me.btnSetHome.TabIndex = 9
        Me.btnSetHome.Text = "Set"
        Me.btnSetHome.UseVisualStyleBackColor = True
        '
        'btnSetGuest
        '
        Me.btnSetGuest.Location = New System.Drawing.Point(536, 411)
        Me.btnSetGuest.Name = "btnSetGuest"
        Me.btnSetGuest.Size = New System.Drawing.Size(47, 26)
        Me.btnSetGuest.TabIndex = 11
        Me.btnSetGuest.Text = "Set"
        Me.btnSetGuest.UseVisualStyleBackColor = True
        '
        'txtSetGuest
        '
        Me.txtSetGuest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetGuest.Location = New System.Drawing.Point(485, 411)
        Me.txtSetGuest.Name = "txtSetGuest"
        Me.txtSetGuest.Size = New System.Drawing.Size(45, 26)
        Me.txtSetGuest.TabIndex = 10
        '
        'dotTime
        '
        Me.dotTime.Animation = dotmatriks.dotmatriks.animate.none
        Me.dotTime.Location = New System.Drawing.Point(28, 54)
        Me.dotTime.Name = "dotTime"
        Me.dotTime.offColor = System.Drawing.Color.Pink
        Me.dotTime.offShadowColor = System.Drawing.Color.Maroon
        Me.dotTime.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dotTime.onShadowColor = System.Drawing.Color.Red
        Me.dotTime.Size = New System.Drawing.Size(80, 80)
        Me.dotTime.SizeText = 16
        Me.dotTime.StyleText = dotmatriks.dotmatriks.style.gradient
        Me.dotTime.TabIndex = 12
        Me.dotTime.Text = "Dotmatriks1"
        Me.dotTime.TextShow = "a"
        '
        'dotHome
        '
        Me.dotHome.Animation = dotmatriks.dotmatriks.animate.none
        Me.dotHome.Location = New System.Drawing.Point(28, 256)
        Me.dotHome.Name = "dotHome"
        Me.dotHome.offColor = System.Drawing.Color.LightPink
        Me.dotHome.offShadowColor = System.Drawing.Color.Maroon
        Me.dotHome.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dotHome.onShadowColor = System.Drawing.Color.Red
        Me.dotHome.Size = New System.Drawing.Size(75, 75)
        Me.dotHome.SizeText = 15
        Me.dotHome.StyleText = dotmatriks.dotmatriks.style.gradient
        Me.dotHome.TabIndex = 13
        Me.dotHome.Text = "Dotmatriks1"
        Me.dotHome.TextShow = "a"
        '
        'dotTogo
        '
        Me.dotTogo.Animation = dotmatriks.dotmatriks.animate.none
        Me.dotTogo.Location = New System.Drawing.Point(208, 256)
        Me.dotTogo.Name = "dotTogo"
        Me.dotTogo.offColor = System.Drawing.Color.LightPink
        Me.dotTogo.offShadowColor = System.Drawing.Color.Maroon
        Me.dotTogo.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dotTogo.onShadowColor = System.Drawing.Color.Red
        Me.dotTogo.Size = New System.Drawing.Size(75, 75)
        Me.dotTogo.SizeText = 15
        Me.dotTogo.StyleText = dotmatriks.dotmatriks.style.gradient
        Me.dotTogo.TabIndex = 14
        Me.dotTogo.Text = "Dotmatriks1"
        Me.dotTogo.TextShow = "a"
        '
        'dotGuest
        '
        Me.dotGuest.Animation = dotmatriks.dotmatriks.animate.none
        Me.dotGuest.Location = New System.Drawing.Point(413, 256)
        Me.dotGuest.Name = "dotGuest"
        Me.dotGuest.offColor = System.Drawing.Color.LightPink
        Me.dotGuest.offShadowColor = System.Drawing.Color.Maroon
        Me.dotGuest.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dotGuest.onShadowColor = System.Drawing.Color.Red
        Me.dotGuest.Size = New System.Drawing.Size(75, 75)
        Me.dotGuest.SizeText = 15
        Me.dotGuest.StyleText = dotmatriks.dotmatriks.style.gradient
        Me.dotGuest.TabIndex = 15
        Me.dotGuest.Text = "Dotmatriks1"
        Me.dotGuest.TextShow = "a"
        '
        'tmTimer
        '
        Me.tmTimer.Interval = 1000
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'gbScore
        '
        Me.gbScore.BackColor = System.Drawing.Color.Transparent
        Me.gbScore.Controls.Add(Me.dotTime)
        Me.gbScore.Controls.Add(Me.dotGuest)
        Me.gbScore.Controls.Add(Me.Label3)
        Me.gbScore.Controls.Add(Me.dotTogo)
        Me.gbScore.Controls.Add(Me.Label2)
        Me.gbScore.Controls.Add(Me.dotHome)
        Me.gbScore.Controls.Add(Me.Label4)
        Me.gbScore.Controls.Add(Me.btnSetGuest)
        Me.gbScore.Controls.Add(Me.btnSet)
        Me.gbScore.Controls.Add(Me.txtSetGuest)
        Me.gbScore.Controls.Add(Me.txtSetHome)
        Me.gbScore.Controls.Add(Me.btnSetHome)
        Me.gbScore.Location = New System.Drawing.Point(12, 12)
        Me.gbScore.Name = "gbScore"
        Me.gbScore.Size = New System.Drawing.Size(652, 519)
        Me.gbScore.TabIndex = 16
        Me.gbScore.TabStop = False
        Me.gbScore.Text = "SCORE"
        '
        'gbFinish
        '
        Me.gbFinish.BackColor = System.Drawing.Color.Transparent
        Me.gbFinish.Controls.Add(Me.dotWin)
        Me.gbFinish.Controls.Add(Me.dotWiner)
        Me.gbFinish.Location = New System.Drawing.Point(12, 12)
        Me.gbFinish.Name = "gbFinish"
        Me.gbFinish.Size = New System.Drawing.Size(652, 519)
        Me.gbFinish.TabIndex = 17
        Me.gbFinish.TabStop = False
        Me.gbFinish.Text = "WINNER"
        '
        'dotWin
        '
        Me.dotWin.Animation = dotmatriks.dotmatriks.animate.moveLeftRight
        Me.dotWin.Location = New System.Drawing.Point(161, 282)
        Me.dotWin.Name = "dotWin"
        Me.dotWin.offColor = System.Drawing.Color.Pink
        Me.dotWin.offShadowColor = System.Drawing.Color.Maroon
        Me.dotWin.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dotWin.onShadowColor = System.Drawing.Color.Red
        Me.dotWin.Size = New System.Drawing.Size(349, 100)
        Me.dotWin.SizeText = 20
        Me.dotWin.StyleText = dotmatriks.dotmatriks.style.gradient
        Me.dotWin.TabIndex = 1
        Me.dotWin.Text = "Dotmatriks1"
        Me.dotWin.TextShow = "WIN"
        '
        'dotWiner
        '
        Me.dotWiner.Animation = dotmatriks.dotmatriks.animate.insertOneByOne
        Me.dotWiner.Location = New System.Drawing.Point(28, 134)
        Me.dotWiner.Name = "dotWiner"
        Me.dotWiner.offColor = System.Drawing.Color.Pink
        Me.dotWiner.offShadowColor = System.Drawing.Color.Maroon
        Me.dotWiner.onColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dotWiner.onShadowColor = System.Drawing.Color.Red
        Me.dotWiner.Size = New System.Drawing.Size(391, 85)
        Me.dotWiner.SizeText = 17
        Me.dotWiner.StyleText = dotmatriks.dotmatriks.style.gradient
        Me.dotWiner.TabIndex = 0
        Me.dotWiner.Text = "Dotmatriks1"
        Me.dotWiner.TextShow = "    "
        '
        'ScoreBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = Global.[Implements].My.Resources.Resources.Billboard
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(719, 541)
        Me.Controls.Add(Me.gbFinish)
        Me.Controls.Add(Me.gbScore)
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "ScoreBoard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ScoreBoard"
        Me.gbScore.ResumeLayout(False)
        Me.gbScore.PerformLayout()
        Me.gbFinish.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents txtSetHome As System.Windows.Forms.TextBox
    Friend WithEvents btnSetHome As System.Windows.Forms.Button
    Friend WithEvents btnSetGuest As System.Windows.Forms.Button
    Friend WithEvents txtSetGuest As System.Windows.Forms.TextBox
    Friend WithEvents dotTime As dotmatriks.dotmatriks
    Friend WithEvents dotHome As dotmatriks.dotmatriks
    Friend WithEvents dotTogo As dotmatriks.dotmatriks
    Friend WithEvents dotGuest As dotmatriks.dotmatriks
    Friend WithEvents tmTimer As System.Windows.Forms.Timer
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents gbScore As System.Windows.Forms.GroupBox
    Friend WithEvents gbFinish As System.Windows.Forms.GroupBox
    Friend WithEvents dotWin As dotmatriks.dotmatriks
    Friend WithEvents dotWiner As dotmatriks.dotmatriks
End Class
