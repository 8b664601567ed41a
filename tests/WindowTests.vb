Imports System.Drawing.Text
Imports System.IO.Ports
Imports System.Resources
Imports System.Windows.Forms.DataVisualization.Charting
Imports _18F45K22

Public Class WindowTests

    <Fact>
    Public Sub StartShowsPortsFontClockAndSplash()
        Using form As Form1 = OpenForm()
            ' The window has no border, which is why dragging and the minimise and exit buttons
            ' are the form's own.
            Assert.Equal(FormBorderStyle.None, form.FormBorderStyle)
            ' The list must equal the system's port names in the same order.
            Assert.Equal(SerialPort.GetPortNames(), Find(Of ComboBox)(form, "portComboBx").Items.Cast(Of String)())
            Assert.Equal(10, Find(Of ComboBox)(form, "baudComboBx").Items.Count)

            Dim fonts As New PrivateFontCollection
            ' The "lcars" resource bytes are loaded into a private font collection only to learn
            ' the family name the title label must use at 28 points.
            Dim bytes = DirectCast(New ResourceManager("_18F45K22.Resources", GetType(Form1).Assembly).GetObject("lcars"), Byte())
            Dim memory = Runtime.InteropServices.Marshal.AllocCoTaskMem(bytes.Length)
            Runtime.InteropServices.Marshal.Copy(bytes, 0, memory, bytes.Length)
            fonts.AddMemoryFont(memory, bytes.Length)
            Assert.Equal(fonts.Families(0).Name, Find(Of Label)(form, "titleLbl").Font.Name)
            Assert.Equal(28, Find(Of Label)(form, "titleLbl").Font.Size)

            Dim clock = Find(Of Label)(form, "timeLbl")
            ' The clock shows the long time, and it must change again within two seconds, so it
            ' keeps ticking while the form runs.
            Assert.True(WaitFor(Function() clock.Text = Date.Now.ToLongTimeString, 2000), clock.Text)
            Dim shown = clock.Text
            Assert.True(WaitFor(Function() clock.Text <> shown, 2000))

            Dim splash = Find(Of Chart)(form, "tempChart").Series(1).Points
            ' Before any connection the temperature series shows a splash of exactly two zero
            ' points.
            Assert.Equal({0.0, 0.0}, splash.Select(Function(p) p.YValues(0)))
        End Using
    End Sub

    <Fact>
    Public Sub DragMinimiseAndExit()
        Dim form As Form1 = OpenForm()
        Dim start = form.Location
        ' A press at (10, 5) and a move to (14, 8) shift the form by 4 and 3. After the button is
        ' released, a further move to (40, 40) must not move it.
        Raise(form, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
        Raise(form, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 8, 0))
        Raise(form, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 14, 8, 0))
        Raise(form, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 40, 40, 0))
        Assert.Equal(New Point(start.X + 4, start.Y + 3), form.Location)

        Click(Find(Of PictureBox)(form, "minPicBx"))
        Assert.True(WaitFor(Function() form.WindowState = FormWindowState.Minimized))

        Click(Find(Of PictureBox)(form, "exitPicBx"))
        ' Checked without pumping: the exit click disposes the form before the click returns.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub PictureButtonsLightUnderThePointer()
        Using form As Form1 = OpenForm()
            ' Each entry gives the normal image and then the lit one. The delay button and all
            ' eight pins share the buttonoff pair.
            Dim buttons = New Dictionary(Of String, String) From {
                {"minPicBx", "Min2 Min_Lite2"}, {"exitPicBx", "Exit2 Exit_Lite2"}, {"sndbuttonPicBx", "Send Send_Lite"},
                {"cleartxPicbx", "Clear Clear_Lite"}, {"clearrxPicbx", "RxClear RxClear_Lite"},
                {"autosendPicbx", "AutoSendDisable AutoSendDisable_Lite"}, {"delayonPicBx", "buttonoff buttonoff_Lite"}}
            For Each pin In {"B7", "B6", "C5", "C4", "C3", "C2", "C1", "C0"}
                buttons.Add(pin, "buttonoff buttonoff_Lite")
            Next
            For Each pair In buttons
                Dim button = Find(Of PictureBox)(form, pair.Key)
                Dim images = pair.Value.Split(" "c)
                Raise(button, "OnMouseEnter", EventArgs.Empty)
                Assert.Equal(Art(images(1)).ToArgb(), Shade(button.Image).ToArgb())
                Raise(button, "OnMouseLeave", EventArgs.Empty)
                Assert.Equal(Art(images(0)).ToArgb(), Shade(button.Image).ToArgb())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SettingsTipIsDrawnInTheWindowsColours()
        Using form As Form1 = OpenForm()
            Dim tip = DirectCast(Member(form, "ToolTip1"), ToolTip)
            Dim label = Find(Of Label)(form, "commLbl")
            Assert.Equal("8 / 1 / N", tip.GetToolTip(label))
            Using canvas As New Bitmap(80, 24)
                For Each pass In {1, 2}
                    Using g = Graphics.FromImage(canvas)
                        g.Clear(Color.Black)
                        Dim e As New DrawToolTipEventArgs(g, form, label, New Rectangle(0, 0, 80, 24), tip.GetToolTip(label), tip.BackColor, tip.ForeColor, form.Font)
                        GetType(ToolTip).GetMethod("OnDraw", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tip, {e})
                    End Using
                Next
                ' The background pixel must be RGB 154, 153, 255 whatever BackColor the args
                ' carry. The middle row must hold some other colour, showing the text was drawn.
                Assert.Equal(Color.FromArgb(154, 153, 255).ToArgb(), canvas.GetPixel(1, 1).ToArgb())
                Dim inked = Enumerable.Range(0, 80).Any(Function(x) canvas.GetPixel(x, 12) <> canvas.GetPixel(1, 1))
                Assert.True(inked, "no text in the tip")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub GroupBoxDrawsItsBorderBehindTheCaption()
        ' A red border on a black box, so any red pixel can only come from the border.
        Using box As New myGroupBox With {.Text = "Port", .BorderColor = Color.Red, .BackColor = Color.Black, .ForeColor = Color.White, .Size = New Size(120, 60)}
            Using canvas As New Bitmap(120, 60), g = Graphics.FromImage(canvas)
                g.Clear(Color.Black)
                Raise(box, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, 120, 60)))
                Dim caption = TextRenderer.MeasureText(box.Text, box.Font)
                Dim line = caption.Height \ 2
                Dim red = Color.Red.ToArgb()
                Assert.Equal(red, canvas.GetPixel(0, 40).ToArgb())
                Assert.Equal(red, canvas.GetPixel(119, 40).ToArgb())
                Assert.Equal(red, canvas.GetPixel(60, 59).ToArgb())
                ' The top edge runs at half the caption's height. It is red to the right of the
                ' caption but not under its middle, so the caption covers it.
                Assert.Equal(red, canvas.GetPixel(caption.Width + 10, line).ToArgb())
                Assert.NotEqual(red, canvas.GetPixel(caption.Width \ 2, line).ToArgb())
                ' Above the top line, no red may reach the canvas.
                Assert.Equal(0, canvas.GetPixel(0, line - 2).R)

                ' A part uncovered inside the box is repainted with nothing of the border or caption in it.
                Dim part As New Rectangle(40, 20, 60, 30)
                g.Clear(Color.Blue)
                g.SetClip(part)
                Raise(box, "OnPaint", New PaintEventArgs(g, part))
                ' Every pixel of the clipped part must remain the blue it was cleared to.
                For x = part.Left To part.Right - 1
                    For y = part.Top To part.Bottom - 1
                        Assert.Equal(Color.Blue.ToArgb(), canvas.GetPixel(x, y).ToArgb())
                    Next
                Next
            End Using
        End Using
    End Sub

End Class
