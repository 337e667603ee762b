''' <summary>
''' File > Exit and the window's close, with Form1 run as the program's main window the way the
''' compiler's Sub Main runs it, so that ending the program ends Application.Run.
''' </summary>
Public Class ExitTests
    ''' <summary>
    ''' Each test expects this question exactly once; any further box would be answered with the
    ''' last of Answers and added to Shown, which would fail the single-item assertion.
    ''' </summary>
    Private Const question As String = "Are you sure you want to close the application?"

    ''' <summary>Runs form until the program ends, doing steps once it shows; gives up after 20 s.</summary>
    Private Sub RunProgram(form As Form1, steps As Action)
        ' If nothing ends the program, disposing the form after 20 s ends Application.Run, so a
        ' test that does not close cannot hang the run.
        Dim watchdog As New Timer With {.Interval = 20000, .Enabled = True}
        AddHandler watchdog.Tick, Sub() form.Dispose()
        ' The steps wait for Shown so that the window exists and the message loop is running,
        ' which the MessageBoxes timer needs in order to answer the question.
        AddHandler form.Shown, Sub() steps()
        Application.Run(form)
        watchdog.Dispose()
    End Sub

    ''' <summary>
    ''' The 50% preset puts every fan at 1339, so the zeroes checked after Exit must come from the
    ''' exit path itself.
    ''' </summary>
    Private Sub Connect(form As Form1)
        form.cbbCOMPorts.SelectedItem = TestDevice.PortName
        form.btnConnect.PerformClick()
        form.btnFifty.PerformClick()
    End Sub

    <Fact>
    Public Sub ExitWithYesZeroesTheFansClosesThePortAndEndsTheProgram()
        Using device As New TestDevice, boxes As New MessageBoxes With {.Answers = {"Yes", "No"}}
            Dim form As New Form1
            RunProgram(form, Sub()
                                 Connect(form)
                                 form.ExitToolStripMenuItem.PerformClick()
                             End Sub)
            Assert.Equal({question}, boxes.Shown)
            Assert.Equal({0, 0, 0, 0}, device.FanValues)
            Assert.False(Form1Tests.PortIsOpen(form))
            Assert.False(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExitWithNoKeepsTheProgramRunningAndConnected()
        ' Here the form is only shown, with no Application.Run, so a No that wrongly ended the
        ' program would show up as a hidden form or a closed port.
        Using device As New TestDevice, boxes As New MessageBoxes With {.Answers = {"No"}}, form As New Form1
            form.Show()
            Connect(form)
            form.ExitToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Assert.Equal({question}, boxes.Shown)
            Assert.True(form.Visible And Form1Tests.PortIsOpen(form))
            ' The fans still hold the preset value, so answering No sent no zeroing PWM commands.
            Assert.Equal({1339, 1339, 1339, 1339}, device.FanValues)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksAndYesEndsTheProgram()
        Using device As New TestDevice, boxes As New MessageBoxes With {.Answers = {"Yes", "No"}}
            Dim form As New Form1
            RunProgram(form, Sub()
                                 Connect(form)
                                 ' Closing the window has to ask the same question and zero the
                                 ' fans just as File > Exit does.
                                 form.Close()
                             End Sub)
            Assert.Equal({question}, boxes.Shown)
            Assert.Equal({0, 0, 0, 0}, device.FanValues)
            Assert.False(form.Visible)
        End Using
    End Sub
End Class
