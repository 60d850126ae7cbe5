Imports System.Collections.Concurrent
Imports System.Drawing
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one STA thread: the My.Forms default instances, their timers and the
''' display's message queue all belong to the thread that made them.
''' </summary>
Module UI
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each job In work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Pumps the real message loop, so that timers tick, until the condition holds or the seconds
    ''' run out; returns the condition.
    ''' </summary>
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While Date.Now < deadline
        Return condition()
    End Function
End Module

''' <summary>
''' Looks at what a dot-matrix control draws: it paints the control into a bitmap and samples the
''' centre of every dot cell. A lit dot is red; off dots are pale, grey or black.
''' </summary>
Module Dots
    Function Lit(control As Control) As HashSet(Of Point)
        Dim pitch As Integer = CObj(control).SizeText
        Dim cells As New HashSet(Of Point)
        Using picture As New Bitmap(control.Width, control.Height), g = Graphics.FromImage(picture)
            g.Clear(Color.White)
            GetType(Control).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New PaintEventArgs(g, New Rectangle(Point.Empty, picture.Size))})
            For col = 0 To picture.Width \ pitch - 1
                For row = 0 To picture.Height \ pitch - 1
                    Dim dot = picture.GetPixel(col * pitch + pitch \ 2, row * pitch + pitch \ 2)
                    If dot.R > 100 AndAlso dot.G < 100 Then cells.Add(New Point(col, row))
                Next
            Next
        End Using
        Return cells
    End Function

    ''' <summary>
    ''' The next frame that the control repaints and that differs from the one given: the control is
    ''' drawn again only when it has been invalidated, as the screen is.
    ''' </summary>
    Function NextFrame(control As Control, frame As HashSet(Of Point)) As HashSet(Of Point)
        Dim found As HashSet(Of Point) = frame
        Dim invalidated As Boolean = False
        Dim handler As InvalidateEventHandler = Sub(sender, e) invalidated = True
        AddHandler control.Invalidated, handler
        UI.WaitFor(Function()
                       If invalidated Then
                           invalidated = False
                           found = Lit(control)
                       End If
                       Return Not found.SetEquals(frame)
                   End Function)
        RemoveHandler control.Invalidated, handler
        Return found
    End Function

    ''' <summary>
    ''' The dots that "10" lights: the glyphs of 1 and 0, six columns apart.
    ''' </summary>
    Function Ten() As IEnumerable(Of Point)
        Dim one = {New Point(2, 0), New Point(1, 1), New Point(2, 1), New Point(2, 2), New Point(2, 3), New Point(1, 4), New Point(2, 4), New Point(3, 4)}
        Dim zero = {New Point(1, 0), New Point(2, 0), New Point(3, 0), New Point(0, 1), New Point(4, 1), New Point(0, 2), New Point(4, 2), New Point(0, 3), New Point(4, 3), New Point(1, 4), New Point(2, 4), New Point(3, 4)}
        Return one.Concat(zero.Select(Function(cell) New Point(cell.X + 6, cell.Y)))
    End Function

    ''' <summary>
    ''' The letters that a frame lights: each takes six columns.
    ''' </summary>
    Function Letters(frame As HashSet(Of Point)) As Integer
        Return frame.Select(Function(cell) cell.X \ 6).Distinct().Count()
    End Function

    ''' <summary>
    ''' The texts that the control shows in turn as its timers tick, the one it shows now first.
    ''' </summary>
    Function Texts(control As Control, count As Integer) As List(Of String)
        Dim seen As New List(Of String) From {CObj(control).TextShow}
        UI.WaitFor(Function()
                       If seen.Last() <> CObj(control).TextShow Then seen.Add(CObj(control).TextShow)
                       Return seen.Count = count
                   End Function)
        Return seen
    End Function

    ''' <summary>
    ''' From one tick to the next every lit dot moves by one step, (-1, 0) for moveLeft; dots that
    ''' leave the control are gone.
    ''' </summary>
    Sub AssertMoves(control As Control, by As Size)
        Dim pitch As Integer = CObj(control).SizeText
        Dim first = NextFrame(control, Lit(control))
        Dim second = NextFrame(control, first)
        Dim shifted = first.Select(Function(cell) cell + by).Where(Function(cell) cell.X >= 0 AndAlso cell.Y >= 0 AndAlso cell.X < control.Width \ pitch AndAlso cell.Y < control.Height \ pitch)
        Assert.NotEmpty(second)
        Assert.True(second.SetEquals(shifted))
    End Sub

    ''' <summary>
    ''' outOneByOne: each tick lights one letter fewer, down to none. A shorter text given while it
    ''' runs is lit in full.
    ''' </summary>
    Sub AssertOutOneByOne(control As Control, length As Integer)
        Dim frame = Lit(control)
        Dim counts As New List(Of Integer) From {Letters(frame)}
        For tick = 1 To length + 2
            frame = NextFrame(control, frame)
            counts.Add(Letters(frame))
        Next
        Dim start = counts.IndexOf(length)
        Assert.InRange(start, 0, 2)
        Assert.Equal(Enumerable.Range(0, length + 1).Reverse(), counts.Skip(start).Take(length + 1))
        Assert.True(UI.WaitFor(Function() Letters(Lit(control)) = length))
        CObj(control).TextShow = "1"
        Assert.Equal(1, Letters(Lit(control)))
    End Sub

    ''' <summary>
    ''' Blinks the control's one letter until its counter passes 5, the bounce limit for one letter,
    ''' then bounces it: it starts one column right, and keeps the lit colour set here. Then
    ''' insertOneByOne starts from the letter, with the blank step after it.
    ''' </summary>
    Sub AssertSwitchingStartsAfresh(control As Object)
        control.onColor = Color.Red
        control.Animation = [Enum].Parse(control.Animation.GetType(), "blink")
        UI.WaitFor(Function() False, 3.5)
        control.Animation = [Enum].Parse(control.Animation.GetType(), "moveLeftRight")
        AssertMoves(control, New Size(1, 0))
        Assert.Equal(Color.Red, control.onColor)
        control.Animation = [Enum].Parse(control.Animation.GetType(), "insertOneByOne")
        Dim text As String = control.TextShow
        Assert.Equal({text, " ", text}, Texts(control, 3))
    End Sub
End Module
