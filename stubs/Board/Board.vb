' Stand-in for the board: a PIC18F45K22 on an EasyPIC v7 behind a USB-UART, a device these machines
' lack. It answers Form1 on its end of a null-modem pair as shared/JOBS.md gives the board's side of
' the link (but with a temperature below zero in two's complement, as Form1 reads it), and prints
' what it receives. Start: Board.exe <port> <ADC value> <temperature in °C>;
' lines on its standard input change the readings: "adc 512", "temp -3.5".
Imports System.Globalization
Imports System.IO.Ports
Imports System.Text

Module Board

    Private adc As Integer
    Private temperature As Double

    Sub Main(ByVal args As String())
        adc = Integer.Parse(args(1))
        temperature = Double.Parse(args(2), CultureInfo.InvariantCulture)
        Dim port As New SerialPort(args(0)) With {.Encoding = Encoding.GetEncoding(1252)}
        port.Open()
        Dim commands As New Threading.Thread(AddressOf ReadCommands) With {.IsBackground = True}
        commands.Start()
        Console.WriteLine("board on " & args(0))

        Do
            Select Case port.ReadByte()
                Case 10
                    Console.WriteLine("probe")
                    port.Write("ready" & vbLf)
                Case 187
                    Dim pins As Integer = port.ReadByte()
                    port.Write(Reading(), 0, 5)
                    Console.WriteLine("poll, pins B7..C0 " & Convert.ToString(pins, 2).PadLeft(8, "0"c))
                Case 2
                    Dim text As New List(Of Byte)
                    Dim b As Integer = port.ReadByte()
                    While b <> 3
                        text.Add(CByte(b))
                        b = port.ReadByte()
                    End While
                    Console.WriteLine("text " & port.Encoding.GetString(text.ToArray()))
                    text.Insert(0, 2)
                    text.Add(3)
                    port.Write(text.ToArray(), 0, text.Count)
                Case &HAA
                    If port.ReadByte() = &HA Then Console.WriteLine("goodbye")
            End Select
        Loop
    End Sub

    ''' <summary>The answer to a poll: 187, the ADC value high and low, and the temperature as the
    ''' board's sensor gives it, in half degrees, two's complement, high then low (-3.5 °C: 255, 249).</summary>
    Private Function Reading() As Byte()
        Dim halves As Integer = CInt(temperature * 2)
        Return {187, CByte(adc >> 8), CByte(adc And 255), CByte((halves >> 8) And 255), CByte(halves And 255)}
    End Function

    Private Sub ReadCommands()
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            Dim words = line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            If words.Length = 2 AndAlso words(0) = "adc" Then
                adc = Integer.Parse(words(1))
            ElseIf words.Length = 2 AndAlso words(0) = "temp" Then
                temperature = Double.Parse(words(1), CultureInfo.InvariantCulture)
            Else
                Console.WriteLine("commands: adc <0-65535>, temp <degrees, in halves>")
            End If
            line = Console.ReadLine()
        End While
    End Sub

End Module
