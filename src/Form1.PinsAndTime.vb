' Runs Form1's once-per-tick clock and chart update, the eight pin toggle buttons and the on-time
' entry. The temperature timer records a start time on its first tick, shows elapsed time as
' two-digit fields, and plots tempValue against the current short time. Each pin button keeps its
' state in its own Bit field, which is 0 when off and the pin's single-bit mask when on (B7 &H80
' down to C0 &H1). The hover handlers read that field only to choose a lit or plain image. The
' on-time textbox filters keys by caret position, KeyUp inserts the separators, and delayonPicBx
' turns the text into ontime and the isontime flag that the rest of the form reads.
Imports System.IO.Ports
Imports Microsoft.Win32

Partial Class Form1
    Inherits System.Windows.Forms.Form

    Delegate Sub SetTextCallback(ByVal [text] As String)
    Delegate Sub SetportdisconnectTextCallback()
    Delegate Sub SetrxliteonCallback(ByVal rxliteon As Boolean)
    Delegate Sub SettxliteonCallback(ByVal txliteon As Boolean)

    ''' <summary>
    ''' Each tick refreshes the elapsed-time label and appends one chart point; starttime must be
    ''' set before the subtraction, which the first-tick branch below ensures.
    ''' </summary>
    Private Sub temperatureUpdateTmr_Tick(sender As System.Object, e As System.EventArgs) Handles temperatureUpdateTmr.Tick

        Dim elaspedtime As New TimeSpan(0, 0, 0, 0, 0)
        Dim elapsedhrs, elapsedmins, elapsedsecs As String
        Dim elapseddays As String

        ' The same short-time string serves as the start label text and as the X value of the
        ' chart point, so both show minute resolution.
        Dim timestr As String = DateTime.Now.ToShortTimeString ' current time

        'set start time
        If starttimelbl.Text = "00:00 AM" Then 'first time
            ' A label still reading "00:00 AM" marks the first tick. After this, the label holds a
            ' real time, so starttime is captured only once unless the label is reset to that
            ' exact text.
            starttimelbl.Text = timestr
            starttime = DateTime.Now
        End If

        ' TimeSpan splits the difference into Days, Hours, Minutes and Seconds, so each field
        ' below is already in range (hours 0 to 23, minutes and seconds 0 to 59).
        elaspedtime = DateTime.Now.Subtract(starttime)

        'days
        If elaspedtime.Days < 10 Then
            ' Pads single-digit days to two characters, e.g. 3 gives "03" and 12 stays "12". Days
            ' of 100 or more print in full.
            elapseddays = "0" & elaspedtime.Days.ToString
        Else
            elapseddays = elaspedtime.Days.ToString
        End If

        'hours
        If elaspedtime.Hours = 0 Then
            ' The zero case yields the same "00" that the padding branch would give; for example 7
            ' gives "07" and 14 stays "14".
            elapsedhrs = "00"
        Else
            If elaspedtime.Hours < 10 Then
                elapsedhrs = "0" & elaspedtime.Hours.ToString
            Else
                elapsedhrs = elaspedtime.Hours.ToString
            End If
        End If

        'mins
        If elaspedtime.Minutes = 0 Then
            elapsedmins = "00"
        Else
            If elaspedtime.Minutes < 10 Then
                elapsedmins = "0" & elaspedtime.Minutes.ToString
            Else
                elapsedmins = elaspedtime.Minutes.ToString
            End If
        End If

        If elaspedtime.Seconds = 0 Then
            elapsedsecs = "00"
        Else
            If elaspedtime.Seconds < 10 Then
                elapsedsecs = "0" & elaspedtime.Seconds.ToString
            Else
                elapsedsecs = elaspedtime.Seconds.ToString
            End If
        End If

        ' Past one day the seconds are dropped and days lead. For example, 1 day 2 h 5 min 9 s
        ' shows "01:02:05", while 2 h 5 min 9 s shows "02:05:09".
        If elaspedtime.Days > 0 Then
            elapsetimeLbl.Text = elapseddays & ":" & elapsedhrs & ":" & elapsedmins
        Else
            elapsetimeLbl.Text = elapsedhrs & ":" & elapsedmins & ":" & elapsedsecs
        End If

        ' One point is added per tick whatever the interval, so several ticks within a minute
        ' produce points sharing the same X label.
        temperatureSeries.Points.AddXY(timestr, tempValue)


    End Sub


    ''' <summary>
    ''' Flips minmaxswitch on every tick, so any reader of it sees the value alternate at this
    ''' timer's interval.
    ''' </summary>
    Private Sub minmaxTmr_Tick(sender As System.Object, e As System.EventArgs) Handles minmaxTmr.Tick

        If minmaxswitch = False Then
            minmaxswitch = True
        Else
            minmaxswitch = False
        End If

    End Sub

    ''' <summary>
    ''' Hovering shows the "_Lite" variant of the button's current state; MouseLeave restores the
    ''' plain image for the same state, so state is read only from B7Bit.
    ''' </summary>
    Private Sub B7_MouseEnter(sender As Object, e As System.EventArgs) Handles B7.MouseEnter

        If B7Bit = 0 Then
            B7.Image = My.Resources.buttonoff_Lite
        Else
            B7.Image = My.Resources.buttonon_Lite
        End If

    End Sub

    Private Sub B7_MouseLeave(sender As Object, e As System.EventArgs) Handles B7.MouseLeave

        If B7Bit = 0 Then
            B7.Image = My.Resources.buttonoff
        Else
            B7.Image = My.Resources.buttonon
        End If

    End Sub

    Private Sub B6_MouseEnter(sender As Object, e As System.EventArgs) Handles B6.MouseEnter

        If B6Bit = 0 Then
            B6.Image = My.Resources.buttonoff_Lite
        Else
            B6.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub B6_MouseLeave(sender As Object, e As System.EventArgs) Handles B6.MouseLeave
        If B6Bit = 0 Then
            B6.Image = My.Resources.buttonoff
        Else
            B6.Image = My.Resources.buttonon
        End If

    End Sub

    Private Sub C5_MouseEnter(sender As Object, e As System.EventArgs) Handles C5.MouseEnter
        If C5Bit = 0 Then
            C5.Image = My.Resources.buttonoff_Lite
        Else
            C5.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub C5_MouseLeave(sender As Object, e As System.EventArgs) Handles C5.MouseLeave
        If C5Bit = 0 Then
            C5.Image = My.Resources.buttonoff
        Else
            C5.Image = My.Resources.buttonon
        End If
    End Sub

    Private Sub C4_MouseEnter(sender As Object, e As System.EventArgs) Handles C4.MouseEnter
        If C4Bit = 0 Then
            C4.Image = My.Resources.buttonoff_Lite
        Else
            C4.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub C4_MouseLeave(sender As Object, e As System.EventArgs) Handles C4.MouseLeave
        If C4Bit = 0 Then
            C4.Image = My.Resources.buttonoff
        Else
            C4.Image = My.Resources.buttonon
        End If
    End Sub

    Private Sub C3_MouseEnter(sender As Object, e As System.EventArgs) Handles C3.MouseEnter
        If C3Bit = 0 Then
            C3.Image = My.Resources.buttonoff_Lite
        Else
            C3.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub C3_MouseLeave(sender As Object, e As System.EventArgs) Handles C3.MouseLeave
        If C3Bit = 0 Then
            C3.Image = My.Resources.buttonoff
        Else
            C3.Image = My.Resources.buttonon
        End If
    End Sub

    Private Sub C2_MouseEnter(sender As Object, e As System.EventArgs) Handles C2.MouseEnter
        If C2Bit = 0 Then
            C2.Image = My.Resources.buttonoff_Lite
        Else
            C2.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub C2_MouseLeave(sender As Object, e As System.EventArgs) Handles C2.MouseLeave
        If C2Bit = 0 Then
            C2.Image = My.Resources.buttonoff
        Else
            C2.Image = My.Resources.buttonon
        End If
    End Sub

    Private Sub C1_MouseEnter(sender As Object, e As System.EventArgs) Handles C1.MouseEnter
        If C1Bit = 0 Then
            C1.Image = My.Resources.buttonoff_Lite
        Else
            C1.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub C1_MouseLeave(sender As Object, e As System.EventArgs) Handles C1.MouseLeave
        If C1Bit = 0 Then
            C1.Image = My.Resources.buttonoff
        Else
            C1.Image = My.Resources.buttonon
        End If
    End Sub

    Private Sub C0_MouseEnter(sender As Object, e As System.EventArgs) Handles C0.MouseEnter
        If C0Bit = 0 Then
            C0.Image = My.Resources.buttonoff_Lite
        Else
            C0.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub C0_MouseLeave(sender As Object, e As System.EventArgs) Handles C0.MouseLeave
        If C0Bit = 0 Then
            C0.Image = My.Resources.buttonoff
        Else
            C0.Image = My.Resources.buttonon
        End If
    End Sub

    ''' <summary>
    ''' The click sound plays with WaitToComplete, so the UI thread blocks until it ends before the
    ''' state flips. The lit image is used because the pointer is still over the button.
    ''' </summary>
    Private Sub B7_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles B7.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)

        If B7Bit = 0 Then
            ' &H80 is bit 7. Every pin field is either 0 or its own distinct bit, so adding or
            ' ORing B7Bit through C0Bit forms one byte; e.g. B7 and C0 on give &H81.
            B7Bit = &H80
            B7.Image = My.Resources.buttonon_Lite
        Else
            B7Bit = 0
            B7.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    Private Sub B6_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles B6.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)

        If B6Bit = 0 Then
            ' B6 holds bit 6 (&H40) when on; toggling between 0 and the mask keeps the field
            ' usable directly in the combined byte.
            B6Bit = &H40
            B6.Image = My.Resources.buttonon_Lite
        Else
            B6Bit = 0
            B6.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    Private Sub C5_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C5.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        If C5Bit = 0 Then
            ' C5 through C0 follow the same toggle, holding &H20, &H10, &H8, &H4, &H2 and &H1
            ' respectively.
            C5Bit = &H20
            C5.Image = My.Resources.buttonon_Lite
        Else
            C5Bit = 0
            C5.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    Private Sub C4_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C4.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        If C4Bit = 0 Then
            C4Bit = &H10
            C4.Image = My.Resources.buttonon_Lite
        Else
            C4Bit = 0
            C4.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    Private Sub C3_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C3.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        If C3Bit = 0 Then
            C3Bit = &H8
            C3.Image = My.Resources.buttonon_Lite
        Else
            C3Bit = 0
            C3.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    Private Sub C2_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C2.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        If C2Bit = 0 Then
            C2Bit = &H4
            C2.Image = My.Resources.buttonon_Lite
        Else
            C2Bit = 0
            C2.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    Private Sub C1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C1.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        If C1Bit = 0 Then
            C1Bit = &H2
            C1.Image = My.Resources.buttonon_Lite
        Else
            C1Bit = 0
            C1.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    Private Sub C0_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C0.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        If C0Bit = 0 Then
            ' C0 is the lowest bit, so with only C0 on the combined byte is 1.
            C0Bit = &H1
            C0.Image = My.Resources.buttonon_Lite
        Else
            C0Bit = 0
            C0.Image = My.Resources.buttonoff_Lite
        End If
    End Sub

    ''' <summary>
    ''' Builds "hh:mm AM" one key at a time. SelectionStart does not change inside this handler, so
    ''' at most one branch below runs. Positions 2 and 5 have no filter because KeyUp fills them
    ''' with ":" and " M".
    ''' </summary>
    Private Sub ontimeTextbox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ontimeTextbox.KeyDown
        'format 11:59 AM

        If ontimeTextbox.SelectionStart = 0 Then
            ' The first hour character may be 0, 1 or a space, since hours run 1 to 12. Backspace
            ' is allowed at each filtered position.
            If (e.KeyCode = Keys.D0 Or e.KeyCode = Keys.D1 Or e.KeyCode = Keys.NumPad0 _
                    Or e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Back) Then
                My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
                e.SuppressKeyPress = False
            Else
                e.SuppressKeyPress = True
            End If
        End If

        If ontimeTextbox.SelectionStart = 1 Then
            ' At the second position, a leading "1" limits the digit to 0 to 2 (hours 10 to 12).
            ' Any other leading character, including the space KeyUp puts in place of "0", allows
            ' 1 to 9.
            Select Case ontimeTextbox.Text(0)
                Case "1"
                    If ((e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D2) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad2) _
                            Or e.KeyCode = Keys.Back) Then
                        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
                        e.SuppressKeyPress = False
                    Else
                        e.SuppressKeyPress = True
                    End If

                Case Else
                    If ((e.KeyCode >= Keys.D1 And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad1 And e.KeyCode <= Keys.NumPad9) _
                            Or e.KeyCode = Keys.Back) Then
                        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
                        e.SuppressKeyPress = False
                    Else
                        e.SuppressKeyPress = True
                    End If

            End Select
        End If


        If ontimeTextbox.SelectionStart = 3 Then
            ' Tens of minutes run 0 to 5, so 59 is the largest minute accepted.
            If ((e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D5) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad5) _
                    Or e.KeyCode = Keys.Back) Then
                My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
                e.SuppressKeyPress = False
            Else
                e.SuppressKeyPress = True
            End If
        End If

        If ontimeTextbox.SelectionStart = 4 Then
            If ((e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) _
                    Or e.KeyCode = Keys.Back) Then
                My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
                e.SuppressKeyPress = False
            Else
                e.SuppressKeyPress = True
            End If
        End If

        If ontimeTextbox.SelectionStart = 6 Then

            ' Only A or P is accepted at position 6, which sits just before the "M" KeyUp
            ' appended. Moving focus to delayonPicBx ends entry there.
            If (e.KeyCode = Keys.A Or e.KeyCode = Keys.P Or e.KeyCode = Keys.Back) Then
                My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
                e.SuppressKeyPress = False
                delayonPicBx.Focus()
                entertimeLbl.Text = " Set - "
            Else
                e.SuppressKeyPress = True
            End If
        End If

    End Sub

    Private Sub ontimeTextbox_Click(sender As Object, e As System.EventArgs) Handles ontimeTextbox.Click
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        entertimeLbl.Text = "Enter:"
        ' Selecting everything puts SelectionStart at 0, so the next key goes through the
        ' first-position filter and replaces the old value.
        ontimeTextbox.SelectAll()
    End Sub

    Private Sub ontimeTextbox_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ontimeTextbox.MouseDoubleClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        entertimeLbl.Text = "Enter:"
        ontimeTextbox.SelectAll()

    End Sub

    ''' <summary>
    ''' Runs after the key has changed the text, so SelectionStart is the position after the typed
    ''' character.
    ''' </summary>
    Private Sub ontimeTextbox_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ontimeTextbox.KeyUp

        If ontimeTextbox.SelectionStart = 1 Then
            ' A typed "0" is replaced by a single space with the caret after it; e.g. "0" then "9"
            ' becomes " 9".
            If (ontimeTextbox.Text(0) = "0"c) Then
                ontimeTextbox.Text = " " 'hack
                ontimeTextbox.SelectionStart = 1
            End If
        End If

        If ontimeTextbox.SelectionStart = 2 Then
            ' After two hour characters, ":" is appended and the caret moved past it. Assigning
            ' Text resets the caret, which is why SelectionStart is set again; e.g. "11" becomes
            ' "11:".
            ontimeTextbox.Text = ontimeTextbox.Text & ":"
            ontimeTextbox.SelectionStart = 3
        End If

        If ontimeTextbox.SelectionStart = 5 Then
            ' After the minutes, " M" is appended and the caret is left at 6, between the space
            ' and the M, so the A or P typed next lands before the M, e.g. "11:59 AM".
            ontimeTextbox.Text = ontimeTextbox.Text & " "
            ontimeTextbox.SelectionStart = 6
            ontimeTextbox.Text = ontimeTextbox.Text & "M"
            ontimeTextbox.SelectionStart = 6
        End If

        ontimeTextbox.Text.ToUpper()

    End Sub


    Private Sub delayonPicBx_MouseEnter(sender As Object, e As System.EventArgs) Handles delayonPicBx.MouseEnter
        ' The image reflects isontime, which only delayonPicBx_MouseClick changes.
        If isontime = False Then
            delayonPicBx.Image = My.Resources.buttonoff_Lite
        Else
            delayonPicBx.Image = My.Resources.buttonon_Lite
        End If
    End Sub

    Private Sub delayonPicBx_MouseLeave(sender As Object, e As System.EventArgs) Handles delayonPicBx.MouseLeave
        If isontime = False Then
            delayonPicBx.Image = My.Resources.buttonoff
        Else
            delayonPicBx.Image = My.Resources.buttonon
        End If
    End Sub

    Private Sub delayonPicBx_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles delayonPicBx.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)

        ' When off, the click arms the on-time. When on, it disarms and unlocks the textbox.
        If isontime = False Then
            Try
                Dim temp As Date = CDate(ontimeTextbox.Text)
                Dim tempnow As Date = DateTime.Now
                ' Both sides are time-only values at minute resolution, so only times of day are
                ' compared. At 3:10 PM, "01:30 AM" is earlier and goes to tomorrow, while "03:10
                ' PM" counts as today.
                If temp < CDate(tempnow.ToShortTimeString) Then
                    ' Combines the entered time with tomorrow's date to make a full moment; a
                    ' string CDate cannot parse falls to the Catch below.
                    ontime = CDate(ontimeTextbox.Text & DateTime.Now.Date.AddDays(1)) 'next day
                Else
                    ontime = CDate(ontimeTextbox.Text & DateTime.Now.Date)
                End If

                delayonPicBx.Image = My.Resources.buttonon_Lite
                isontime = True
                ' Resetting alarmsound to 0 clears its value each time a new on-time is armed.
                alarmsound = 0
                entertimeLbl.Text = " Set : "

                ' The button still reading "Connect" means no serial connection is open, so the
                ' message says the port is waiting for one; otherwise the current message is kept
                ' after the prefix.
                If comstartBtn.Text = "Connect" Then
                    My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
                    sndTextbox.Text = "Port On Time Set. Awaiting Serial Connection"
                Else
                    My.Computer.Audio.Play(My.Resources.Data, AudioPlayMode.WaitToComplete)
                    sndTextbox.Text = "Port On Time Set: " + sndTextbox.Text
                End If

                ' Locking the textbox keeps the armed time and the displayed text the same until
                ' the user disarms.
                ontimeTextbox.ReadOnly = True
            Catch ex As Exception
                ' Any conversion failure leaves isontime False and the image unchanged, so the
                ' user can correct the text and click again.
                sndTextbox.Text = "Invalid Time Format(ex: 01:30 AM)"
            End Try
        Else
            ' Disarming leaves ontime holding its last value; only isontime reports whether it
            ' applies.
            isontime = False
            delayonPicBx.Image = My.Resources.buttonoff_Lite
            ontimeTextbox.ReadOnly = False
            entertimeLbl.Text = "Enter:"
        End If

    End Sub

End Class
