' Window tests for Form1, kept in one class: forms on two xunit threads at once interfere under mono.
Public Class Form1Tests

    <Fact>
    Public Sub StartOpensForm1AsMainForm()
        ' Stays Nothing until the first Idle event that finds an open form, and the panel colour
        ' is read there because closing the main form ends the message loop and returns control
        ' here.
        Dim opened As Form = Nothing
        Dim panelColor As Color
        Dim closeMainForm As EventHandler =
            Sub(sender, e)
                ' The Nothing check makes the handler act only once, so Idle events raised while
                ' the application shuts down do nothing.
                If opened Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                    opened = Application.OpenForms(0)
                    panelColor = opened.Controls("Panel1").BackColor
                    opened.Close()
                End If
            End Sub
        AddHandler Application.Idle, closeMainForm
        Try
            ' Calls the program's entry point with an empty argument array; this blocks inside the
            ' message loop until the Idle handler closes the form.
            GetType(WindowsApplication1.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        Finally
            ' Removed in Finally so that if the entry point throws before a form is caught, the
            ' handler cannot close forms opened by later tests.
            RemoveHandler Application.Idle, closeMainForm
        End Try
        Assert.IsType(Of WindowsApplication1.Form1)(opened)
        Assert.Equal(Color.LightBlue.ToArgb(), panelColor.ToArgb())
    End Sub

    <Fact>
    Public Sub ClickDrawsTheCurveAndThreeMarkers()
        Using form As New WindowsApplication1.Form1
            form.Show()
            DirectCast(form.Controls.Find("realizar", True)(0), Button).PerformClick()
            RunFor(3)
            Dim panel = form.Controls("Panel1")
            Dim pixels = Capture(panel)
            AssertTraceOnCurve(panel, pixels)
            ' Each marker is 40 units across; old ones are painted over in the panel colour.
            Dim markerArea = Math.PI * (20 * panel.Width / 2000.0 + 1) ^ 2
            Dim beige = PixelsWhere(pixels, Function(c) c.ToArgb() = Color.Beige.ToArgb()).Count
            ' Needs at least one beige pixel, but no more than three markers' worth.
            Assert.InRange(beige, 1, CInt(3 * markerArea))
        End Using
    End Sub

    <Fact>
    Public Sub SecondClickStartsOverOnTheSameCurve()
        Using form As New WindowsApplication1.Form1
            form.Show()
            Dim button = DirectCast(form.Controls.Find("realizar", True)(0), Button)
            button.PerformClick()
            RunFor(2)
            button.PerformClick()
            RunFor(1)
            Dim panel = form.Controls("Panel1")
            ' Forces a repaint after the restart, so the capture shows what the panel draws now.
            panel.Refresh()
            RunFor(2)
            AssertTraceOnCurve(panel, Capture(panel))
        End Using
    End Sub

    ''' <summary>
    ''' Pumps messages against a wall-clock deadline so timers and paints run on the test thread;
    ''' the short sleep avoids spinning.
    ''' </summary>
    Private Shared Sub RunFor(ByVal seconds As Double)
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    Private Shared Function Capture(ByVal panel As Control) As Bitmap
        Dim shot As New Bitmap(panel.ClientSize.Width, panel.ClientSize.Height)
        Using g = Graphics.FromImage(shot)
            ' Copies real screen pixels, so the form must be shown and not covered.
            g.CopyFromScreen(panel.PointToScreen(Point.Empty), Point.Empty, shot.Size)
        End Using
        Return shot
    End Function

    Private Shared Function PixelsWhere(ByVal shot As Bitmap, ByVal match As Func(Of Color, Boolean)) As List(Of Point)
        Dim found As New List(Of Point)
        For px = 0 To shot.Width - 1
            For py = 0 To shot.Height - 1
                If match(shot.GetPixel(px, py)) Then found.Add(New Point(px, py))
            Next
        Next
        Return found
    End Function

    ' Every black pixel must lie within 3 px of x = 500 sin 3t, y = 500 sin(4t - pi/4), mapped from
    ' +-1000 units onto the panel's own size with y upward.
    Private Shared Sub AssertTraceOnCurve(ByVal panel As Control, ByVal shot As Bitmap)
        Dim curve As New List(Of PointF)
        ' Step 0.002 gives about 3142 samples; at t = 0 on a 400 px high panel, y = (1000 + 353.6)
        ' × 400 / 2000 ≈ 270.7.
        For t = 0.0 To 2 * Math.PI Step 0.002
            curve.Add(New PointF(CSng((500 * Math.Sin(3 * t) + 1000) * panel.Width / 2000),
                                 CSng((1000 - 500 * Math.Sin(4 * t - Math.PI / 4)) * panel.Height / 2000)))
        Next
        ' Any pixel with all channels under 80 counts as black, which tolerates antialiased edges.
        Dim black = PixelsWhere(shot, Function(c) c.R < 80 AndAlso c.G < 80 AndAlso c.B < 80)
        For Each pixel In black
            ' 9 is 3 squared, which gives the 3 px tolerance.
            Assert.True(curve.Any(Function(p) (p.X - pixel.X) ^ 2 + (p.Y - pixel.Y) ^ 2 <= 9), $"black pixel off the curve at {pixel}")
        Next
        ' Stops an empty panel from passing.
        Assert.True(black.Count > 100, $"only {black.Count} black pixels drawn")
    End Sub
End Class
