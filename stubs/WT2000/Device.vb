' Stand-in for the WT-2000 fan controller, which cannot be had here. socat joins this program's
' standard input and output to a pseudo-terminal that the PC Interface opens as its serial port.
' It answers the two commands that Form1 sends, as Form1 reads the replies: ENQ with the device
' name and firmware version, "PWM <fan 0-3> <value>" with the echoed command and the ">" prompt.
' It keeps each fan's last value and tells on standard error what each fan was set to.
Module Device
    Const firmwareversion As String = "V1.0.0"

    Sub Main()
        Dim fanvalues(3) As Integer
        Dim command As String
        Dim commandparts() As String

        command = Console.ReadLine()
        Do Until command Is Nothing
            commandparts = command.Trim.Split(" "c)
            If commandparts(0) = "ENQ" Then
                Console.Write(vbCrLf + "WT2000, " + firmwareversion + vbCrLf + ">")
            ElseIf commandparts(0) = "PWM" And commandparts.Length = 3 Then
                fanvalues(CInt(commandparts(1))) = CInt(commandparts(2))
                Console.Error.WriteLine("PWM fan " + commandparts(1) + " set to " + commandparts(2) + "; fans 0-3 now: " + String.Join(" ", fanvalues))
                Console.Write(command.Trim + vbCrLf + ">")
            End If
            Console.Out.Flush()
            command = Console.ReadLine()
        Loop
    End Sub

End Module
