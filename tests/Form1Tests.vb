<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Form1 opened as the program opens it, over a pseudo-terminal where TestDevice plays the
''' WT-2000 (run with the modem line stand-in preloaded, as README.md says).
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' DoEvents lets the Load work and any pending messages finish before a test reads the
    ''' controls.
    ''' </summary>
    Private Function OpenForm1() As Form1
        Dim form As New Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' The port must be picked before the click, since Connect stays disabled until then; the click
    ''' sends ENQ and handles the reply before it returns.
    ''' </summary>
    Private Function ConnectForm1() As Form1
        Dim form As Form1 = OpenForm1()
        form.cbbCOMPorts.SelectedItem = TestDevice.PortName
        form.btnConnect.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub StartListsTheSerialPorts()
        Using device As New TestDevice, form As Form1 = OpenForm1()
            ' The list is expected to hold every port the system reports, in current-culture
            ' order.
            Dim ports = System.IO.Ports.SerialPort.GetPortNames.OrderBy(Function(p) p, StringComparer.CurrentCulture)
            Assert.Contains(TestDevice.PortName, form.cbbCOMPorts.Items.Cast(Of String))
            Assert.Equal(ports, form.cbbCOMPorts.Items.Cast(Of String))
            Assert.False(form.btnConnect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PickingAPortEnablesConnect()
        Using device As New TestDevice, form As Form1 = OpenForm1()
            form.cbbCOMPorts.SelectedItem = TestDevice.PortName
            Assert.True(form.btnConnect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateCOMPortsRefreshesTheListAndDisablesConnect()
        ' The form opens before socat makes the link, so the first refresh is what adds the port;
        ' ending the inner Using removes the link before the second refresh.
        Using form As Form1 = OpenForm1()
            Using device As New TestDevice
                form.UpdateCOMPortsMenuItem.PerformClick()
                form.cbbCOMPorts.SelectedItem = TestDevice.PortName
            End Using
            form.UpdateCOMPortsMenuItem.PerformClick()
            Assert.DoesNotContain(TestDevice.PortName, form.cbbCOMPorts.Items.Cast(Of String))
            ' A refresh also drops the selection and puts back the placeholder text, which is why
            ' Connect turns off again.
            Assert.Equal("Please Select", form.cbbCOMPorts.Text)
            Assert.False(form.btnConnect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheAboutBox()
        Using form As Form1 = OpenForm1()
            form.AboutToolStripMenuItem.PerformClick()
            ' Single also checks that the About item opened exactly one box.
            Dim about As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1).Single
            Assert.Equal("WT-2000 PC Interface", about.lblTitle.Text)
            Assert.Equal("Version 1.0.0.0", about.lblVersion.Text)
            about.btnOK.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of AboutBox1))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectFindsTheWT2000()
        Using device As New TestDevice, boxes As New MessageBoxes, form As Form1 = ConnectForm1()
            Assert.Empty(boxes.Shown)
            ' Connecting sends only ENQ and no PWM, so the fans are not touched until a value or a
            ' preset is chosen.
            Assert.Equal({"ENQ"}, device.Commands)
            Assert.Equal(TestDevice.PortName + " connected to WT-2000 Controller", form.lblMessage.Text)
            Assert.True(form.NumericUpDown4.Enabled And form.btnHundred.Enabled And form.CheckBoxfan4.Enabled And form.btnDisconnect.Enabled)
            Assert.False(form.btnConnect.Enabled Or form.cbbCOMPorts.Enabled)
            ' V2.1.0 is the version that AnswerAsWT2000 gives for ENQ, so the tooltip text has to
            ' come from the device's reply.
            Assert.Equal(" Firmware version: V2.1.0", form.ToolTip1.GetToolTip(form.StatusStrip1))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWithoutAWT2000ShowsNoControllerAndLeavesTheControlsOff()
        Using device As New TestDevice, boxes As New MessageBoxes, form As Form1 = OpenForm1()
            ' A port where nothing answers, and one that will not open
            device.Answer = Function(command) Nothing
            ' The second name does not exist, so opening it fails; both cases must give the same
            ' message and leave the controls reset.
            For Each port As String In {TestDevice.PortName, "/dev/ttyUSB-none"}
                ' Setting Text instead of SelectedItem allows a name that is not in the list.
                form.cbbCOMPorts.Text = port
                form.btnConnect.PerformClick()
                Assert.StartsWith("No WT-2000 Controller detected on " + port, boxes.Shown.Last)
                Assert.False(form.NumericUpDown1.Enabled Or form.btnOff.Enabled Or form.btnDisconnect.Enabled)
                Assert.Equal("Choose COM Port and Click Connect", form.lblMessage.Text)
            Next
            Assert.Equal(2, boxes.Shown.Count)
            ' The second port never reached the device, so only the first attempt's ENQ was
            ' recorded.
            Assert.Equal({"ENQ"}, device.Commands)
        End Using
    End Sub

    <Fact>
    Public Sub AFanBoxSendsItsOwnFansPWMValue()
        Using device As New TestDevice, boxes As New MessageBoxes, form As Form1 = ConnectForm1()
            ' Expected PWM values: 1% gives 300, 50% gives 1339, 100% gives 2400, and 0% gives 0
            ' rather than 300. NumericUpDown2 sends fan 1, because the boxes count from 1 and the
            ' fans from 0.
            For Each percent As Integer In {1, 50, 100, 0}
                form.NumericUpDown2.Value = percent
            Next
            Assert.Equal({"ENQ", "PWM 1 300", "PWM 1 1339", "PWM 1 2400", "PWM 1 0"}, device.Commands)
            Assert.Empty(boxes.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub APresetSetsOnlyTheCheckedFans()
        Using device As New TestDevice, boxes As New MessageBoxes, form As Form1 = ConnectForm1()
            ' 75% gives 1870; unchecking this fan's box must keep that value through the 50%
            ' preset.
            form.NumericUpDown3.Value = 75
            form.CheckBoxfan3.Checked = False
            form.btnFifty.PerformClick()
            ' Index 2 is fan 2, which NumericUpDown3 and CheckBoxfan3 control.
            Assert.Equal({1339, 1339, 1870, 1339}, device.FanValues)
            Assert.Equal({50, 50, 75, 50}, {form.NumericUpDown1.Value, form.NumericUpDown2.Value, form.NumericUpDown3.Value, form.NumericUpDown4.Value})
            Assert.Empty(boxes.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectZeroesAllFansClosesThePortAndResetsTheControls()
        Using device As New TestDevice, boxes As New MessageBoxes, form As Form1 = ConnectForm1()
            ' Full speed first, so the zeroes that follow must come from Disconnect.
            form.btnHundred.PerformClick()
            form.btnDisconnect.PerformClick()
            Assert.Equal({0, 0, 0, 0}, device.FanValues)
            Assert.False(PortIsOpen(form))
            Assert.False(form.NumericUpDown1.Enabled Or form.btnHundred.Enabled Or form.btnDisconnect.Enabled)
            Assert.True(form.btnConnect.Enabled And form.cbbCOMPorts.Enabled And form.UpdateCOMPortsMenuItem.Enabled)
            Assert.Equal("Choose COM Port and Click Connect", form.lblMessage.Text)
            Assert.Empty(boxes.Shown)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongOrMissingPWMReplyGivesTheCommunicationErrorAndDisconnects()
        ' One wrong reply and one missing reply; both must take the same error path.
        For Each reply As String In {"ERROR" + vbCrLf + ">", Nothing}
            Using device As New TestDevice, boxes As New MessageBoxes, form As Form1 = ConnectForm1()
                device.Answer = Function(command) reply
                ' Typed into the box, which then loses the focus
                form.NumericUpDown1.Focus()
                form.NumericUpDown1.Value = 30
                form.cbbCOMPorts.Focus()
                ' Single checks that the failure showed exactly one box, not one box for each
                ' retry or step.
                Assert.StartsWith("A communication error occurred.", Assert.Single(boxes.Shown))
                Assert.False(PortIsOpen(form))
                Assert.False(form.NumericUpDown1.Enabled Or form.btnDisconnect.Enabled)
                Assert.Equal("Choose COM Port and Click Connect", form.lblMessage.Text)
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Reads the form's private _serialPort field by reflection. GetValue returns Object, so IsOpen
    ''' is called late-bound. The function is Shared so that ExitTests can use it as well.
    ''' </summary>
    Public Shared Function PortIsOpen(form As Form1) As Boolean
        Return GetType(Form1).GetField("_serialPort", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form).IsOpen
    End Function
End Class
