' Drives a four-channel fan controller over a serial port from a Windows Forms window. Connecting
' opens the chosen port at 9600 baud, 8 data bits, no parity and one stop bit, sends ENQ, and
' accepts the device only if its reply carries the expected name; on success the fan controls are
' enabled. Each spin box, and each preset button for ticked fans, stores a fan index in a shared
' field and then calls writetoserialport, which scales the value, sends a PWM command and checks
' the reply. The flags disconnectedstatus, communicationerror and exiting gate writes, and a bad
' reply or port error leads to disconnect or program exit.
Imports System.Threading
Imports System.IO.Ports
Imports System.ComponentModel

Public Class Form1
    ''' <summary>
    ''' Index of the fan to address next, kept as text "0" to "3" because it is pasted straight into
    ''' the PWM command; every caller sets it just before writetoserialport.
    ''' </summary>
    Private numericupdownnum As String
    ''' <summary>
    ''' Last known values of all four spin boxes, refreshed by the spin box handler and read by
    ''' index in writetoserialport.
    ''' </summary>
    Private numericupdownarray(3) As Integer
    Private presetvalue As Integer
    ''' <summary>
    ''' True while no device is accepted; writetoserialport sends nothing while it is set.
    ''' </summary>
    Private disconnectedstatus As Boolean
    Private devicename As String
    Private firmwareversion As String
    ''' <summary>
    ''' Set when a fan reply is malformed so that writes made during the following disconnect are
    ''' skipped; disconnect clears it again at its end.
    ''' </summary>
    Private communicationerror As Boolean = False
    ''' <summary>
    ''' Set once the program is closing; suppresses most message boxes and the zeroing writes in
    ''' disconnect.
    ''' </summary>
    Private exiting As Boolean = False

    Private WithEvents serialPort As New System.IO.Ports.SerialPort

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load 'For program startup
        Dim i As Integer

        'Add list of available COM ports into the ports combo box
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            ' The list reflects the ports present at startup only; the Update COM Ports menu item
            ' rebuilds it.
            cbbCOMPorts.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next i

        'Declare valvues
        disconnectedstatus = True

        'Disable disconnect, so that you cannot disconnect before you have connected
        btnDisconnect.Enabled = False

    End Sub

    Private Sub cbbCOMPorts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbCOMPorts.SelectedIndexChanged
        ' Connect stays disabled until a port has been picked, so the port name is never the
        ' placeholder text from a refresh.
        btnConnect.Enabled = True
    End Sub

    Private Sub UpdateCOMPortsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateCOMPortsMenuItem.Click
        Dim i As Integer 'refresh the list of available COM Ports

        'Clear the old, the disable the connect button
        cbbCOMPorts.Items.Clear()
        ' Placeholder shown after the list is cleared; with Connect disabled it cannot be used as
        ' a port name.
        cbbCOMPorts.Text = "Please Select"
        btnConnect.Enabled = False


        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            cbbCOMPorts.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next i

    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        ' Opening an absent or busy port throws here, and the catch reports it as no controller
        ' found.
        Try
            ' Closing first allows a reconnect to a different port without the open call failing.
            If serialPort.IsOpen Then
                serialPort.Close()
            End If

            With serialPort
                .PortName = cbbCOMPorts.Text
                .BaudRate = 9600
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
            End With

            serialPort.Open()
            ' Only after the handshake succeeds do the fan controls become usable; on failure
            ' checkconnection disconnects again.
            checkconnection()
        Catch ex As Exception
            MsgBox("No WT-2000 Controller detected on " + cbbCOMPorts.Text + vbNewLine + vbNewLine + "Check that there is power supplied to the WT-2000 Controller " + vbNewLine + "and that the USB cable is connected between the computer and " + vbNewLine + "the Controller." + vbNewLine + vbNewLine + "Click File > Update COM Ports to refresh the COM Port list box.")
        End Try
    End Sub

    ''' <summary>
    ''' Handshake: sends ENQ, waits through receiveserialdata, and compares the parsed device name.
    ''' </summary>
    Private Sub checkconnection()
        Try
            serialPort.Write("ENQ" + vbCrLf)
        Catch ex As Exception
            MsgBox("An unexpected error occured: " + vbCrLf + ex.ToString)
        End Try

        ' Runs even if the write failed; the name then stays empty and the failure branch is
        ' taken.
        receiveserialdata()
        If devicename = "WT2000" Then
            completeconnect()
        Else
            disconnect()
            MsgBox("No WT-2000 Controller detected on " + cbbCOMPorts.Text + vbNewLine + vbNewLine + "Check that there is power supplied to the WT-2000 Controller " + vbNewLine + "and that the USB cable is connected between the computer and " + vbNewLine + "the Controller." + vbNewLine + vbNewLine + "Click File > Update COM Ports to refresh the COM Port list box.")

        End If

    End Sub

    ''' <summary>
    ''' Turns the form into its connected state and clears disconnectedstatus so that writes are
    ''' allowed.
    ''' </summary>
    Private Sub completeconnect()
        lblMessage.Text = cbbCOMPorts.Text + " connected to WT-2000 Controller"
        cbbCOMPorts.Enabled = False
        UpdateCOMPortsMenuItem.Enabled = False
        btnConnect.Enabled = False
        btnDisconnect.Enabled = True
        NumericUpDown1.Enabled = True
        NumericUpDown2.Enabled = True
        NumericUpDown3.Enabled = True
        NumericUpDown4.Enabled = True
        btnOff.Enabled = True
        btnTen.Enabled = True
        btnTwenty.Enabled = True
        btnThirty.Enabled = True
        btnFourty.Enabled = True
        btnFifty.Enabled = True
        btnSixty.Enabled = True
        btnSeventy.Enabled = True
        btnEighty.Enabled = True
        btnNinety.Enabled = True
        btnHundred.Enabled = True
        CheckBoxfan1.Enabled = True
        CheckBoxfan2.Enabled = True
        CheckBoxfan3.Enabled = True
        CheckBoxfan4.Enabled = True

        disconnectedstatus = False

        'Display the firmware version using a tooltip
        ToolTip1.Active = True
        ' firmwareversion was filled by receiveserialdata during the handshake just before.
        ToolTip1.SetToolTip(Me.StatusStrip1, " Firmware version: " + firmwareversion)

    End Sub

    ''' <summary>
    ''' Waits 100 ms for the reply, then parses it only if at least 18 bytes have arrived; otherwise
    ''' devicename and firmwareversion stay empty, which checkconnection treats as no device.
    ''' </summary>
    Private Sub receiveserialdata()
        Dim startserialdata As String

        Thread.Sleep(100)
        startserialdata = ""

        devicename = ""
        firmwareversion = ""
        If serialPort.BytesToRead >= 18 Then
            startserialdata = serialPort.ReadExisting.Trim
            ' After trimming, characters 0 to 5 are taken as the device name and characters 8 to
            ' 13 as the firmware version.
            devicename = startserialdata.Substring(0, 6)
            firmwareversion = startserialdata.Substring(8, 6)

        End If

    End Sub
    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        disconnect()
    End Sub

    ''' <summary>
    ''' Zeroes each fan, closes the port and restores the disconnected form state; it is also
    ''' reached from write errors and from exit.
    ''' </summary>
    Private Sub disconnect()

        If serialPort.IsOpen Then

            presetvalue = 0

            ' Changing the value raises ValueChanged, which already writes; the explicit write
            ' after it covers a box that was already zero, for which no event is raised.
            NumericUpDown1.Value = presetvalue
            numericupdownnum = 0
            ' Writes are skipped after a bad reply, since the device is not answering, and while
            ' exiting.
            If communicationerror = False And exiting = False Then
                writetoserialport()
            End If

            NumericUpDown2.Value = presetvalue
            numericupdownnum = 1
            If communicationerror = False And exiting = False Then
                writetoserialport()
            End If

            NumericUpDown3.Value = presetvalue
            numericupdownnum = 2
            If communicationerror = False And exiting = False Then
                writetoserialport()
            End If

            NumericUpDown4.Value = presetvalue
            numericupdownnum = 3
            If communicationerror = False And exiting = False Then
                writetoserialport()
            End If
            Try
                serialPort.Close()
            Catch ex As Exception
                If exiting = False Then
                    MsgBox("A severe error has occured, and the serial port" + vbNewLine + "has failed to close. The program needs to exit." + vbNewLine + vbNewLine + "Please cycle power on the WT-2000 Controller" + vbNewLine + "before reconnecting.")
                ElseIf exiting = True Then
                    MsgBox("The serial port failed to close, and the program" + vbNewLine + "will continue to exit.")
                End If
                ' A port that cannot be closed ends the program, whatever the exiting flag was.
                System.Windows.Forms.Application.Exit()

            End Try

        Else
            If exiting = False Then
                MsgBox("An unexpected error has occurred:" + vbNewLine + "The Serial Port is closed. Please Reconnect")
            End If
        End If

        ' The form is reset even when the port was already closed, so the controls cannot stay
        ' enabled against a dead port.
        lblMessage.Text = "Choose COM Port and Click Connect"
        btnConnect.Enabled = True
        cbbCOMPorts.Enabled = True
        UpdateCOMPortsMenuItem.Enabled = True
        NumericUpDown1.Enabled = False
        NumericUpDown2.Enabled = False
        NumericUpDown3.Enabled = False
        NumericUpDown4.Enabled = False
        btnOff.Enabled = False
        btnTen.Enabled = False
        btnTwenty.Enabled = False
        btnThirty.Enabled = False
        btnFourty.Enabled = False
        btnFifty.Enabled = False
        btnSixty.Enabled = False
        btnSeventy.Enabled = False
        btnEighty.Enabled = False
        btnNinety.Enabled = False
        btnHundred.Enabled = False
        CheckBoxfan1.Enabled = False
        CheckBoxfan2.Enabled = False
        CheckBoxfan3.Enabled = False
        CheckBoxfan4.Enabled = False
        disconnectedstatus = True
        btnDisconnect.Enabled = False

        'Remove tooltip indicating firmware version
        ToolTip1.Active = False

        'reset error indicator
        communicationerror = False
    End Sub

    ''' <summary>
    ''' Also handles Leave, so tabbing out of a box resends its value even if it did not change.
    ''' </summary>
    Private Sub anynumericupdown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown1.Leave, NumericUpDown2.ValueChanged, NumericUpDown2.Leave, NumericUpDown3.ValueChanged, NumericUpDown3.Leave, NumericUpDown4.ValueChanged, NumericUpDown4.Leave
        'Update the numericupdown value for the currently active numericupdown and write the command to the fan
        'Also populate a temp array to store all numericupdown values for preset buttons
        Select Case sender.name
            Case "NumericUpDown1"
                numericupdownnum = "0"
            Case "NumericUpDown2"
                numericupdownnum = "1"
            Case "NumericUpDown3"
                numericupdownnum = "2"
            Case "NumericUpDown4"
                numericupdownnum = "3"
        End Select

        ' All four values are cached, not only the sender's, because writetoserialport looks up
        ' the entry by index.
        numericupdownarray(0) = Convert.ToInt32(NumericUpDown1.Value)
        numericupdownarray(1) = Convert.ToInt32(NumericUpDown2.Value)
        numericupdownarray(2) = Convert.ToInt32(NumericUpDown3.Value)
        numericupdownarray(3) = Convert.ToInt32(NumericUpDown4.Value)

        writetoserialport()

    End Sub

    ''' <summary>
    ''' Sends the value of the fan selected by numericupdownnum and treats any reply that is not
    ''' PWM...&gt; as a lost connection.
    ''' </summary>
    Private Sub writetoserialport()
        Dim pwmvalue As Integer
        Dim fanreply As String

        If serialPort.IsOpen Then
            If disconnectedstatus = False And communicationerror = False Then
                Try
                    ' Maps a setting linearly to a PWM number, with the Double result rounded on
                    ' assignment: 1 gives 300, 10 gives 490.9 and so 491, 100 gives 2400; 0 gives
                    ' 278.8 and so 279.
                    pwmvalue = (numericupdownarray(CInt(numericupdownnum)) * 21.21212121212121) + 278.7878787878788
                    ' Only a setting of 0 lands below 300, so off is sent as exactly 0.
                    If pwmvalue < 300 Then
                        pwmvalue = 0 'account for dropoff of fan reply due to low speed setting
                    End If

                    ' Stale bytes are dropped so that the reply read below belongs to this
                    ' command.
                    serialPort.DiscardInBuffer()

                    ' Example command for the second fan at 10: "PWM 1 491" followed by CR LF.
                    serialPort.Write("PWM " + numericupdownnum + " " + pwmvalue.ToString + vbCrLf)
                    ' 50 ms is all the time the controller gets to answer before the buffer is
                    ' checked.
                    Thread.Sleep(50)
                    fanreply = ""

                    ' Under Mono, ReadExisting waits for input when none has arrived, so it is read
                    ' only when bytes are waiting; a missing reply stays empty.
                    If serialPort.BytesToRead > 0 Then
                        fanreply = serialPort.ReadExisting
                    End If
                    fanreply = fanreply.Trim
                    ' A valid reply starts with PWM and ends with the > prompt; an empty reply
                    ' fails this test.
                    If Strings.Right(fanreply, 1) = ">" And Strings.Left(fanreply, 3) = "PWM" Then

                    Else
                        If exiting = False Then
                            MsgBox("A communication error occurred." + vbNewLine + vbNewLine + "Check that there is power supplied to the WT-2000 Controller " + vbNewLine + "and that the USB cable is connected between the computer and " + vbNewLine + "the Controller.")
                        End If
                        ' Set before disconnect so that the writes caused by its zeroing of the
                        ' boxes are skipped rather than failing again.
                        communicationerror = True
                        disconnect()
                    End If


                Catch ex As Exception
                    If exiting = False Then
                        MsgBox("An unexpected error occured, and the program needs to close." + vbNewLine + vbNewLine + "Please cycle power on the WT-2000 Controller before reconnecting")
                        ' Setting exiting here keeps disconnect from writing to the faulty port
                        ' and from showing further boxes.
                        exiting = True
                    End If
                    If serialPort.IsOpen Then
                        disconnect()
                    End If
                    System.Windows.Forms.Application.Exit()
                End Try
            End If
        ElseIf disconnectedstatus = False Then

            ' A closed port at write time ends the program instead of offering a reconnect. Once
            ' disconnected, as when a fan box that kept the focus raises Leave, nothing is sent.
            MsgBox("An unexpected error has occurred:" + vbNewLine + "The Serial Port is closed and the program must exit." + vbNewLine + "Please check that the USB cable is properly connected.")
            System.Windows.Forms.Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Applies one preset level to every fan whose check box is ticked; unticked fans keep their
    ''' values.
    ''' </summary>
    Private Sub presetbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOff.Click, btnTen.Click, btnTwenty.Click, btnThirty.Click, btnFourty.Click, btnFifty.Click, btnSixty.Click, btnSeventy.Click, btnEighty.Click, btnNinety.Click, btnHundred.Click
        Select Case sender.name
            Case "btnOff"
                presetvalue = 0
            Case "btnTen"
                presetvalue = 10
            Case "btnTwenty"
                presetvalue = 20
            Case "btnThirty"
                presetvalue = 30
            Case "btnFourty"
                presetvalue = 40
            Case "btnFifty"
                presetvalue = 50
            Case "btnSixty"
                presetvalue = 60
            Case "btnSeventy"
                presetvalue = 70
            Case "btnEighty"
                presetvalue = 80
            Case "btnNinety"
                presetvalue = 90
            Case "btnHundred"
                presetvalue = 100
        End Select

        If CheckBoxfan1.Checked Then
            ' Setting the value fires ValueChanged, which writes once; the explicit write repeats
            ' it, and also covers a value that was already at the preset.
            NumericUpDown1.Value = presetvalue
            numericupdownnum = 0
            writetoserialport()
        End If

        If CheckBoxfan2.Checked Then
            NumericUpDown2.Value = presetvalue
            numericupdownnum = 1
            writetoserialport()
        End If

        If CheckBoxfan3.Checked Then
            NumericUpDown3.Value = presetvalue
            numericupdownnum = 2
            writetoserialport()
        End If

        If CheckBoxfan4.Checked Then
            NumericUpDown4.Value = presetvalue
            numericupdownnum = 3
            writetoserialport()
        End If

    End Sub

    Private Sub anynumericupdown_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.Enter, NumericUpDown2.Enter, NumericUpDown3.Enter, NumericUpDown4.Enter
        Select Case sender.name
            Case "NumericUpDown1"
                ' Selecting the text on entry lets a typed number replace the old one instead of
                ' being appended.
                NumericUpDown1.Select(0, NumericUpDown1.ToString.Length)
            Case "NumericUpDown2"
                NumericUpDown2.Select(0, NumericUpDown2.ToString.Length)
            Case "NumericUpDown3"
                NumericUpDown3.Select(0, NumericUpDown3.ToString.Length)
            Case "NumericUpDown4"
                NumericUpDown4.Select(0, NumericUpDown4.ToString.Length)
        End Select
    End Sub

    Private Sub anynumericupdown_pressenter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDown1.KeyUp, NumericUpDown2.KeyUp, NumericUpDown3.KeyUp, NumericUpDown4.KeyUp
        'set to change tab key when you press enter on a numericupdown
        If e.KeyCode = Keys.Enter Then
            ' Moving focus raises Leave on the box, which sends its value through the spin box
            ' handler.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub OnlineSupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineSupportToolStripMenuItem.Click
        ' Opens the online help page in the default browser.
        System.Diagnostics.Process.Start("http://www.contoso.example/help/")
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        If System.Windows.Forms.MessageBox.Show("Are you sure you want to close the application?", "Close Application", System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
            ' Set before disconnecting so that no zeroing writes or error boxes occur and the
            ' Closing handler lets the form close.
            exiting = True
            If serialPort.IsOpen Then
                disconnect()
            End If
            System.Windows.Forms.Application.Exit()
        End If

    End Sub

    Private Sub xtitlebar_clicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing is cancelled here unless the program is already exiting (under Mono,
        ' Application.Exit raises Closing too). The application ends only through
        ' Application.Exit after the user answers Yes.
        If exiting Then Return
        ' Cancelled first so that answering No leaves the window open.
        e.Cancel = True
        If System.Windows.Forms.MessageBox.Show("Are you sure you want to close the application?", "Close Application", System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
            ' Same exit path as the File menu: flag, disconnect if open, then Application.Exit.
            exiting = True
            If serialPort.IsOpen Then
                disconnect()
            End If
            System.Windows.Forms.Application.Exit()
        End If

    End Sub

    Private Sub ProductManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        ' Opens the user manual PDF in the startup folder with whatever program the shell
        ' associates with it.
        System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + "\WT-2000 User Manual.pdf")
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

End Class
