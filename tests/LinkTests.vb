Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports _18F45K22

''' <summary>Every job that uses the port, against the board stand-in over a socat link.</summary>
Public Class LinkTests

    ''' <summary>
    ''' Waits first because the socat link may appear after the form has filled its port list. Then
    ''' it picks the port and 9600 baud and clicks the start button, leaving the outcome to the
    ''' caller's asserts.
    ''' </summary>
    Private Shared Sub Connect(ByVal form As Form1, ByVal port As String)
        Dim ports = Find(Of ComboBox)(form, "portComboBx")
        Assert.True(WaitFor(Function() ports.Items.Contains(port)), "the port is not in the list")
        ports.SelectedItem = port
        Find(Of ComboBox)(form, "baudComboBx").SelectedItem = "9600"
        Click(Find(Of Button)(form, "comstartBtn"))
    End Sub

    ''' <summary>
    ''' The send box also carries the form's status messages, such as "Ready&gt;" and the failure
    ''' texts these tests expect.
    ''' </summary>
    Private Shared Function Typed(ByVal form As Form1) As TextBox
        Return Find(Of TextBox)(form, "sndTextbox")
    End Function

    <Fact>
    Public Sub PortListFollowsThePorts()
        Using form As Form1 = OpenForm()
            Dim ports = Find(Of ComboBox)(form, "portComboBx")
            ' The port list must follow the link file: absent before socat makes it, present while
            ' it exists, gone once Dispose deletes it. So the list has to be refreshed while the
            ' form runs.
            Assert.DoesNotContain(Link.Port, ports.Items.Cast(Of String))
            Using link As New Link()
                Assert.True(WaitFor(Function() ports.Items.Contains(Link.Port)))
            End Using
            Assert.True(WaitFor(Function() Not ports.Items.Contains(Link.Port)))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectProbesTheBoardAndDisconnectSaysGoodbye()
        Using link As New Link(), form As Form1 = OpenForm()
            ' The board answers polls with ADC 1000 and 25.5 °C. This test checks only the link's
            ' lifecycle, not the figures.
            link.StartBoard(1000, "25.5")
            Connect(form, Link.Port)
            ' The click is handled synchronously, so the test expects the probe's answer to have
            ' been read by the time Connect returns.
            Assert.Equal("Ready>", Typed(form).Text)
            Assert.True(link.Saw("probe"), String.Join("|", link.Printed))
            Assert.Equal(Link.Port, Find(Of Label)(form, "portselLbl").Text)
            Assert.Equal("9600", Find(Of Label)(form, "baudselLbl").Text)
            For Each button In {"sndbuttonPicBx", "autosendPicbx", "cleartxPicbx", "clearrxPicbx"}
                Assert.True(Find(Of PictureBox)(form, button).Enabled, button)
            Next
            ' No pin toggle was clicked, so the byte after 187 in the first poll is all zeros.
            Assert.True(link.Saw("poll, pins B7..C0 00000000"), String.Join("|", link.Printed))

            ' A click during a transfer only shows "wait" until the link is idle; then it is clicked again.
            Dim start = Find(Of Button)(form, "comstartBtn")
            ' Five tries bound the loop. A try ends when the button reads Connect or stopTmr has
            ' stopped, and in the latter case the next try clicks again.
            For tries = 1 To 5
                Assert.Equal("Disconnect", start.Text)
                Click(start)
                Dim waiting = DirectCast(Member(form, "stopTmr"), Windows.Forms.Timer)
                Assert.True(WaitFor(Function() start.Text = "Connect" OrElse Not waiting.Enabled))
                If start.Text = "Connect" Then Exit For
            Next
            ' The board prints goodbye only for 0xAA followed by 0x0A, so this shows that pair
            ' arrived before the port closed.
            Assert.True(link.Saw("goodbye"))
            Assert.Equal("Connect", start.Text)
            Assert.True(Find(Of ComboBox)(form, "portComboBx").Visible)
            Assert.False(Find(Of PictureBox)(form, "sndbuttonPicBx").Enabled)

            ' Connecting again to the same port shows the disconnect left the port closed and
            ' reusable.
            Connect(form, Link.Port)
            Assert.Equal("Ready>", Typed(form).Text)
        End Using
    End Sub

    <Fact>
    Public Sub LostPortIsClosedSoConnectWorksAgain()
        Using form As Form1 = OpenForm()
            ' The form outlives this link. Disposing it kills socat and deletes the pty while the
            ' port is open.
            Using link As New Link()
                link.StartBoard(1000, "25.5")
                Connect(form, Link.Port)
                Assert.Equal("Ready>", Typed(form).Text)
            End Using
            Assert.True(WaitFor(Function() Typed(form).Text = "The Port Was Disconnected During A Data Transfer"), Typed(form).Text)
            For Each timer In {"pollTmr", "temperatureUpdateTmr"}
                ' After a lost port, neither the poll timer nor the temperature timer may keep
                ' running.
                Assert.False(DirectCast(Member(form, timer), Windows.Forms.Timer).Enabled, timer)
            Next
            Using link As New Link()
                link.StartBoard(1000, "25.5")
                Connect(form, Link.Port)
                Assert.Equal("Ready>", Typed(form).Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ConnectTellsWhyItFailed()
        Using form As Form1 = OpenForm()
            ' No port has been chosen yet, so the click cannot open one.
            Click(Find(Of Button)(form, "comstartBtn"))
            Pump(500)
            Assert.Equal("Unable To Open Port", Typed(form).Text)
            Using link As New Link()
                ' The link exists but no board process reads the other end, so the probe goes
                ' unanswered and the button stays at Connect.
                Connect(form, Link.Port)
                Assert.Equal("Port Not Responding", Typed(form).Text)
                Assert.Equal("Connect", Find(Of Button)(form, "comstartBtn").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SendAutoSendReceiveAndClear()
        Using link As New Link(), form As Form1 = OpenForm()
            link.StartBoard(1000, "25.5")
            Connect(form, Link.Port)
            Dim incoming = Find(Of TextBox)(form, "rxTextbox")
            ' The board echoes text inside 2 and 3 bytes; the receive box must show it without
            ' those frame bytes.
            Typed(form).Text = "hello"
            Click(Find(Of PictureBox)(form, "sndbuttonPicBx"))
            Assert.True(link.Saw("text hello"))
            Assert.True(WaitFor(Function() incoming.Text = "hello"), incoming.Text)

            Click(Find(Of PictureBox)(form, "cleartxPicbx"))
            Click(Find(Of PictureBox)(form, "clearrxPicbx"))
            Assert.Equal("", Typed(form).Text)
            Assert.Equal("", incoming.Text)

            ' With auto-send on, the send button is disabled and each keystroke goes out alone.
            ' Press types the upper-case letter, so the board sees "O" and then "K". The receive
            ' box was cleared above, so it gathers exactly "OK".
            Click(Find(Of PictureBox)(form, "autosendPicbx"))
            Assert.False(Find(Of PictureBox)(form, "sndbuttonPicBx").Enabled)
            Press(Typed(form), Keys.O)
            Assert.True(link.Saw("text O"))
            Press(Typed(form), Keys.K)
            Assert.True(link.Saw("text K"))
            Assert.True(WaitFor(Function() incoming.Text = "OK"), incoming.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingsFiguresMinMaxAndChart()
        Using link As New Link(), form As Form1 = OpenForm()
            link.StartBoard(1000, "25.5")
            Connect(form, Link.Port)
            Dim adc = Find(Of Label)(form, "adcvalueLbl")
            Dim current = Find(Of Label)(form, "currenttemplbl")
            ' ADC 1000 travels as high 3 and low 232 (3 × 256 + 232). 25.5 °C travels as 51 half
            ' degrees, bytes 0 and 51.
            Assert.True(WaitFor(Function() adc.Text = "1000"), adc.Text)
            Assert.True(WaitFor(Function() current.Text = "25.5 °C"), current.Text)
            ' Either this minute or the one before is accepted, in case the minute rolled over
            ' between connecting and this check.
            Assert.Contains(Find(Of Label)(form, "starttimelbl").Text, {Date.Now.ToShortTimeString, Date.Now.AddMinutes(-1).ToShortTimeString})
            ' The elapsed time must still be under ten seconds.
            Assert.StartsWith("00:00:0", Find(Of Label)(form, "elapsetimeLbl").Text)

            Dim label = Find(Of Label)(form, "minmaxLbl")
            Dim value = Find(Of Label)(form, "minmaxtempvalueLbl")
            ' With a single reading, 25.5 °C is both extremes, and the label must come to show it
            ' as the maximum.
            Assert.True(WaitFor(Function() label.Text = "     Max" AndAlso value.Text = "25.5 °C", 7000), label.Text & value.Text)
            link.Say("adc 512")
            ' -3.5 °C is -7 half degrees, 0xFFF9, so the form has to read the byte pair as signed
            ' to show a minus.
            link.Say("temp -3.5")
            Assert.True(WaitFor(Function() adc.Text = "512"), adc.Text)
            Assert.True(WaitFor(Function() current.Text = "-3.5 °C"), current.Text)
            Assert.True(WaitFor(Function() label.Text = "     Min" AndAlso value.Text = "-3.5 °C", 7000), label.Text & value.Text)
            ' A reading byte of 187 (the reply's first byte) is read as data.
            link.Say("adc 187")
            ' ADC 187 travels as bytes 0 and 187, so a 187 appears inside the reply.
            Assert.True(WaitFor(Function() adc.Text = "187"), adc.Text)

            ' Series(1) holds the plotted temperatures. The newest point must be -3.5 while the
            ' earlier 25.5 is still kept.
            Dim points = Find(Of Chart)(form, "tempChart").Series(1).Points
            Assert.True(WaitFor(Function() points.Last().YValues(0) = -3.5, 2000))
            Assert.Contains(points, Function(p) p.YValues(0) = 25.5)
        End Using
    End Sub

    ''' <summary>The test answers in the board's place, so it chooses how the bytes are split.</summary>
    <Fact>
    Public Sub RepliesAndTextSplitAcrossReads()
        ' No board process here: the test owns the board's end of the pair and writes raw bytes
        ' itself.
        Using link As New Link(), board As New SerialPort(link.BoardEnd), form As Form1 = OpenForm()
            board.Open()
            ' The answer is "ok", not the board's "ready", yet Ready> is expected. So any line
            ' ending in a line feed must count as the probe's answer.
            Threading.Tasks.Task.Run(Sub() board.Write(board.ReadTo(vbLf) & "ok" & vbLf))
            Connect(form, Link.Port)
            Assert.Equal("Ready>", Typed(form).Text)
            Dim adc = Find(Of Label)(form, "adcvalueLbl")
            Dim incoming = Find(Of TextBox)(form, "rxTextbox")

            board.Write({187, 3}, 0, 2)
            Pump(100)
            ' The reply is split after two bytes with 100 ms of pumping between writes, so the
            ' form must hold a partial reply. 3 × 256 + 232 gives 1000.
            board.Write({232, 0, 51}, 0, 3)
            Assert.True(WaitFor(Function() adc.Text = "1000"), adc.Text)

            board.Write({2, AscW("h"c), AscW("i"c)}, 0, 3)
            Pump(100)
            ' The text frame is split before its closing 3, so "hi!" may appear only once the
            ' frame ends.
            board.Write({AscW("!"c), 3}, 0, 2)
            Assert.True(WaitFor(Function() incoming.Text = "hi!"), incoming.Text)

            ' A whole reply (ADC 0 × 256 + 100 = 100, temperature 40 halves) and then a separate
            ' text frame. The text must be appended to the earlier "hi!".
            board.Write({187, 0, 100, 0, 40}, 0, 5)
            Pump(100)
            board.Write({2, AscW("o"c), AscW("k"c), 3}, 0, 4)
            Assert.True(WaitFor(Function() incoming.Text = "hi!ok"), incoming.Text)
            Assert.True(WaitFor(Function() adc.Text = "100"), adc.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PinsReachTheBoardOnceTheOnTimeIsDue()
        Using link As New Link(), form As Form1 = OpenForm()
            link.StartBoard(1000, "25.5")
            Dim box = Find(Of TextBox)(form, "ontimeTextbox")
            ' The on time is two minutes ahead, written as hh:mm tt in the invariant culture.
            ' Arming it and then setting B7 and C0 must keep the pins from being sent.
            box.Text = Date.Now.AddMinutes(2).ToString("hh:mm tt", Globalization.CultureInfo.InvariantCulture)
            Click(Find(Of PictureBox)(form, "delayonPicBx"))
            Click(Find(Of PictureBox)(form, "B7"))
            Click(Find(Of PictureBox)(form, "C0"))
            Connect(form, Link.Port)
            Assert.True(link.Saw("poll, pins B7..C0 00000000"))
            Pump(500)
            ' Half a second more of polls must still carry zeros while the on time is armed.
            Assert.DoesNotContain("poll, pins B7..C0 10000001", link.Printed)

            ' Clicking the arm button again disarms it, and the next poll must carry 10000001,
            ' that is B7 and C0.
            Click(Find(Of PictureBox)(form, "delayonPicBx"))
            Assert.True(link.Saw("poll, pins B7..C0 10000001"))
        End Using
    End Sub

    <Fact>
    Public Sub LightsFlashOnTraffic()
        Using link As New Link(), form As Form1 = OpenForm()
            link.StartBoard(1000, "25.5")
            Dim lit As New List(Of String)
            For Each light In {"rxRdobtn", "txRdobtn"}
                Dim button = Find(Of RadioButton)(form, light)
                ' The lights may only flash, so every moment each one is checked is recorded
                ' rather than sampled once.
                AddHandler button.CheckedChanged, Sub() If button.Checked Then lit.Add(light)
            Next
            Connect(form, Link.Port)
            Assert.True(WaitFor(Function() lit.Contains("rxRdobtn") AndAlso lit.Contains("txRdobtn")))
        End Using
    End Sub

    <Fact>
    Public Sub ExitWithThePortOpenSaysGoodbyeFirst()
        Using link As New Link()
            ' Not in a Using block, because clicking exit disposes the form itself.
            Dim form As Form1 = OpenForm()
            link.StartBoard(1000, "25.5")
            Connect(form, Link.Port)
            Assert.Equal("Ready>", Typed(form).Text)
            Click(Find(Of PictureBox)(form, "exitPicBx"))
            Assert.True(WaitFor(Function() form.IsDisposed))
            Assert.True(link.Saw("goodbye"))
        End Using
    End Sub

End Class
