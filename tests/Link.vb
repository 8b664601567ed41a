Imports System.Collections.Concurrent
Imports System.IO
Imports System.IO.Ports

''' <summary>
''' A null-modem pair from socat: the program's end linked as /dev/ttyUSB7, where its port list finds
''' it, and the board's end, where the board stand-in (stubs/Board) answers when asked to start.
''' </summary>
Public Class Link
    Implements IDisposable

    Public Const Port As String = "/dev/ttyUSB7"
    Public ReadOnly BoardEnd As String = Path.Combine(Path.GetTempPath(), "board-tty")
    Public ReadOnly Printed As New ConcurrentQueue(Of String)
    Private ReadOnly socat As Process
    Private board As Process

    Public Sub New()
        socat = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={Port} pty,raw,echo=0,link={BoardEnd}") With {.UseShellExecute = False})
        Assert.True(FormDriver.WaitFor(Function() File.Exists(Port) AndAlso File.Exists(BoardEnd)), "socat made no link")
    End Sub

    ''' <summary>Starts the board stand-in with these readings; its printed lines gather in Printed.</summary>
    Public Sub StartBoard(ByVal adc As Integer, ByVal temperature As String)
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Board.exe")
        board = Process.Start(New ProcessStartInfo("mono", $"{exe} {BoardEnd} {adc} {temperature}") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        AddHandler board.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Printed.Enqueue(e.Data)
        board.BeginOutputReadLine()
        Assert.True(FormDriver.WaitFor(Function() Printed.Contains("board on " & BoardEnd)), "the board did not start")
    End Sub

    Public Sub Say(ByVal line As String)
        board.StandardInput.WriteLine(line)
    End Sub

    ''' <summary>Pumps the form until the board has printed the line.</summary>
    Public Function Saw(ByVal line As String, Optional ByVal ms As Integer = 5000) As Boolean
        Return FormDriver.WaitFor(Function() Printed.Contains(line), ms)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In {board, socat}
            If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
            p?.WaitForExit()
        Next
        File.Delete(Port)
        File.Delete(BoardEnd)
    End Sub

End Class
