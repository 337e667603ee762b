''' <summary>
''' Plays the WT-2000 on the far end of a pseudo-terminal that socat makes under a port name that
''' Form1 lists. Each command that arrives is kept in Commands and answered with Answer's reply.
''' </summary>
Public Class TestDevice
    Implements IDisposable

    Public Const PortName As String = "/dev/ttyUSB1"
    Public ReadOnly Commands As New List(Of String)
    Public Answer As Func(Of String, String) = AddressOf AnswerAsWT2000
    Private ReadOnly socat As Process

    Public Sub New()
        Dim startinfo As New ProcessStartInfo("socat", "PTY,link=" + PortName + ",raw,echo=0 STDIO")
        startinfo.UseShellExecute = False
        startinfo.RedirectStandardInput = True
        startinfo.RedirectStandardOutput = True
        socat = Process.Start(startinfo)
        AddHandler socat.OutputDataReceived, AddressOf CommandReceived
        socat.BeginOutputReadLine()
        Do Until IO.File.Exists(PortName)
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Shared Function AnswerAsWT2000(command As String) As String
        If command = "ENQ" Then
            Return vbCrLf + "WT2000, V2.1.0" + vbCrLf + ">"
        End If
        Return command + vbCrLf + ">"
    End Function

    ''' <summary>The value of the last PWM command for each fan 0-3, or -1 where none came.</summary>
    Public Function FanValues() As Integer()
        Dim values() As Integer = {-1, -1, -1, -1}
        SyncLock Commands
            For Each command As String In Commands.Where(Function(c) c.StartsWith("PWM "))
                Dim parts() As String = command.Split(" "c)
                values(CInt(parts(1))) = CInt(parts(2))
            Next
        End SyncLock
        Return values
    End Function

    Private Sub CommandReceived(sender As Object, e As DataReceivedEventArgs)
        Dim command As String = If(e.Data, "").Trim
        If command = "" Then Return
        SyncLock Commands
            Commands.Add(command)
        End SyncLock
        Dim reply As String = Answer(command)
        If reply IsNot Nothing Then
            socat.StandardInput.Write(reply)
            socat.StandardInput.Flush()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        socat.StandardInput.Close()
        socat.WaitForExit()
    End Sub
End Class
