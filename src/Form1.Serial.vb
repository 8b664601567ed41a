' Runs the serial link between this form and a microcontroller board: opening and probing the
' port, sending typed text framed by byte 2 and byte 3, polling the board with a request byte, and
' turning its five-byte replies into ADC and temperature readings. Work is split across the UI
' thread, background threads started for writes and requests, and the DataReceived event, which
' SerialPort raises on a secondary thread. These share the flags txrunning, rxrunning and
' polltmrEnabled. pollTmr_Tick sends a new request only while polltmrEnabled is True, and a
' completed reply or an idle state sets it back. A disconnect asked for during a transfer is
' handed to stopTmr, which waits for both busy flags to clear.
Imports System.Windows.Forms.Form
Imports System.Drawing
Imports System.ComponentModel
Imports System.Threading
Imports System.Xml.Linq
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Text
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The button's text picks the action. "Connect" configures and opens the port, then probes it
    ''' with a WriteLine/ReadLine round trip before switching the window to its connected layout and
    ''' starting the poll and temperature timers. "Disconnect" sends two bytes, discards the
    ''' buffers, closes the port and resets every control it set. Any exception in the first block
    ''' ends the handler early, so the connected layout is only reached after both the open and the
    ''' probe succeed.
    ''' </summary>
    Private Sub comstartBtn_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles comstartBtn.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)

        Try
            If comstartBtn.Text = "Connect" Then

                SerialPort1.PortName = portComboBx.Text
                ' BaudRate takes the combo text through an implicit conversion to Integer, so
                ' empty or non-numeric text throws here and lands in the Catch below, which shows
                ' "Unable To Open Port".
                SerialPort1.BaudRate = baudComboBx.Text
                ' A threshold of 1 raises DataReceived for every byte, which is why replies can
                ' arrive split across several events.
                ' Mono's setter throws NotImplementedException; there stubs/SerialEvents.vb raises at every byte.
                If Type.GetType("Mono.Runtime") Is Nothing Then SerialPort1.ReceivedBytesThreshold = 1
                SerialPort1.WriteBufferSize = 1024
                SerialPort1.Handshake = Handshake.None
                SerialPort1.StopBits = StopBits.One
                SerialPort1.Parity = Parity.None
                SerialPort1.DataBits = 8
                ' Without these 500 ms limits the probe's ReadLine below could block the UI thread
                ' indefinitely, because SerialPort's default timeout is infinite.
                SerialPort1.ReadTimeout = 500
                SerialPort1.WriteTimeout = 500
                SerialPort1.Open()
                ' The port list timer is stopped so avaiblecomportTmt_Tick cannot clear the combo
                ' while it names the open port; every path that closes the port starts it again.
                avaiblecomportTmt.Stop()
                sndTextbox.ReadOnly = False

            Else
                ' While a transfer runs the port is left open. stopTmr then shows "wait" until
                ' both flags clear and restores the "Disconnect" text, so a further click does the
                ' actual close.
                If rxrunning = True Or txrunning = True Then
                    disconnect = True
                    stopTmr.Start()
                    Return
                End If
                ' The same two bytes are sent by stop_Tick before the form closes.
                SerialPort1.Write(New Byte() {&HAA}, 0, 1)
                SerialPort1.Write(New Byte() {&HA}, 0, 1)
                SerialPort1.DiscardInBuffer()
                ' Mono's discard (tcflush) drops written bytes the line has not taken yet, the goodbye among them.
                If Type.GetType("Mono.Runtime") Is Nothing Then SerialPort1.DiscardOutBuffer()
                SerialPort1.Dispose()
                SerialPort1.Close()
                portComboBx.Items.Clear()
                avaiblecomportTmt.Start()
                pollTmr.Stop()
                portComboBx.Visible = True
                portselLbl.Visible = False
                portselcolonLbl.Visible = False
                baudComboBx.Visible = True
                baudselLbl.Visible = False
                baudselcolonLbl.Visible = False
                commportRdobtn.Checked = False
                comstartBtn.Font = CustomFont.GetInstance(16, FontStyle.Regular)
                comstartBtn.Text = "Connect"
                sndbuttonPicBx.Enabled = False
                autosendPicbx.Enabled = False
                sndTextbox.ReadOnly = True
                sndTextbox.Text = ""
                rxTextbox.Text = ""
                cleartxPicbx.Enabled = False
                clearrxPicbx.Enabled = False
                ' Emptying the text accumulator keeps a reply that was only half received from
                ' being prefixed to text in the next session.
                builder.Length = 0
                builder.Capacity = 0
                adcvalueLbl.Text = "0000"
                starttimelbl.Text = "00:00 AM"
                ontimeTextbox.Text = "12:00 AM"
                temperatureUpdateTmr.Stop()
                Return
            End If
        Catch
            ' Not connected means the port did not open; an error while disconnecting means the
            ' port was lost, so portdisconnected closes it and resets the window.
            If commportRdobtn.Checked = False Then
                sndTextbox.Text = ""
                My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
                sndTextbox.Text = "Unable To Open Port"
            Else
                portdisconnected()
            End If
            Return
        End Try
        'At first running program comport not enabled and user can not send any message to port. At this time Autosend is enabled , Send
        'button enabling will be allowed.
        Try
            ' The probe sends only the newline and waits up to ReadTimeout for a line in return. A
            ' port that opens but never answers throws TimeoutException and lands in the Catch.
            If comstartBtn.Text = "Connect" Then
                SerialPort1.WriteLine("")
                SerialPort1.ReadLine()
            End If
        Catch
            'this checks if the connected port is responding as it should. Some ports seem acessible but just will not respond,
            'In this case, you must disconnect and reconnect.
            sndTextbox.ReadOnly = True
            sndTextbox.Text = ""
            My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
            sndTextbox.Text = "Port Not Responding"
            ' Only the port is closed here, because the window was never switched to its connected
            ' layout. Restarting the list timer resumes the port refresh.
            Me.SerialPort1.Close()
            avaiblecomportTmt.Start()
            Return
        End Try

        commportRdobtn.Checked = True
        sndTextbox.Text = ""

        comstartBtn.Font = CustomFont.GetInstance(14, FontStyle.Regular)
        comstartBtn.Text = "Disconnect"

        portComboBx.Visible = False
        ' The combos are hidden and replaced by labels showing the chosen values, so port and baud
        ' cannot be changed while the port is open.
        portselLbl.Text = portComboBx.Text
        portselLbl.Visible = True
        portselcolonLbl.Visible = True

        baudComboBx.Visible = False
        baudselLbl.Text = baudComboBx.Text
        baudselLbl.Visible = True
        baudselcolonLbl.Visible = True
        ' In auto-send mode (charsend True) the Send button stays disabled, because each keystroke
        ' is sent as it is typed.
        If charsend = False Then
            sndbuttonPicBx.Enabled = True
        End If
        autosendPicbx.Enabled = True
        cleartxPicbx.Enabled = True
        clearrxPicbx.Enabled = True

        My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
        sndTextbox.Text = "Ready>"
        pollTmr.Start()           ' This timer starts poll loop for next data logged values from PIC microcontroller
        ' This lets the first poll tick send a request. After that, the flag is raised again only
        ' by a completed reply or by the clear buttons.
        Me.polltmrEnabled = True
        temperatureUpdateTmr.Start()
        ' In a 12-hour culture the hours 22, 23, 0 and 10 to 12 print with two digits. Every other
        ' hour gets a leading space so the width stays equal, for example 9:05 AM shows as " 9:05
        ' AM" while 10:05 AM shows unchanged.
        If DateTime.Now.Hour >= 22 Or DateTime.Now.Hour = 0 Or (DateTime.Now.Hour >= 10 And DateTime.Now.Hour <= 12) Then
            ontimeTextbox.Text = DateTime.Now.ToShortTimeString()
        Else
            ontimeTextbox.Text = " " + DateTime.Now.ToShortTimeString()
        End If
    End Sub

    Private Sub commportRdobtn_MouseLeave(sender As Object, e As System.EventArgs) Handles commportRdobtn.MouseLeave
        ' Re-enabling on leave undoes the disable from MouseDown, so the indicator is only blocked
        ' while the pointer presses it.
        commportRdobtn.Enabled = True
    End Sub

    'prevent radio button to be selected with mouse butons or enter button.
    Private Sub commportRdobtn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles commportRdobtn.MouseDown
        commportRdobtn.Enabled = False
    End Sub

    Private Sub txRdobtn_MouseLeave(sender As Object, e As System.EventArgs) Handles txRdobtn.MouseLeave
        txRdobtn.Enabled = True
    End Sub

    'prevent radio button to be selected with mouse buttons or enter button.
    Private Sub txRdobtn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txRdobtn.MouseDown
        txRdobtn.Enabled = False
    End Sub

    Private Sub rxRdobtn_MouseLeave(sender As Object, e As System.EventArgs) Handles rxRdobtn.MouseLeave
        rxRdobtn.Enabled = True
    End Sub

    'prevent radio button to be selected with mouse buttons or enter button.
    '(programatically can be selected.)
    Private Sub rxRdobtn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles rxRdobtn.MouseDown
        rxRdobtn.Enabled = False
    End Sub

    ''' <summary>
    ''' Draws the tooltip by hand. The background is filled with the BackColor it has at that
    ''' moment, and only then is BackColor set to the fixed lavender, so the first draw uses the
    ''' earlier colour. The text is centred in the bounds with the form's font.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
        Dim obj As ToolTip = DirectCast(sender, ToolTip)
        Using BackBrush As New SolidBrush(obj.BackColor)
            e.Graphics.FillRectangle(BackBrush, e.Bounds)
            obj.BackColor = Color.FromArgb(154, 153, 255)
        End Using
        Using ForeBrush As New SolidBrush(obj.ForeColor)
            Using SF As New StringFormat()
                SF.Alignment = StringAlignment.Center
                SF.LineAlignment = StringAlignment.Center
                e.Graphics.DrawString(e.ToolTipText, Me.Font, ForeBrush, e.Bounds, SF)
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' State carries across events: startoftext, endoftext, DataRequestTrue, databyteCounter,
    ''' dataArray and builder all keep their values between calls. This is how a poll reply or a
    ''' framed text message that arrives in several pieces is put back together.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        rxlite = True
        rxrunning = True
        'SerialPort1 The add a DataReceived event which will handle received data from serial port.
        '1) it adds characters to Stringbuilder
        '2) then add builder data to Rxdatabox string array

        'First calculates total number of bytes in buffer, create array that size, read bytes from serial port and store array on empty
        Dim bytes As Integer
        bytes = SerialPort1.BytesToRead
        ' When BytesToRead is 0, the bound of -1 gives an empty array. Both loops then do nothing
        ' and the poll copy loop exits at once, because temp equals the length 0.
        Dim comBuffer(bytes - 1) As Byte
        Dim readCount As Integer = 0
        Dim index As Integer = 0
        Dim chartext As String = Nothing
        Dim x As Integer = 0
        Dim datastart As Integer = 0
        Dim temp As Integer = 0
        Try
            While Not bytes = 0
                ' Only the bytes counted above are read; bytes that arrive during this loop stay
                ' in the driver buffer for the next event.
                comBuffer(readCount) = Convert.ToByte(SerialPort1.ReadByte)
                bytes -= 1
                readCount += 1
            End While

            While Not readCount = 0
                ' chartext is a String, so each byte is stored as its decimal text; the
                ' comparisons below convert it back and compare numerically.
                chartext = comBuffer(index)
                If chartext = 2 Then
                    startoftext = True
                    datastart = index
                End If
                If chartext = 3 Then
                    endoftext = True
                End If
                ' 187 is the same byte pollTmr_Tick sends as its request, so the board's reply
                ' starts with it. Only the first one starts a reply; a reading byte of 187 is data.
                If chartext = 187 And DataRequestTrue = False Then
                    DataRequestTrue = True
                    temp = index
                End If
                readCount -= 1
                index += 1
            End While

            If DataRequestTrue = True Then

                ' This copies from the 187 byte onward into dataArray until five bytes are
                ' collected or the buffer ends. A reply split across events resumes at index 0 of
                ' the next buffer, because temp starts at 0 and databyteCounter keeps its count.
                ' For example, a buffer of 187, 3, 232, 0, 50 fills the array in one pass.
                While Not (databyteCounter = 5 Or temp = comBuffer.Length)
                    dataArray(databyteCounter) = comBuffer(temp)
                    ' Each consumed reply byte is overwritten with the start marker. When the rest
                    ' of the buffer goes down the text path, builder.Replace strips these bytes,
                    ' so reading values never appear in rxTextbox.
                    comBuffer(temp) = 2
                    databyteCounter += 1
                    temp += 1
                End While

                ' A byte 3 found inside the reading was data and not an end marker, so the end
                ' flag is dropped.
                endoftext = False

                ' Bytes left after the reply are treated as possible text, so the text path below
                ' takes the whole buffer, with the reply bytes already turned into markers.
                If temp < comBuffer.Length Then
                    startoftext = True
                End If

                ' Element 0 is the echoed 187 request byte. Elements 1 and 2 hold the ADC upper
                ' and lower bytes, and elements 3 and 4 hold the temperature bytes that
                ' pollTmr_Tick decodes. Setting polltmrEnabled allows the next request.
                If databyteCounter = 5 Then
                    DataRequestTrue = False
                    databyteCounter = 0
                    upperadc = dataArray(1)
                    loweradc = dataArray(2)
                    uppertemp = dataArray(3)
                    lowertemp = dataArray(4)
                    polltmrEnabled = True
                End If
                rxrunning = False
            End If

            ' Text is gathered only after a start marker has been seen, in this event or an
            ' earlier one, and while no poll reply is being collected. Code page 1252 maps each
            ' byte to exactly one char, so bytes 2 and 3 become chars 2 and 3 and can be stripped.
            If startoftext = True And DataRequestTrue = False Then

                Dim str As String = System.Text.Encoding.GetEncoding(1252).GetString(comBuffer)
                For x = 0 To str.Length - 1
                    builder.Append(str.Chars(x))
                Next

                If endoftext = True And startoftext = True Then

                    ' Every marker is removed, including the start markers written over poll reply
                    ' bytes above.
                    builder.Replace(Convert.ToChar(2), "")
                    builder.Replace(Convert.ToChar(3), "")
                    ReceivedText(builder.ToString)

                    ' Length is reset but Capacity is kept, so the next message reuses the
                    ' storage.
                    builder.Length = 0
                    playdatasound()
                    startoftext = False
                    endoftext = False
                    rxrunning = False
                    ' Polling resumes only when no write thread is still sending.
                    If txrunning = False Then
                        polltmrEnabled = True
                    End If
                End If
            Else
                ' With no start marker and no poll reply in progress, the bytes just read are
                ' dropped and only the busy flag is cleared.
                rxrunning = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            rxlite = False
            txrunning = False
            rxrunning = False
            ' portdisconnected marshals itself to the UI thread, since this handler runs on the
            ' serial event thread.
            portdisconnected()
        End Try
    End Sub

    'write text to comport
    Private Sub write(ByVal text)
        ' This runs on the background thread that sndTextbox_TextChanged starts, with only the
        ' newly typed characters. txrunning is already True when it starts, and it stays True
        ' until the last byte is out.
        txrunning = True
        Dim bytes As Byte() = System.Text.Encoding.GetEncoding(1252).GetBytes(text)
        Dim c As Integer = 0
        Try 'check if port is open, if not open port or shows error message
            SerialPort1.Write(New Byte() {2}, 0, 1)
            While Not c = bytes.Length
                txlite = True
                SerialPort1.BaseStream.Write(New Byte() {bytes(c)}, 0, 1)
                ' Bytes go out about 22 ms apart, so a 10-character paste keeps this thread busy
                ' for about 220 ms. During that time further keystrokes wait in
                ' sndTextbox_TextChanged and data_request skips its request.
                Thread.Sleep(22)
                c += 1
            End While
            SerialPort1.Write(New Byte() {3}, 0, 1)
        Catch ex As Exception
            txlite = False
            txrunning = False
            rxrunning = False
            portdisconnected()
            Return
        End Try
        ' Clearing the flag releases the wait loop in sndTextbox_TextChanged and lets data_request
        ' send again.
        txrunning = False
    End Sub

    Private Sub cleartxPicbx_MouseEnter(sender As Object, e As System.EventArgs) Handles cleartxPicbx.MouseEnter
        cleartxPicbx.Image = My.Resources.Clear_Lite
    End Sub

    Private Sub cleartxPicbx_Click(sender As Object, e As System.EventArgs) Handles cleartxPicbx.Click
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        ' Resetting the sent length matches the emptied box. The TextChanged that this assignment
        ' raises then takes the branch that only records the length.
        sndtextsize = 0
        sndTextbox.Text = ""
        ' This resumes polling, which sndTextbox_TextChanged pauses whenever it sends typed text.
        polltmrEnabled = True
    End Sub

    Private Sub cleartxPicbx_MouseLeave(sender As Object, e As System.EventArgs) Handles cleartxPicbx.MouseLeave
        cleartxPicbx.Image = My.Resources.Clear
    End Sub

    Private Sub clearrxPicbx_MouseEnter(sender As Object, e As System.EventArgs) Handles clearrxPicbx.MouseEnter
        clearrxPicbx.Image = My.Resources.RxClear_Lite
    End Sub

    Private Sub clearrxPicbx_Click(sender As Object, e As System.EventArgs) Handles clearrxPicbx.Click
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        rxTextbox.Text = ""
        builder.Length = 0
        ' Capacity 0 also releases the accumulator's storage, unlike the Length reset after each
        ' message.
        builder.Capacity = 0
        sndtextsize = 0
        polltmrEnabled = True
    End Sub

    Private Sub clearrxPicbx_MouseLeave(sender As Object, e As System.EventArgs) Handles clearrxPicbx.MouseLeave
        clearrxPicbx.Image = My.Resources.RxClear
    End Sub

    Private Sub ReceiveLite(ByVal rxliteon As Boolean)
        ' Calls from a non-UI thread are re-invoked on the UI thread with the same argument before
        ' the radio button is touched.
        If rxRdobtn.InvokeRequired Then
            Dim d As New SetrxliteonCallback(AddressOf ReceiveLite)
            Invoke(d, New Object() {rxliteon})
        Else
            'you should set your radiobutton here to true
            If rxliteon = True Then rxRdobtn.Checked = True Else rxRdobtn.Checked = False
        End If
    End Sub

    Private Sub TransmitLite(ByVal txliteon As Boolean)
        If txRdobtn.InvokeRequired Then
            Dim d As New SettxliteonCallback(AddressOf TransmitLite)
            Invoke(d, New Object() {txliteon})
        Else
            'you should set your radiobutton here to true
            If txliteon = True Then txRdobtn.Checked = True Else txRdobtn.Checked = False
        End If
    End Sub

    Private Sub portdisconnected()
        ' This is called from the Catch blocks of the serial event, the write thread, the request
        ' thread and the connect button. txRdobtn's InvokeRequired decides whether to re-enter on
        ' the UI thread. Unlike a manual disconnect, it leaves the ADC and time fields and the
        ' clear buttons as they were.
        If txRdobtn.InvokeRequired Then
            Dim d As New SetportdisconnectTextCallback(AddressOf portdisconnected)
            Invoke(d)
        Else
            SerialPort1.Close()
            portComboBx.Items.Clear()
            avaiblecomportTmt.Start()
            pollTmr.Stop()
            temperatureUpdateTmr.Stop()
            portComboBx.Visible = True
            portselLbl.Visible = False
            portselcolonLbl.Visible = False
            baudComboBx.Visible = True
            baudselLbl.Visible = False
            baudselcolonLbl.Visible = False
            commportRdobtn.Checked = False
            comstartBtn.Font = CustomFont.GetInstance(16, FontStyle.Regular)
            comstartBtn.Text = "Connect"
            sndbuttonPicBx.Enabled = False
            autosendPicbx.Enabled = False
            sndTextbox.ReadOnly = True
            My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
            sndTextbox.Text = "The Port Was Disconnected During A Data Transfer"
            rxTextbox.Text = ""
            builder.Length = 0
            builder.Capacity = 0
        End If
    End Sub

    Private Sub ReceivedText(ByVal [text] As String)
        ' Received text is always appended, so rxTextbox grows until clearrxPicbx_Click or a
        ' disconnect empties it.
        If rxTextbox.InvokeRequired Then
            Dim x As New SetTextCallback(AddressOf ReceivedText)
            Invoke(x, New Object() {(text)})
        Else
            rxTextbox.Text &= [text]
        End If
    End Sub

    Private Sub stop_Tick(sender As Object, e As System.EventArgs) Handles stopTmr.Tick
        ' Each tick lowers polltmrEnabled so that no new request starts while this timer waits for
        ' the busy flags to clear.
        polltmrEnabled = False
        If exitclicked = True Then
            exitPicBx.Image = My.Resources.Wait
        End If
        ' With no transfer running and no disconnect pending, the tick ends the session. It sends
        ' the two closing bytes, closes the port if it is open and closes the form.
        If rxrunning = False And txrunning = False And disconnect = False Then
            My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
            SerialPort1.Write(New Byte() {&HAA}, 0, 1)
            SerialPort1.Write(New Byte() {&HA}, 0, 1)
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            Close()
        End If

        ' For a deferred disconnect the tick shows "wait" while a transfer runs. Once both flags
        ' are clear it restores the button, resumes polling and stops the timer, unless
        ' exitclicked is set. In that case the next tick, with disconnect now False, takes the
        ' closing branch above.
        If disconnect = True Then
            If rxrunning = True Or txrunning = True Then
                comstartBtn.Font = CustomFont.GetInstance(16, FontStyle.Regular)
                comstartBtn.Text = "wait"
                Return
            Else
                comstartBtn.Font = CustomFont.GetInstance(14, FontStyle.Regular)
                comstartBtn.Text = "Disconnect"
                polltmrEnabled = True
                exitPicBx.Image = My.Resources.Exit2
                disconnect = False
                If exitclicked = False Then
                    stopTmr.Stop()
                End If
            End If
        End If
        disconnect = False
    End Sub

    Private Sub autosendPicbx_MouseEnter(sender As Object, e As System.EventArgs) Handles autosendPicbx.MouseEnter
        If autosenddisabled = True Then
            autosendPicbx.Image = My.Resources.AutoSendDisable_Lite
        Else
            autosendPicbx.Image = My.Resources.AutoSendEnable_Lite
        End If
    End Sub

    'this sub makes the program data send as each charactor is typed
    'This is named auto send on the main screen.
    Private Sub autosendPicbx_Click(sender As Object, e As System.EventArgs) Handles autosendPicbx.Click
        ' This toggles between sending each keystroke and sending with the Send button. Turning
        ' auto-send on resets sndtextsize to 0, so the next keystroke sends the whole box. For
        ' example, with "AB" already present, typing "C" sends "ABC".
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        If autosenddisabled = True Then
            autosendPicbx.Image = My.Resources.AutoSendEnable_Lite
            sndbuttonPicBx.Image = My.Resources.SendDisabled
            sndbuttonPicBx.Enabled = False
            charsend = True
            autosenddisabled = False
            sndtextsize = 0
        Else
            autosendPicbx.Image = My.Resources.AutoSendDisable_Lite
            sndbuttonPicBx.Image = My.Resources.Send
            sndbuttonPicBx.Enabled = True
            charsend = False
            autosenddisabled = True
        End If
    End Sub

    'This sub passes text to be sent to the write sub above
    Private Sub sndTextbox_TextChanged(sender As Object, e As System.EventArgs) Handles sndTextbox.TextChanged
        ' sndtextsize holds the length already sent, and only growth at the end is sent. For
        ' example, with sndtextsize 3 and the text becoming "HELLO", diff is 2 and "LO" goes to
        ' write, while sndtextsize becomes 5. A shorter text only lowers sndtextsize, so deleted
        ' characters are never sent.
        Dim tempstring As String
        Dim transmitThread As Thread

        If autosenddisabled = False Then

            If sndTextbox.Text.Length > sndtextsize Then
                Dim diff As Integer = sndTextbox.Text.Length - sndtextsize
                sndtextsize = sndTextbox.Text.Length
                tempstring = sndTextbox.Text.Substring((sndTextbox.Text.Length - diff)).ToString
                ' Polling is paused while typed text goes out. It resumes after a framed reply, or
                ' when a clear button is clicked.
                polltmrEnabled = False
                transmitThread = New Thread(New System.Threading.ParameterizedThreadStart(AddressOf write))
                transmitThread.IsBackground = True
                ' Blocks the UI thread until the previous write finishes, so typed characters go
                ' out in order. txrunning is set here, before the thread runs, so the next key waits.
                While txrunning = True
                End While
                txrunning = True
                transmitThread.Start(tempstring)
            Else
                sndtextsize = sndTextbox.Text.Length
                If sndtextsize < 0 Then
                    sndtextsize = 0
                End If
            End If
        End If
    End Sub

    Private Sub autosendPicbx_MouseLeave(sender As Object, e As System.EventArgs) Handles autosendPicbx.MouseLeave
        If autosenddisabled = True Then
            autosendPicbx.Image = My.Resources.AutoSendDisable
        Else
            autosendPicbx.Image = My.Resources.AutoSendEnable
        End If
    End Sub

    Private Sub avaiblecomportTmt_Tick(sender As Object, e As System.EventArgs) Handles avaiblecomportTmt.Tick
        ' Only the number of ports is compared. The list and its selection are rebuilt when a port
        ' appears or disappears, and a change that keeps the count equal leaves the list as it is.
        myPort = IO.Ports.SerialPort.GetPortNames()
        If portComboBx.Items.Count = myPort.Length Then
            Return
        Else
            portComboBx.SelectedItem = Nothing
            portComboBx.Items.Clear()
            portComboBx.Items.AddRange(myPort)
        End If
    End Sub

    Private Sub playdatasound()
        ' Comparing a String with Nothing treats Nothing as an empty string, so the sound plays
        ' only when rxTextbox holds text.
        If rxTextbox.Text <> Nothing Then
            My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
        End If

    End Sub

    Private Sub comliteTmr_Tick(sender As Object, e As System.EventArgs) Handles comliteTmr.Tick
        ' The timer is disabled during the tick so that ticks do not overlap. If any activity flag
        ' was set, the UI thread spins until sw reports more than 40 ms, holding the matching
        ' indicator checked. Both indicators and both flags are then cleared.
        comliteTmr.Enabled = False
        If (rxlite = True Or txlite = True) And sw.IsRunning = False Then
            sw.Start()
            While sw.ElapsedMilliseconds <= 40
                If rxlite = True Then
                    rxRdobtn.Checked = True
                End If
                If txlite = True Then
                    txRdobtn.Checked = True
                End If
            End While
        End If
        rxRdobtn.Checked = False
        txRdobtn.Checked = False
        rxlite = False
        txlite = False
        sw.Stop()
        sw.Reset()
        comliteTmr.Enabled = True
    End Sub

    Private Sub pollTmr_Tick(sender As Object, e As System.EventArgs) Handles pollTmr.Tick
        Dim sign As Single
        Dim fraction As Single
        Dim magnitude As Integer
        ' At most one request is outstanding, because polltmrEnabled is cleared here and raised
        ' again only when a reply completes or an idle path sets it.
        If polltmrEnabled = True Then
            polltmrEnabled = False
            Dim requestThread As New Thread(AddressOf data_request)
            requestThread.IsBackground = True

            ' And binds tighter than Or, so this reads as (ontime has passed And isontime) Or
            ' isontime is False. The alarm sound plays at most three times, on ticks where the
            ' seconds match ontime.
            If DateTime.Compare(ontime, DateTime.Now) <= 0 And isontime = True Or isontime = False Then
                If (ontime.Second = DateTime.Now.Second And isontime = True And alarmsound < 3) Then
                    My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
                    alarmsound += 1
                End If
                ' portd becomes the sum of the eight bit fields. Otherwise it is Nothing, which
                ' gives its type's default value. data_request sends portd as the second byte
                ' after the request byte.
                portd = B7Bit + B6Bit + C5Bit + C4Bit + C3Bit + C2Bit + C1Bit + C0Bit
            Else
                portd = Nothing
            End If
            requestThread.Start(187)       'B7 hi speed spi request values. this bit is held high . this number is just for verifying on comport 
        End If

        ' The ADC value joins the two stored bytes: upper 3 and lower 232 give 3 << 8 = 768, and
        ' 768 Or 232 = 1000, which the label shows in decimal.
        adcValue = upperadc
        adcValue <<= 8
        adcValue = adcValue Or loweradc
        adcvalueLbl.Text = adcValue

        ' A non-zero upper byte is read as a negative temperature: sign becomes -1, and
        ' the magnitude is the two's complement of lowertemp, for example 249 becomes 7 (-3.5 °C).
        If uppertemp > 0 Then
            sign = -1.0
            magnitude = (lowertemp Xor 255) + 1
        Else
            sign = 1.0
            magnitude = lowertemp
        End If

        ' Bit 0 of the magnitude is the half degree and the upper bits are whole degrees, for
        ' example 51 gives 25 + 0.5 = 25.5 °C.
        fraction = (magnitude And 1)
        If fraction > 0 Then
            fraction = 0.5
        Else
            fraction = 0.0
        End If

        ' The temperature display is skipped for the first eight ticks while samplewait counts up.
        ' Once it reaches 8 it stays there, and every later tick updates the labels.
        If samplewait = 8 Then
            ' For example, magnitude 50 with sign 1 gives 25. A whole Single prints as "25", which
            ' is why the ".0" suffix is added for readings with no half degree.
            tempValue = ((magnitude >> 1) + fraction) * sign
            If fraction = 0.5 Then
                currenttemplbl.Text = tempValue & " °C"
            Else
                currenttemplbl.Text = tempValue & ".0 °C"
            End If
            ' relabeling the max and min labels and updating the min and max values.
            If minmaxswitch = False Then
                minmaxLbl.Text = "     Min"
                If mintempValue > tempValue Or (mintempValue = tempValue And fraction = 0.0) Then
                    mintempValue = tempValue
                    If fraction = 0.5 Then
                        halfdegreelow = True
                    Else
                        halfdegreelow = False
                    End If
                End If
                If halfdegreelow = True Then
                    minmaxtempvalueLbl.Text = mintempValue & " °C"
                Else
                    minmaxtempvalueLbl.Text = mintempValue & ".0 °C"
                End If
            Else
                If minmaxswitch = True Then
                    minmaxLbl.Text = "     Max"
                    If maxtempValue < tempValue Or (maxtempValue = tempValue And fraction = 0.5) Then
                        maxtempValue = tempValue
                        If fraction = 0.5 Then
                            halfdegreehigh = True
                        Else
                            halfdegreehigh = False
                        End If
                    End If
                    If halfdegreehigh = True Then
                        minmaxtempvalueLbl.Text = maxtempValue & " °C"
                    Else
                        minmaxtempvalueLbl.Text = maxtempValue & ".0 °C"
                    End If
                End If
            End If
        Else
            samplewait += 1
        End If
    End Sub

    Private Sub data_request(ByVal data)
        ' This runs on a background thread with the request byte from pollTmr_Tick, followed by
        ' portd. If a write is in progress nothing is sent. Because polltmrEnabled was already
        ' cleared, no request goes out until another path sets it True again.
        If txrunning = False Then
            txrunning = True
            txlite = True
            Dim tempdata As Byte = data
            Try
                SerialPort1.Write(New Byte() {tempdata}, 0, 1)
                SerialPort1.Write(New Byte() {portd}, 0, 1)
                ' The pause keeps txrunning and txlite set for 25 ms after the two bytes, so
                ' comliteTmr_Tick can see the transmit flag.
                Thread.Sleep(25)
            Catch
                txlite = False
                txrunning = False
                rxrunning = False
                portdisconnected()
                Return
            End Try
            txrunning = False
            txlite = False
        End If
    End Sub

    Private Sub TempChartLoad()
        ' Sets the axis fonts and adds temperatureSeries as a line series, seeded with two zero
        ' points labelled with the current short time, before styling its width and colour.
        Dim time As String = DateTime.Now.ToShortTimeString
        tempChart.ChartAreas(0).AxisX.LabelStyle.Font = New Font(New System.Drawing.FontFamily("LCARS"), 12,
                                                   FontStyle.Regular)
        tempChart.ChartAreas(0).AxisY.LabelStyle.Font = New Font(New System.Drawing.FontFamily("LCARS"), 10,
                                                   FontStyle.Regular)
        temperatureSeries.ChartType = SeriesChartType.Line
        temperatureSeries.Points.AddXY(time, 0)           ' chart wont populate untill it has a .addxy called on it so
        temperatureSeries.Points.AddXY(time, 0)           ' I put this ins as a main screen "splash".
        tempChart.Series.Add(temperatureSeries)
        temperatureSeries.BorderWidth = 1
        temperatureSeries.Color = Color.FromArgb(154, 153, 255)
    End Sub


End Class
