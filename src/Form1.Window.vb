' Sets up and runs a borderless serial-port terminal window. On load it sets the
' lcarsFontInstalled flag, fills the port list, picks fonts by that flag and the OS version,
' disables the send, clear and auto-send buttons, starts the datasound thread and hooks
' SerialPort1 for events. With no control box, mouse handlers let the form be dragged by its
' client area, and picture boxes act as minimize, exit and send buttons whose images change on
' hover. Exit and send both depend on the shared rxrunning and txrunning flags, and a timer keeps
' timeLbl showing the current time.
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Text.Encoding

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Removing the control box takes away the title-bar buttons, so minimize and exit come
        ' only from minPicBx and exitPicBx below.
        ControlBox = False 'set control box to false
        Dim InstalledFontCollection = New System.Drawing.Text.InstalledFontCollection

        ' Get the array of FontFamily objects.
        Dim FontFamilies() = InstalledFontCollection.Families

        Dim Font As FontFamily
        ' Names are lowercased on both sides, so the match ignores case. The flag is only ever set
        ' to True here, never reset, so a family seen once stays counted.
        For Each Font In FontFamilies
            If Font.Name.ToLower = "LCARS".ToLower Then lcarsFontInstalled = True
        Next

        ' If no ports exist, GetPortNames returns an empty array, and AddRange then adds nothing,
        ' leaving the combo box empty.
        myPort = SerialPort.GetPortNames() 'populates myPort array with available serial ports
        portComboBx.Items.AddRange(myPort) 'Adds myPort array to com port combo box

        ' Each label and button gets its size from CustomFont.GetInstance with a Regular style.
        ' The combo boxes and text boxes are handled apart below because their fonts depend on
        ' lcarsFontInstalled.
        titleLbl.Font = CustomFont.GetInstance(28, System.Drawing.FontStyle.Regular)
        commsetGrp.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        outgoingLbl.Font = CustomFont.GetInstance(20, System.Drawing.FontStyle.Regular)
        incomingLbl.Font = CustomFont.GetInstance(20, System.Drawing.FontStyle.Regular)
        temperatureLbl.Font = CustomFont.GetInstance(20, System.Drawing.FontStyle.Regular)
        timeLbl.Font = CustomFont.GetInstance(20, System.Drawing.FontStyle.Regular)
        adctitileLbl.Font = CustomFont.GetInstance(22, System.Drawing.FontStyle.Regular)
        adcvalueLbl.Font = CustomFont.GetInstance(22, System.Drawing.FontStyle.Regular)
        comstartBtn.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        rxRdobtn.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        txRdobtn.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        commLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        currenttemplbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        currentLbl.Font = CustomFont.GetInstance(12, System.Drawing.FontStyle.Regular)
        minmaxtempvalueLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        minmaxLbl.Font = CustomFont.GetInstance(12, System.Drawing.FontStyle.Regular)
        starttimelbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        startLbl.Font = CustomFont.GetInstance(12, System.Drawing.FontStyle.Regular)
        elapsetimeLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        elapsedlbl.Font = CustomFont.GetInstance(12, System.Drawing.FontStyle.Regular)
        bcportLbl.Font = CustomFont.GetInstance(15.25, System.Drawing.FontStyle.Regular)
        dporttitleLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        ontimeLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        ontimeTextbox.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        delayonLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        entertimeLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)

        ' This first pass chooses fonts by lcarsFontInstalled alone. The OS check that follows may
        ' overwrite these same four controls.
        If lcarsFontInstalled = False Then 'if LCARS font is not installed
            portComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Impact"), 10, System.Drawing.FontStyle.Regular) 'sets custom font for combobox 
            baudComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Impact"), 10, System.Drawing.FontStyle.Regular) 'sets custom font for combobox 
            sndTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Impact"), 14, System.Drawing.FontStyle.Regular)
            rxTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Impact"), 14, System.Drawing.FontStyle.Regular)
        Else 'if LCARS font is installed
            portComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 16, System.Drawing.FontStyle.Regular) 'sets custom font for combobox 
            baudComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 16, System.Drawing.FontStyle.Regular) 'sets custom font for combobox 

            sndTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 20, System.Drawing.FontStyle.Regular)
            rxTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 20, System.Drawing.FontStyle.Regular)
        End If

        'allow for font size operation
        If Environment.OSVersion.Version.Major < 6 And lcarsFontInstalled = False Then
            ' On an OS whose major version is below 6 without the flagged font, this replaces the
            ' fallback chosen above with a third family at larger sizes. The combo boxes also
            ' become Bold.
            sndTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Kartika"), 22)
            rxTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Kartika"), 22)
            portComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Kartika"), 13, System.Drawing.FontStyle.Bold)
            baudComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("Kartika"), 13, System.Drawing.FontStyle.Bold)
        ElseIf Environment.OSVersion.Version.Major < 6 And lcarsFontInstalled = True Then
            ' When the flag is True on an older OS, these values repeat those of the Else branch
            ' above, so the result is unchanged.
            portComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 16, System.Drawing.FontStyle.Regular) 'sets custom font for combobox 
            baudComboBx.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 16, System.Drawing.FontStyle.Regular) 'sets custom font for combobox 
            sndTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 20, System.Drawing.FontStyle.Regular)
            rxTextbox.Font = New System.Drawing.Font(New System.Drawing.FontFamily("LCARS"), 20, System.Drawing.FontStyle.Regular)
        End If


        commportRdobtn.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        portLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)
        baudLbl.Font = CustomFont.GetInstance(16, System.Drawing.FontStyle.Regular)

        ' Both text boxes start read-only, and the send, clear and auto-send picture buttons start
        ' disabled, so nothing can be sent or cleared straight after load.
        rxTextbox.ReadOnly = True
        sndTextbox.ReadOnly = True
        sndbuttonPicBx.Enabled = False
        cleartxPicbx.Enabled = False
        clearrxPicbx.Enabled = False

        autosendPicbx.Enabled = False

        ' As a background thread, datasound does not keep the process alive once the form has
        ' closed.
        datasound.IsBackground = True
        datasound.Start()
        ' Code page 1252 is a single-byte encoding, so each byte read or written as text maps to
        ' exactly one character.
        SerialPort1.Encoding = GetEncoding(1252)
        ' Mono never raises DataReceived (shared/MONO.md 5); under Mono the stand-in in stubs/ raises it.
        SerialEvents.Watch(SerialPort1)
        ' The chart is loaded last, after the port and fonts are set up.
        TempChartLoad()
    End Sub


    ''' <summary>
    ''' Only the left button starts a drag. MousePos keeps the grab point in client coordinates for
    ''' Form1_MouseMove.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object,
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDraggingForm = True
            MousePos = e.Location
        End If
    End Sub


    Private Sub Form1_MouseUp(ByVal sender As Object,
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDraggingForm = False
        End If
    End Sub


    ''' <summary>
    ''' The form moves by the cursor's offset from the grab point. For example, grabbing at (10,5)
    ''' and moving to (14,3) shifts the form by (4,-2). Because the form follows the cursor, the
    ''' grab point stays under it, so each move adds only the new offset.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object,
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If IsDraggingForm Then
            Dim p As Point = Me.Location
            p.Offset(e.Location.X - MousePos.X, e.Location.Y - MousePos.Y)
            Me.Location = p
        End If
    End Sub


    Private Sub minPicBx_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles minPicBx.MouseEnter
        minPicBx.Image = My.Resources.Min_Lite2
    End Sub


    ''' <summary>
    ''' The sound is played with WaitToComplete, so the UI thread blocks until it ends and the
    ''' window minimizes only afterwards. The handler is wired to MouseClick, not Click.
    ''' </summary>
    Private Sub minPicBx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles minPicBx.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub minPicBx_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles minPicBx.MouseLeave
        minPicBx.Image = My.Resources.Min2
    End Sub


    Private Sub exitPicBx_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles exitPicBx.MouseEnter
        exitPicBx.Image = My.Resources.Exit_Lite2
    End Sub


    Private Sub exitPicBx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles exitPicBx.MouseClick
        ' While either transfer flag is set, the form is not closed here. The handler only sets
        ' exitclicked and starts stopTmr.
        If rxrunning Or txrunning Then
            My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
            exitclicked = True
            stopTmr.Start()
        Else
            My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
            ' With no transfer running and the port open, two single bytes are written before the
            ' port is closed. When the port is already closed, the form simply closes.
            If SerialPort1.IsOpen Then
                SerialPort1.Write({&HAA}, 0, 1)
                SerialPort1.Write({&HA}, 0, 1)
                SerialPort1.Close()
            End If
            Me.Close()
        End If
    End Sub


    Private Sub exitPicBx_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles exitPicBx.MouseLeave
        exitPicBx.Image = My.Resources.Exit2
    End Sub


    ''' <summary>
    ''' AutoSize and alignment are reset on every tick. ToLongTimeString formats the time by the
    ''' current culture.
    ''' </summary>
    Private Sub updateTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles updateClockTmr.Tick
        timeLbl.AutoSize = False
        timeLbl.TextAlign = ContentAlignment.BottomRight
        timeLbl.Text = Date.Now.ToLongTimeString
    End Sub


    Private Sub sndPicBx_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sndbuttonPicBx.MouseEnter
        sndbuttonPicBx.Image = My.Resources.Send_Lite
    End Sub


    Private Sub sndbuttonPicBx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sndbuttonPicBx.Click
        ' Polling is switched off before the send, and this handler does not turn it back on.
        polltmrEnabled = False
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)

        Dim transmitThread As New Thread(AddressOf write)
        transmitThread.IsBackground = True
        ' The textbox text is read here on the UI thread and handed to write as its Object
        ' argument, so the worker never touches the control. As in auto send, a write still
        ' running is waited for, so two messages do not go out interleaved.
        While txrunning = True
        End While
        ' The flag is set on the UI thread before the worker starts, so a second click, or the
        ' exit handler, sees the write as running straight away.
        txrunning = True
        transmitThread.Start(sndTextbox.Text) 'pass data in textbox to write subroutine
    End Sub


    Private Sub sndPicBx_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sndbuttonPicBx.MouseLeave
        sndbuttonPicBx.Image = My.Resources.Send
    End Sub


    ''' <summary>
    ''' The combo box handlers only play the click sound, blocking until it ends. Choosing the port
    ''' and baud rate is left to other handlers.
    ''' </summary>
    Private Sub portComboBx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles portComboBx.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
    End Sub


    Private Sub portComboBx_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles portComboBx.DropDownClosed
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
    End Sub


    Private Sub baudComboBx_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles baudComboBx.MouseClick
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
    End Sub


    Private Sub baudComboBx_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles baudComboBx.DropDownClosed
        My.Computer.Audio.Play(My.Resources.Click, AudioPlayMode.WaitToComplete)
    End Sub
End Class
