''' <summary>
''' Drives FormMain as a user would, with the test playing the probe on the other end of the line.
''' FormMain is never closed: its FormClosing ends the whole process.
''' </summary>
Public Class FormMainTests
    Implements IDisposable

    ''' <summary>
    ''' Line is initialised before Window, so the socat pair exists before the form is created. Each
    ''' test gets its own pair, because ProbeLine names it from the process id and a shared counter.
    ''' </summary>
    Private ReadOnly Line As New ProbeLine()
    Private ReadOnly Window As New FormMain()

    Public Sub New()
        Window.Show()
    End Sub

    ''' <summary>
    ''' The form's port is closed before the window is disposed and before socat is killed, so the
    ''' pseudo-terminal is let go while its other end still exists.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Window.SerialPort1.Close()
        Window.Dispose()
        Line.Dispose()
    End Sub

    ''' <summary>
    ''' Picks the line's port and clicks 打开串口; the probe first receives AT500X.
    ''' </summary>
    Private Sub Open_Port()
        ' The socat link lives under /tmp, so it is added to the list before it can be selected.
        Window.portnamebox.Items.Add(Line.PortName)
        Window.portnamebox.SelectedItem = Line.PortName
        Window.SerialPortSW.PerformClick()
        Assert.Equal("AT500X" & vbCrLf, Line.Received())
    End Sub

    ''' <summary>
    ''' Each row sets the slider, clicks the button and expects the new value, which the probe
    ''' receives as the command followed by the value.
    ''' </summary>
    Private Sub Check_Steps(ByVal bar As TrackBar, ByVal command As String, ByVal steps As (Before As Integer, Button As Button, After As Integer)())
        ' Received returns everything written since its last call, so one expected line per row is
        ' collected and checked once at the end. For example, the row (2395, ButtonAxU, 2400) with
        ' "ATAWM=5," adds "ATAWM=5,2400" and CR LF.
        Dim expected As String = ""
        For Each row In steps
            ' Setting Value sends nothing, so each expected line comes from the click alone. A
            ' clamped click still sends: (2400, ButtonAyU, 2400) expects 2400 again.
            bar.Value = row.Before
            row.Button.PerformClick()
            Assert.Equal(row.After, bar.Value)
            expected &= command & row.After & vbCrLf
        Next
        Assert.Equal(expected, Line.Received())
    End Sub

    <Fact>
    Public Sub Start_lists_the_serial_ports()
        Dim names As String() = IO.Ports.SerialPort.GetPortNames()
        ' With no ports found, the list is expected to hold only COM1. Items is compared as a
        ' sequence, so order counts too.
        Assert.Equal(If(names.Length > 0, names, {"COM1"}), Window.portnamebox.Items.Cast(Of String)())
        Assert.Equal(0, Window.portnamebox.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Open_port_enables_the_controls_in_500X()
        Open_Port()
        Assert.Equal("关闭串口", Window.SerialPortSW.Text)
        Assert.Equal(Color.Red, Window.statuslabel.BackColor)
        ' GroupBoxC and GroupBoxFG are left out because only the checked trim group's box is
        ' enabled, and A is the one checked.
        For Each control As Control In {Window.RadioButtonA, Window.RadioButtonC, Window.RadioButtonFG, Window.RadioButton50X, Window.RadioButton500X, Window.ButtonBKC, Window.GroupBoxA}
            Assert.True(control.Enabled, control.Name)
        Next
        Assert.True(Window.RadioButtonA.Checked)
        Assert.True(Window.RadioButton500X.Checked)
        Assert.True(Window.Timer3.Enabled)
    End Sub

    <Fact>
    Public Sub Open_port_that_is_not_there_shows_the_error()
        ' This name sits beside the real link but does not exist, so opening it fails.
        Dim missing As String = Line.PortName & "-missing"
        Dim expected As String = Nothing
        Try
            ' The port is opened here first to learn the exact message this runtime gives, rather
            ' than fixing the text in the test.
            Call New IO.Ports.SerialPort(missing).Open()
        Catch ex As Exception
            expected = ex.Message
        End Try
        ' The message box is modal; a timer in its loop reads its text and closes it.
        Dim shown As String = Nothing
        ' A forms timer ticks on the UI thread inside the message box's modal loop, while
        ' PerformClick below is still blocked.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms
                                        If box.GetType().Name = "MessageBoxForm" Then
                                            ' The dialog's text has no public getter, so it is
                                            ' read from a non-public field found by reflection.
                                            shown = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                            ' The timer is stopped before Close so it cannot act
                                            ' on a later form.
                                            closer.Stop()
                                            box.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Window.portnamebox.Items.Add(missing)
        Window.portnamebox.SelectedItem = missing
        Window.SerialPortSW.PerformClick()
        ' Without this check, both values could be Nothing and the equality would pass anyway.
        Assert.NotNull(expected)
        Assert.Equal(expected, shown)
        Assert.Equal("打开串口", Window.SerialPortSW.Text)
    End Sub

    <Fact>
    Public Sub Close_port_disables_the_controls()
        Open_Port()
        ' DataReceived hands a reply on from its own thread, and Close on the form's thread waits
        ' for that thread: the hand-on must not wait for the form in turn.
        Dim receiver As New Threading.Thread(Sub() Window.SerialPort1_DataReceived(Window.SerialPort1, Nothing))
        receiver.Start()
        ' The test thread is not pumping messages, so a hand-on that waited for the form would
        ' fail this Join after 2 s instead of hanging.
        Assert.True(receiver.Join(2000))
        Window.SerialPortSW.PerformClick()
        Assert.Equal("打开串口", Window.SerialPortSW.Text)
        For Each control As Control In {Window.RadioButtonA, Window.RadioButtonC, Window.RadioButtonFG, Window.RadioButton50X, Window.RadioButton500X, Window.ButtonBKC, Window.GroupBoxA, Window.GroupBoxC, Window.GroupBoxFG}
            Assert.False(control.Enabled, control.Name)
        Next
        Assert.Equal("设备已断开", Window.Label10.Text)
        Assert.Equal("", Line.Received())
    End Sub

    <Fact>
    Public Sub Mode_50X_sends_the_B_commands_and_500X_the_A_commands()
        Open_Port()
        ' Switching mode sends AT50X, and every later command carries B. The sliders keep their
        ' values: A steps 1200 to 1201, while C, F and G step 0 to 1.
        Window.RadioButton50X.Checked = True
        Window.ButtonAyU.PerformClick()
        Window.RadioButtonC.Checked = True
        Window.ButtonCyU.PerformClick()
        Window.RadioButtonFG.Checked = True
        Window.ButtonFyU.PerformClick()
        Window.ButtonGyU.PerformClick()
        Assert.Equal("AT50X" & vbCrLf & "ATBWM=5,1201" & vbCrLf & "ATBESX=1" & vbCrLf & "ATBWM=1,1" & vbCrLf & "ATBWM=2,1" & vbCrLf, Line.Received())
        Window.RadioButton500X.Checked = True
        ' Back in 500X, G still holds 1 and steps to 2 under the A prefix.
        Window.ButtonGyU.PerformClick()
        Assert.Equal("AT500X" & vbCrLf & "ATAWM=2,2" & vbCrLf, Line.Received())
    End Sub

    <Fact>
    Public Sub Trim_group_enables_only_its_box()
        Open_Port()
        Dim boxes As GroupBox() = {Window.GroupBoxA, Window.GroupBoxC, Window.GroupBoxFG}
        ' Each pair is a radio button and the only box that may then be enabled. A comes last, to
        ' check moving back.
        For Each pick In {(Window.RadioButtonC, Window.GroupBoxC), (Window.RadioButtonFG, Window.GroupBoxFG), (Window.RadioButtonA, Window.GroupBoxA)}
            pick.Item1.Checked = True
            For Each box As GroupBox In boxes
                Assert.Equal(box Is pick.Item2, box.Enabled)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Zero_trim_steps_within_0_to_2400_on_PWM5()
        Open_Port()
        ' x buttons step by 12 and y buttons by 1, clamped to 0..2400. For example, 1200 − 12 =
        ' 1188, and 2395 + 12 clamps to 2400.
        Check_Steps(Window.TrackBarA, "ATAWM=5,", {(2395, Window.ButtonAxU, 2400), (2400, Window.ButtonAyU, 2400), (5, Window.ButtonAxD, 0), (0, Window.ButtonAyD, 0),
                    (1200, Window.ButtonAxD, 1188), (1200, Window.ButtonAyD, 1199), (1200, Window.ButtonAyU, 1201), (1200, Window.ButtonAxU, 1212)})
        ' The labels fit (value − 1200) / 480: 12 / 480 = 0.025, and 300 / 480 = 0.625 below.
        Assert.Equal("0.025", Window.LabelA.Text)
        ' A drag moves the slider silently; releasing it sends the value.
        Window.TrackBarA.Value = 1500
        ' OnMouseUp is protected, so it is invoked by reflection to stand in for releasing the
        ' mouse.
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window.TrackBarA, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.Equal("ATAWM=5,1500" & vbCrLf, Line.Received())
        Assert.Equal("0.625", Window.LabelA.Text)
    End Sub

    <Fact>
    Public Sub Low_frequency_trim_steps_within_0_to_255()
        Open_Port()
        Window.RadioButtonC.Checked = True
        ' Here x steps by 10 within 0..255 (100 − 10 = 90, 250 + 10 clamps to 255), and the label
        ' shows the raw value.
        Check_Steps(Window.TrackBarC, "ATAESX=", {(250, Window.ButtonCxU, 255), (255, Window.ButtonCyU, 255), (5, Window.ButtonCxD, 0), (0, Window.ButtonCyD, 0),
                    (100, Window.ButtonCxD, 90), (100, Window.ButtonCyD, 99), (100, Window.ButtonCyU, 101), (100, Window.ButtonCxU, 110)})
        Assert.Equal("110", Window.LabelC.Text)
    End Sub

    <Fact>
    Public Sub High_frequency_trims_step_within_0_to_Maximum_on_PWM1_and_PWM2()
        Open_Port()
        Window.RadioButtonFG.Checked = True
        ' Steps of 12 and 1 again, up to a Maximum of 1000, since 995 + 12 clamps to 1000.
        Check_Steps(Window.TrackBarF, "ATAWM=1,", {(995, Window.ButtonFxU, 1000), (1000, Window.ButtonFyU, 1000), (5, Window.ButtonFxD, 0), (0, Window.ButtonFyD, 0),
                    (600, Window.ButtonFxD, 588), (600, Window.ButtonFyD, 599), (600, Window.ButtonFyU, 601), (600, Window.ButtonFxU, 612)})
        Check_Steps(Window.TrackBarG, "ATAWM=2,", {(995, Window.ButtonGxU, 1000), (1000, Window.ButtonGyU, 1000), (5, Window.ButtonGxD, 0), (0, Window.ButtonGyD, 0),
                    (600, Window.ButtonGxD, 588), (600, Window.ButtonGyD, 599), (600, Window.ButtonGyU, 601), (600, Window.ButtonGxU, 612)})
        ' These fit (value − 1200) / 80: (612 − 1200) / 80 = −7.35.
        Assert.Equal("-7.35", Window.LabelF.Text)
        Assert.Equal("-7.35", Window.LabelG.Text)
    End Sub

    <Fact>
    Public Sub Probe_voltage_is_shown()
        Open_Port()
        ' The voltage arrives in millivolts, so 12345 shows as 12.345 V. CR ends the message.
        Line.Send("ATVOL,12345" & vbCr)
        Assert.Equal("探头电压：12.345V", Window.LabelVol.Text)
        Assert.Equal("设备已连接", Window.Label10.Text)
        Assert.Equal(Color.Green, Window.Label10.ForeColor)
    End Sub

    <Fact>
    Public Sub Restore_sets_the_sliders_from_a_whole_reply_only()
        Open_Port()
        Window.ButtonBKC.PerformClick()
        Assert.Equal("ATRST" & vbCrLf, Line.Received())
        Line.Send("ATRST,12345,100,200,3,4,1500,77,0" & vbCr)
        Assert.Equal({1500, 77, 100, 200}, {Window.TrackBarA.Value, Window.TrackBarC.Value, Window.TrackBarF.Value, Window.TrackBarG.Value})
        Assert.Equal({"0.625", "77", "-13.75", "-12.5"}, {Window.LabelA.Text, Window.LabelC.Text, Window.LabelF.Text, Window.LabelG.Text})
        ' No CR, then seven fields: neither moves a slider.
        Line.Send("ATRST,12345,1,2,3,4,5,6,0")
        Line.Send("ATRST,12345,1,2,3,4,5,6" & vbCr)
        Assert.Equal({1500, 77, 100, 200}, {Window.TrackBarA.Value, Window.TrackBarC.Value, Window.TrackBarF.Value, Window.TrackBarG.Value})
    End Sub

    <Fact>
    Public Sub Watchdog_shows_disconnected_after_silence_until_the_next_voltage()
        Open_Port()
        Line.Send("ATVOL,1000" & vbCr)
        ' After one voltage, 2.2 s of silence still counts as connected, but 4.2 s does not, so
        ' the watchdog limit lies between the two.
        ProbeLine.Pump(2200)
        Assert.Equal("设备已连接", Window.Label10.Text)
        ProbeLine.Pump(2000)
        Assert.Equal("设备已断开", Window.Label10.Text)
        Assert.Equal(Color.Red, Window.Label10.ForeColor)
        ' A single new voltage message restores the connected state at once.
        Line.Send("ATVOL,1000" & vbCr)
        Assert.Equal("设备已连接", Window.Label10.Text)
    End Sub
End Class
