Imports _18F45K22

Public Class PinsAndTimeTests

    <Fact>
    Public Sub EachPinToggleFlipsItsBitAndImage()
        Using form As Form1 = OpenForm()
            ' The masks run from 0x80 for B7 down to 0x01 for C0, matching the B7..C0 order of the
            ' bits the board prints.
            Dim masks = {&H80, &H40, &H20, &H10, &H8, &H4, &H2, &H1}
            Dim pins = {"B7", "B6", "C5", "C4", "C3", "C2", "C1", "C0"}
            For i = 0 To 7
                Dim pin = Find(Of PictureBox)(form, pins(i))
                Click(pin)
                ' Each pin's field, named after the pin plus "Bit", holds its mask while on and 0
                ' while off. The image is compared by the colour of its top-left pixel.
                Assert.Equal(CByte(masks(i)), Field(form, pins(i) & "Bit"))
                Assert.Equal(Art("buttonon_Lite").ToArgb(), Shade(pin.Image).ToArgb())
                Click(pin)
                Assert.Equal(CByte(0), Field(form, pins(i) & "Bit"))
                Assert.Equal(Art("buttonoff_Lite").ToArgb(), Shade(pin.Image).ToArgb())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TypedOnTimeArmsAndDisarms()
        Using form As Form1 = OpenForm()
            Dim box = Find(Of TextBox)(form, "ontimeTextbox")
            Dim arm = Find(Of PictureBox)(form, "delayonPicBx")
            Dim status = Find(Of TextBox)(form, "sndTextbox")
            Click(box)
            ' A leading 0 becomes a space, 9 adds the colon, 3 and 0 give the minutes plus " M",
            ' and P fills the gap: " 9:30 PM".
            For Each key In {Keys.D0, Keys.D9, Keys.D3, Keys.D0, Keys.P}
                Press(box, key)
            Next
            Assert.Equal(" 9:30 PM", box.Text)

            Click(arm)
            Assert.Equal("Port On Time Set. Awaiting Serial Connection", status.Text)
            Assert.True(box.ReadOnly)
            Assert.True(Field(form, "isontime"))
            Click(arm)
            Assert.False(box.ReadOnly)
            Assert.False(Field(form, "isontime"))
            Assert.Equal("Enter:", Find(Of Label)(form, "entertimeLbl").Text)

            ' Text set directly bypasses the key filter, so arming must reject it and stay
            ' unarmed.
            box.Text = "13:75 XM"
            Click(arm)
            Assert.Equal("Invalid Time Format(ex: 01:30 AM)", status.Text)
            Assert.False(Field(form, "isontime"))
        End Using
    End Sub

    ''' <summary>What one key does with the text before the caret, at each caret position.</summary>
    <Fact>
    Public Sub TimeKeysAreFilteredByCaretPosition()
        Using form As Form1 = OpenForm()
            Dim box = Find(Of TextBox)(form, "ontimeTextbox")
            ' (text, caret, key, text after the key)
            Dim cases = {
                ("", 0, Keys.D1, "1"), ("", 0, Keys.D2, ""), ("", 0, Keys.Space, " "),
                ("1", 1, Keys.D2, "12:"), ("1", 1, Keys.D3, "1"), (" ", 1, Keys.D0, " "), (" ", 1, Keys.D9, " 9:"),
                ("12:", 3, Keys.D5, "12:5"), ("12:", 3, Keys.D6, "12:"),
                ("12:5", 4, Keys.D9, "12:59 M"), ("12:5", 4, Keys.A, "12:5"),
                ("12:59 M", 6, Keys.A, "12:59 AM"), ("12:59 M", 6, Keys.D1, "12:59 M")}
            ' Hours may start only with 1 or a space. After 1 only 0 to 2 may follow, and after a
            ' space 1 to 9. Minute tens run 0 to 5. The last minute digit adds " M", leaving the
            ' caret before M for A or P.
            For Each c In cases
                box.Text = c.Item1
                box.SelectionStart = c.Item2
                Press(box, c.Item3)
                Assert.Equal(c.Item4, box.Text)
            Next
        End Using
    End Sub

End Class
