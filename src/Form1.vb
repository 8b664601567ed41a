' Declares the designer-generated half of the main window: the controls and components it holds,
' and the form-wide state fields. Every control is a Friend WithEvents field, so any Handles
' clause in the same class can subscribe to its events. Dispose releases the designer's component
' container before handing over to the base Form disposal. The remaining fields hold serial-link
' flags, a stopwatch, sensor readings, chart data and register bits, and they keep their values
' for the form's whole lifetime.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Text
Imports System.IO.Ports
Imports System.Media
Imports System.Windows.Forms.DataVisualization.Charting


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even when disposing the component container
        ' throws, so the form's own window resources are still released.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched. The Nothing check covers a form whose designer never
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on both the explicit and the finalizer path, passing the same flag so the
            ' base Form applies the same managed versus unmanaged split.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents is what lets Handles clauses bind to these controls. Reassigning one of these
    ''' fields moves the subscriptions to the new object and drops them from the old one.
    ''' </summary>
    Friend WithEvents sendPanel As System.Windows.Forms.Panel
    Friend WithEvents sndTextbox As System.Windows.Forms.TextBox
    Friend WithEvents outgoingLbl As System.Windows.Forms.Label
    Friend WithEvents incomingLbl As System.Windows.Forms.Label
    Friend WithEvents commsetGrp As System.Windows.Forms.GroupBox
    Friend WithEvents baudLbl As System.Windows.Forms.Label
    Friend WithEvents portLbl As System.Windows.Forms.Label
    Friend WithEvents txPnl As System.Windows.Forms.Panel
    Friend WithEvents txRdobtn As System.Windows.Forms.RadioButton
    Friend WithEvents portComboBx As System.Windows.Forms.ComboBox
    Friend WithEvents rxPnl As System.Windows.Forms.Panel
    Friend WithEvents rxRdobtn As System.Windows.Forms.RadioButton
    Friend WithEvents commportRdobtn As System.Windows.Forms.RadioButton
    Friend WithEvents comstartBtn As System.Windows.Forms.Button
    Friend WithEvents commLbl As System.Windows.Forms.Label
    Friend WithEvents exitPicBx As System.Windows.Forms.PictureBox
    Friend WithEvents minPicBx As System.Windows.Forms.PictureBox
    Friend WithEvents timeLbl As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update controls
    ''' directly, but a long handler blocks the window.
    ''' </summary>
    Friend WithEvents updateClockTmr As System.Windows.Forms.Timer
    Friend WithEvents timePicBx As System.Windows.Forms.PictureBox
    Friend WithEvents sndbuttonPicBx As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' SerialPort raises DataReceived on a thread-pool thread rather than the UI thread, so a
    ''' handler that updates controls has to marshal back, for example with Invoke.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents baudComboBx As System.Windows.Forms.ComboBox
    Friend WithEvents portselLbl As System.Windows.Forms.Label
    Friend WithEvents baudselLbl As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rxPanel As System.Windows.Forms.Panel
    Friend WithEvents rxTextbox As System.Windows.Forms.TextBox
    Friend WithEvents portselcolonLbl As System.Windows.Forms.Label
    Friend WithEvents baudselcolonLbl As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cleartxPicbx As System.Windows.Forms.PictureBox
    Friend WithEvents clearrxPicbx As System.Windows.Forms.PictureBox
    Friend WithEvents stopTmr As System.Windows.Forms.Timer
    Friend WithEvents autosendPicbx As System.Windows.Forms.PictureBox
    Friend WithEvents avaiblecomportTmt As System.Windows.Forms.Timer
    Friend WithEvents comliteTmr As System.Windows.Forms.Timer
    Friend WithEvents titleLbl As System.Windows.Forms.Label
    Friend WithEvents adctitileLbl As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents adcvalueLbl As System.Windows.Forms.Label
    Friend WithEvents pollTmr As System.Windows.Forms.Timer
    Friend WithEvents tempChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents temperatureUpdateTmr As System.Windows.Forms.Timer
    Friend WithEvents temperatureLbl As System.Windows.Forms.Label
    Friend WithEvents currenttemplbl As System.Windows.Forms.Label
    Friend WithEvents currentLbl As System.Windows.Forms.Label
    Friend WithEvents minmaxtempvalueLbl As System.Windows.Forms.Label
    Friend WithEvents minmaxLbl As System.Windows.Forms.Label
    Friend WithEvents ShortDivider1 As System.Windows.Forms.PictureBox
    Friend WithEvents ShortDivider2 As System.Windows.Forms.PictureBox
    Friend WithEvents minmaxTmr As System.Windows.Forms.Timer
    Friend WithEvents ShortDivider3 As System.Windows.Forms.PictureBox
    Friend WithEvents starttimelbl As System.Windows.Forms.Label
    Friend WithEvents ShortDivider4 As System.Windows.Forms.PictureBox
    Friend WithEvents ShortDivider5 As System.Windows.Forms.PictureBox
    Friend WithEvents ShortDivider6 As System.Windows.Forms.PictureBox
    Friend WithEvents elapsetimeLbl As System.Windows.Forms.Label
    Friend WithEvents startLbl As System.Windows.Forms.Label
    Friend WithEvents elapsedlbl As System.Windows.Forms.Label
    Friend WithEvents B6 As System.Windows.Forms.PictureBox
    Friend WithEvents C4 As System.Windows.Forms.PictureBox
    Friend WithEvents C5 As System.Windows.Forms.PictureBox
    Friend WithEvents C1 As System.Windows.Forms.PictureBox
    Friend WithEvents C2 As System.Windows.Forms.PictureBox
    Friend WithEvents C3 As System.Windows.Forms.PictureBox
    Friend WithEvents B7 As System.Windows.Forms.PictureBox
    Friend WithEvents C0 As System.Windows.Forms.PictureBox
    Friend WithEvents border1 As System.Windows.Forms.PictureBox
    Friend WithEvents border3 As System.Windows.Forms.PictureBox
    Friend WithEvents border2 As System.Windows.Forms.PictureBox
    Friend WithEvents border4 As System.Windows.Forms.PictureBox
    Friend WithEvents bcportLbl As System.Windows.Forms.Label
    Friend WithEvents dporttitleLbl As System.Windows.Forms.Label
    Friend WithEvents LongDivider2 As System.Windows.Forms.PictureBox
    Friend WithEvents LongDivider1 As System.Windows.Forms.PictureBox
    Friend WithEvents ontimeTextbox As System.Windows.Forms.TextBox
    Friend WithEvents ontimeLbl As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents entertimeLbl As System.Windows.Forms.Label
    Friend WithEvents delayonPicBx As System.Windows.Forms.PictureBox
    Friend WithEvents delayonLbl As System.Windows.Forms.Label


    '//Form declaration//
    'Serial and general variables
    Dim myPort As Array
    ''' <summary>
    ''' Declared As Object, so any use of it is late-bound and type errors appear only at run time.
    ''' </summary>
    Dim serialdatatotal As Object
    ''' <summary>
    ''' Class-level Dim fields are Private and start at their defaults; this builder, sw, dataArray
    ''' and temperatureSeries are created with the form.
    ''' </summary>
    Dim builder As New StringBuilder
    Dim linefeed As Boolean
    Dim startoftext As Boolean
    Dim endoftext As Boolean
    Dim rxrunning As Boolean
    Dim txrunning As Boolean
    Dim disconnect As Boolean
    Dim exitclicked As Boolean
    ''' <summary>
    ''' This is the only Boolean flag here given an initial value. Auto-send therefore starts out
    ''' disabled while every other flag starts False.
    ''' </summary>
    Dim autosenddisabled As Boolean = True
    Dim charsend As Boolean
    Dim sndtextsize As Integer
    Dim lcarsfontinstalled As Boolean
    Dim rxlite As Boolean
    Dim txlite As Boolean
    ''' <summary>
    ''' A Thread can be started only once, so each run needs a new Thread object.
    ''' </summary>
    Dim datasound As New Thread(AddressOf playdatasound)
    ''' <summary>
    ''' A Stopwatch measures nothing until Start is called, and Elapsed stays at zero until then.
    ''' </summary>
    Dim sw As New Diagnostics.Stopwatch

    'ADC and temperature sensor variables
    Dim polltmrEnabled As Boolean
    Dim DataRequestTrue As Boolean
    Dim adcValue As Integer
    ''' <summary>
    ''' A Byte covers 0 to 255, so each of these holds one 8-bit value.
    ''' </summary>
    Dim upperadc As Byte
    Dim loweradc As Byte
    ''' <summary>
    ''' Single is a 32-bit float, so temperature values are stored to about seven significant
    ''' digits.
    ''' </summary>
    Dim tempValue As Single
    Dim halfdegreelow As Boolean
    Dim halfdegreehigh As Boolean
    Dim mintempValue As Single
    Dim maxtempValue As Single
    Dim uppertemp As Byte
    Dim lowertemp As Byte
    Dim samplewait As Integer
    Dim databyteCounter As Integer
    ''' <summary>
    ''' VB array bounds are upper indexes, not lengths, so this array has five bytes at indexes 0
    ''' through 4.
    ''' </summary>
    Dim dataArray(4) As Byte
    ''' <summary>
    ''' This Series exists from construction but is not shown on any chart until it is added to a
    ''' chart's Series collection.
    ''' </summary>
    Dim temperatureSeries As New Series
    Dim yvalue As Integer
    Dim minmaxswitch As Boolean
    ''' <summary>
    ''' Until it is assigned, a DateTime field holds DateTime.MinValue, so elapsed time computed
    ''' from it before then would be huge.
    ''' </summary>
    Dim starttime As DateTime

    'D Register tab variables
    Dim B7Bit As Byte
    Dim B6Bit As Byte
    Dim C5Bit As Byte
    Dim C4Bit As Byte
    Dim C3Bit As Byte
    Dim C2Bit As Byte
    Dim C1Bit As Byte
    Dim C0Bit As Byte
    ''' <summary>
    ''' A Byte holds eight bits, from 0 to 255. For example, setting bits 7 and 0 gives 128 + 1 =
    ''' 129.
    ''' </summary>
    Dim portd As Byte
    Dim isontime As Boolean
    Dim ontime As DateTime
    Dim alarmsound As Integer

    ''' <summary>
    ''' Point is a structure, so this starts at (0, 0) and assigning it copies the coordinates
    ''' rather than sharing them.
    ''' </summary>
    Dim MousePos As Point
    Dim IsDraggingForm As Boolean 'Used for the title bar dragging of the form with the mouse button held down..


    'End of declarations

End Class
