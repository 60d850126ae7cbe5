Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Shows a Component1 and a DotMatrix on one form, both drawing the text, the animation and the
''' style given on the command line, for example: HELLO moveLeft normal
''' </summary>
Module Example
    Sub Main(ByVal args As String())
        Dim text As String = If(args.Length > 0, args(0), "HELLO")
        Dim animation As String = If(args.Length > 1, args(1), "none")
        Dim style As String = If(args.Length > 2, args(2), "normal")
        Dim window As New Form With {.Text = "Example", .ClientSize = New Size(640, 200)}
        Dim controls() As Object = {New ClassLibrary1.Component1 With {.Location = New Point(10, 30)},
                                    New DotMatrix.DotMatrix With {.Location = New Point(10, 120)}}
        For Each control As Object In controls
            control.SizeText = 10
            control.onColor = Color.Red
            control.offColor = Color.Silver
            control.onShadowColor = Color.Red
            control.offShadowColor = Color.Maroon
            control.TextShow = text
            control.StyleText = [Enum].Parse(control.StyleText.GetType(), style)
            control.Animation = [Enum].Parse(control.Animation.GetType(), animation)
            window.Controls.Add(control)
        Next
        Application.Run(window)
    End Sub
End Module
