''' <summary>
''' Drives a serial-attached device from a form. The user opens a port, picks mode A, C or FG and a
''' 50X or 500X range, and moves trackbars whose values go out as AT commands. Replies reach
''' Sp_Receiving through DataReceived, or through a Timer1 poll on Mono. Sp_Receiving shows the
''' ATVOL voltage, resets the Drive_Time_out watchdog and loads an ATRST reply into the trackbars.
''' Timer3 counts Drive_Time_out up between reports and shows the device as disconnected once it
''' passes 5. Each send routine checks that the port is open and that its mode button is checked.
''' </summary>
Public Class FormMain
    Private Sub SerialPortSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerialPortSW.Click
        ' The button's caption doubles as the port state: while it reads 打开串口 a click opens the
        ' port, and after a successful open it reads 关闭串口 and the next click closes.
        If SerialPortSW.Text = "打开串口" Then
            ' Settings are reapplied before each Open so that a port chosen in portnamebox after
            ' loading is used; SerialPort only accepts a new PortName while closed.
            Call Serial_Port1()
            Try
                SerialPort1.Open()
                If SerialPort1.IsOpen = True Then
                    SerialPortSW.Text = "关闭串口"
                    statuslabel.BackColor = Color.Red

                    ' Opening starts in mode A at 500X. Checking RadioButtonA runs its
                    ' CheckedChanged handler, which enables GroupBoxA and disables the other two
                    ' groups.
                    RadioButtonA.Enabled = True
                    RadioButtonC.Enabled = True
                    RadioButtonFG.Enabled = True
                    RadioButtonA.Checked = True
                    RadioButtonC.Checked = False
                    RadioButtonFG.Checked = False

                    RadioButton50X.Enabled = True
                    RadioButton500X.Enabled = True
                    RadioButton50X.Checked = False
                    ' If 500X was clear, as it is after a close, checking it here fires
                    ' RadioButton500X_CheckedChanged, which sends AT500X now that the port is
                    ' open.
                    RadioButton500X.Checked = True
                    ButtonBKC.Enabled = True

                    ' The watchdog restarts from zero and Timer3 counts it up until a voltage
                    ' report resets it.
                    Timer3.Enabled = True
                    Drive_Time_out = 0
                    ' Mono's SerialPort never raises DataReceived, so there Timer1 polls
                    ' Sp_Receiving every 50 ms instead. On the .NET Framework the event alone does.
                    Timer1.Enabled = Type.GetType("Mono.Runtime") IsNot Nothing
                End If

            Catch ex As Exception
                ' A failed Open, such as a busy or missing port, leaves the caption and controls
                ' in their closed state.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                SerialPort1.Close()
                If SerialPort1.IsOpen = False Then
                    SerialPortSW.Text = "打开串口"
                    statuslabel.BackColor = Color.Black
                    ' Clearing the range buttons after Close sends nothing, since the range
                    ' handlers test IsOpen.
                    RadioButtonA.Enabled = False
                    RadioButtonC.Enabled = False
                    RadioButtonFG.Enabled = False
                    RadioButtonA.Checked = False
                    RadioButtonC.Checked = False
                    RadioButtonFG.Checked = False

                    RadioButton50X.Enabled = False
                    RadioButton500X.Enabled = False
                    RadioButton50X.Checked = False
                    RadioButton500X.Checked = False
                    ButtonBKC.Enabled = False

                    ' The groups are disabled only after the mode buttons are cleared, because
                    ' unchecking RadioButtonA still runs its handler, which enables GroupBoxA.
                    GroupBoxA.Enabled = False
                    GroupBoxC.Enabled = False
                    GroupBoxFG.Enabled = False
                    ' All three timers stop, so the watchdog no longer touches Label10 and the
                    ' disconnected text set below stays.
                    Timer1.Enabled = False
                    Timer2.Enabled = False
                    Timer3.Enabled = False

                    Label10.Text = "设备已断开"
                    Label10.ForeColor = Color.Red
                End If


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Function File_Loading() As String

    End Function

#Region "串口接收"
    Public Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' DataReceived is raised on a worker thread, so the handling is posted to the UI thread,
        ' where Sp_Receiving can touch labels and sliders directly. It is posted without waiting,
        ' since Close on the UI thread waits for this thread to return.
        Me.BeginInvoke(New EventHandler(AddressOf Sp_Receiving))
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, posted from SerialPort1_DataReceived or raised by Timer1, and takes
    ''' whatever text is waiting. A voltage report and a restore reply are each looked for in the
    ''' same text, independently of each other.
    ''' </summary>
    Private Sub Sp_Receiving() Handles Timer1.Tick
        Try
            ' A posted call can run after Close, when the port has nothing left to read.
            If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then
                ' The pause lets the rest of a reply arrive before ReadExisting. DiscardInBuffer
                ' then drops any bytes that came in after the read, so each call handles one
                ' burst.
                Threading.Thread.Sleep(50)
                Dim receiveData As String = SerialPort1.ReadExisting '读取串口数据
                Dim I, LenRece, D As Integer
                Dim LR(), RL(), State(8) As Integer
                Dim Vol_value As Double
                SerialPort1.DiscardInBuffer()
                LenRece = Len(receiveData)

                ' LR holds, for each start position, the next comma at or after it. RL collects
                ' the distinct comma positions in order, from index 1.
                LR = New Integer(LenRece) {}
                RL = New Integer(LenRece) {}

                ' The expected form is "ATVOL,<value><CR>". The value is read from just after the prefix,
                ' wherever it stands in the text. Val stops at the CR. 12345 is shown as 12.345V.
                I = InStr(receiveData, "ATVOL,")
                If I > 0 Then
                    Vol_value = Val(Mid(receiveData, I + 6)) '取探头电压
                    LabelVol.Text = "探头电压：" & Math.Round(Vol_value / 1000, 3).ToString + "V"
                    Drive_Time_out = 0
                    Label10.Text = "设备已连接"
                    Label10.ForeColor = Color.Green


                End If
                ' A restore reply can share the text with a voltage report, so it is checked on its
                ' own and only its line, from the prefix to the CR, is parsed.
                I = InStr(receiveData, "ATRST,")
                If I > 0 Then
                    ' vbCr is appended only for the search, so a reply without a CR runs to the
                    ' end of the text instead of giving Mid a negative length.
                    receiveData = Mid(receiveData, I, InStr(I, receiveData & vbCr, vbCr) - I + 1)
                    ' A position is added to RL whenever it is larger than the previous one, so D
                    ' ends as the comma count. Past the last comma InStr gives 0, which adds
                    ' nothing. LenRece is the length before trimming, and starts beyond the
                    ' trimmed text also give 0.
                    For I = 1 To LenRece
                        LR(I) = InStr(I, receiveData, ",")
                        If I = 1 Then
                            D += 1
                            RL(D) = LR(I)
                        ElseIf I > 1 Then
                            If LR(I - 1) < LR(I) Then
                                D += 1
                                RL(D) = LR(I)
                            End If
                        End If

                    Next

                    ' The last field ends at the CR after the last comma. Without a CR, the last
                    ' comma serves as the end and D drops by one, so the trailing field is not
                    ' read.
                    RL(D + 1) = InStr(RL(D), receiveData, vbCr)
                    If RL(D + 1) = 0 Then
                        D = D - 1
                    End If
                    ' Exactly 8 fields are needed, and any other count leaves the trackbars alone.
                    ' Example: ATRST,100,1300,1100,0,0,1200,128,0 plus CR has commas at 6, 10, 15,
                    ' 20, 22, 24, 29 and 33 and its CR at 35, so State(1) to State(8) are 100,
                    ' 1300, 1100, 0, 0, 1200, 128 and 0.
                    If D = 8 Then
                        For I = 1 To D
                            State(I) = Val(Mid(receiveData, RL(I) + 1, RL(I + 1) - RL(I) - 1))
                        Next
                        ' Field 1 goes to Vol_value and is not displayed. Fields 6, 7, 2 and 3 set
                        ' A, C, F and G, and fields 4, 5 and 8 are unused. Setting Value runs each
                        ' ValueChanged handler to refresh the labels but sends nothing, since
                        ' sends follow MouseUp or button clicks. A value outside a trackbar's
                        ' range throws and lands in the Catch.
                        Vol_value = State(1)
                        TrackBarA.Value = State(6)
                        TrackBarC.Value = State(7)
                        TrackBarF.Value = State(2)
                        TrackBarG.Value = State(3)
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure while reading or parsing drops the rest of the input, so the next call
            ' starts from fresh data.
            SerialPort1.DiscardInBuffer()
        End Try
    End Sub

    ''' <summary>
    ''' Fixed at 9600 baud, 8 data bits, one stop bit and no parity; only the port name comes from
    ''' the form.
    ''' </summary>
    Private Sub Serial_Port1()
        SerialPort1.BaudRate = 9600
        SerialPort1.PortName = portnamebox.Text
        SerialPort1.DataBits = 8
        SerialPort1.StopBits = IO.Ports.StopBits.One
        SerialPort1.Parity = IO.Ports.Parity.None
    End Sub
#End Region

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ptr As String
        Dim names As String() = IO.Ports.SerialPort.GetPortNames() '获取计算机上所有可用的串口
        ' UBound of an empty array is -1, so this tests that at least one port exists, and only
        ' then is the default entry at index 0 removed.
        If UBound(names) + 1 > 0 Then
            portnamebox.Items.RemoveAt(0) '删除默认值
        End If
        For Each ptr In names '遍历每一个
            portnamebox.Items.Add(ptr)  '加载
        Next
        ' Selects the first detected port, or the default entry when none was found.
        portnamebox.SelectedIndex = 0

        Call Serial_Port1()
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Exit ends the process as soon as closing starts, so the close can't be cancelled and
        ' FormClosed does not get to run.
        System.Environment.Exit(0)
    End Sub

    Private Sub Form_KeyPress(ByVal KeyAscii As Integer)
        If KeyAscii = Keys.Enter Then
        End If
    End Sub

    Private Sub Form1_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

    End Sub
    Dim App_bin_FileName As String
    Dim app_bin_len As Integer
    Dim app_bin_add As Long
    Dim app_bin_data(100000000) As Byte
    Dim app_switch As Integer
    Dim app_send_len As Integer
    Dim app_bin_time As Integer
    Dim app_bin_cnt As Integer
    ''' <summary>
    ''' Drive_Time_out counts Timer3 ticks since the last voltage report. It is reset by opening the
    ''' port and by each ATVOL reply.
    ''' </summary>
    Dim Drive_Time_out As Integer


    Private Sub RadioButtonA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonA.CheckedChanged

        ' Runs on both check and uncheck without testing Checked, so either way GroupBoxA ends
        ' enabled and the other two disabled.
        GroupBoxA.Enabled = True
        GroupBoxC.Enabled = False
        GroupBoxFG.Enabled = False

    End Sub


    Private Sub TrackBarA_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarA.ValueChanged
        LabelTrackBarA.Text = TrackBarA.Value.ToString
        ' Maps the 0 to 2400 range used by the step buttons onto -2.5 to +2.5, centred on 1200.
        ' For example, 1800 gives 600 / 2400 * 5 = 1.25.
        LabelA.Text = Math.Round(((TrackBarA.Value - 1200) / 2400 * 5), 3)

    End Sub


    Private Sub TrackBarA_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBarA.MouseUp


        ' Sending on release rather than in ValueChanged gives one command per drag instead of one
        ' per step.
        Call Serial_Send_A()

    End Sub

    Private Sub ButtonAxD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAxD.Click
        ' Coarse step of 12, clamped at 0, so 8 becomes 0 and 500 becomes 488. The new Value fires
        ' ValueChanged, so the labels are current before the send.
        If TrackBarA.Value < 12 Then
            TrackBarA.Value = 0
        Else
            TrackBarA.Value = TrackBarA.Value - 12
        End If
        Call Serial_Send_A()
    End Sub
    '下一个微调增大
    Private Sub ButtonAxU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAxU.Click
        ' Clamped to 2400 rather than to Maximum. A TrackBar throws if Value is set above Maximum,
        ' so this needs Maximum to be at least 2400. For example, 2390 becomes 2400.
        If TrackBarA.Value > 2388 Then
            TrackBarA.Value = 2400
        Else
            TrackBarA.Value = TrackBarA.Value + 12
        End If
        Call Serial_Send_A()
    End Sub

    Private Sub ButtonAyD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyD.Click
        If TrackBarA.Value < 1 Then
            TrackBarA.Value = 0
        Else
            TrackBarA.Value = TrackBarA.Value - 1
        End If
        Call Serial_Send_A()
    End Sub

    Private Sub ButtonAyU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyU.Click
        If TrackBarA.Value > 2399 Then
            TrackBarA.Value = 2400
        Else
            TrackBarA.Value = TrackBarA.Value + 1
        End If
        Call Serial_Send_A()
    End Sub

    ''' <summary>
    ''' Sends the A value as channel 5 of the WM command, prefixed ATA at 500X and ATB at 50X. A
    ''' value of 1200 at 500X sends ATAWM=5,1200 with CR LF. With neither range checked, nothing is
    ''' sent and no message appears.
    ''' </summary>
    Private Sub Serial_Send_A()
        If SerialPort1.IsOpen = True Then
            If RadioButtonA.Checked Then
                If RadioButton500X.Checked Then
                    SerialPort1.Write("ATAWM=5," + TrackBarA.Value.ToString() + vbCrLf)
                ElseIf RadioButton50X.Checked Then
                    SerialPort1.Write("ATBWM=5," + TrackBarA.Value.ToString() + vbCrLf)

                End If


            Else
                MessageBox.Show("     调零模式未选择!")
            End If

        Else
            MessageBox.Show("     串口未打开!")
        End If
    End Sub

    Private Sub RadioButtonB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        GroupBoxA.Enabled = False
        GroupBoxC.Enabled = False
        GroupBoxFG.Enabled = False

    End Sub

    Private Sub RadioButtonC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonC.CheckedChanged

        GroupBoxA.Enabled = False
        GroupBoxC.Enabled = True
        GroupBoxFG.Enabled = False
    End Sub

    ''' <summary>
    ''' C values are shown raw, with no scaling.
    ''' </summary>
    Private Sub TrackBarC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarC.ValueChanged
        LabelTrackBarC.Text = TrackBarC.Value.ToString
        LabelC.Text = TrackBarC.Value.ToString


    End Sub

    Private Sub TrackBarC_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBarC.MouseUp

        Call Serial_Send_C()

    End Sub

    ''' <summary>
    ''' Step of 10 within 0 to 255, so 5 becomes 0 and 250 becomes 255.
    ''' </summary>
    Private Sub ButtonCxD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCxD.Click
        If TrackBarC.Value < 10 Then
            TrackBarC.Value = 0
        Else
            TrackBarC.Value = TrackBarC.Value - 10
        End If
        Call Serial_Send_C()
    End Sub

    Private Sub ButtonCxU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCxU.Click
        If TrackBarC.Value > 245 Then
            TrackBarC.Value = 255
        Else
            TrackBarC.Value = TrackBarC.Value + 10
        End If
        Call Serial_Send_C()
    End Sub

    Private Sub ButtonCyD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCyD.Click
        If TrackBarC.Value < 1 Then
            TrackBarC.Value = 0
        Else
            TrackBarC.Value = TrackBarC.Value - 1
        End If
        Call Serial_Send_C()

    End Sub

    Private Sub ButtonCyU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCyU.Click
        If TrackBarC.Value > 254 Then
            TrackBarC.Value = 255
        Else
            TrackBarC.Value = TrackBarC.Value + 1
        End If
        Call Serial_Send_C()

    End Sub

    ''' <summary>
    ''' Same checks as Serial_Send_A, but the C value goes out as ATAESX= or ATBESX= with no channel
    ''' number; for example, 128 at 50X sends ATBESX=128.
    ''' </summary>
    Private Sub Serial_Send_C()
        If SerialPort1.IsOpen = True Then
            If RadioButtonC.Checked Then
                If RadioButton500X.Checked Then
                    SerialPort1.Write("ATAESX=" + TrackBarC.Value.ToString() + vbCrLf)
                ElseIf RadioButton50X.Checked Then
                    SerialPort1.Write("ATBESX=" + TrackBarC.Value.ToString() + vbCrLf)
                End If

            Else
                MessageBox.Show("     低频共模模式未选择!")
            End If

        Else
            MessageBox.Show("     串口未打开!")
        End If
    End Sub

    Private Sub RadioButtonFG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonFG.CheckedChanged

        GroupBoxA.Enabled = False
        GroupBoxC.Enabled = False
        GroupBoxFG.Enabled = True
    End Sub

    Private Sub TrackBarF_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarF.ValueChanged
        LabelTrackBarF.Text = TrackBarF.Value.ToString
        ' Maps 0 to 2400 onto -15 to +15, centred on 1200. For example, 1500 gives 300 / 1200 * 15
        ' = 3.75.
        LabelF.Text = Math.Round(((TrackBarF.Value - 1200) / 1200 * 15), 3)

    End Sub

    Private Sub TrackBarF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBarF.MouseUp
        Call Serial_Send_F()

    End Sub

    Private Sub ButtonFxD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFxD.Click
        If TrackBarF.Value < 12 Then
            TrackBarF.Value = 0
        Else
            TrackBarF.Value = TrackBarF.Value - 12
        End If
        Call Serial_Send_F()
    End Sub

    Private Sub ButtonFxU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFxU.Click
        ' F's upper clamp follows the trackbar's own Maximum, so it stays within range if Maximum
        ' differs from 2400.
        If TrackBarF.Value > TrackBarF.Maximum - 12 Then
            TrackBarF.Value = TrackBarF.Maximum
        Else
            TrackBarF.Value = TrackBarF.Value + 12
        End If
        Call Serial_Send_F()
    End Sub

    Private Sub ButtonFyD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFyD.Click
        If TrackBarF.Value < 1 Then
            TrackBarF.Value = 0
        Else
            TrackBarF.Value = TrackBarF.Value - 1
        End If
        Call Serial_Send_F()

    End Sub

    Private Sub ButtonFyU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFyU.Click
        If TrackBarF.Value > TrackBarF.Maximum - 1 Then
            TrackBarF.Value = TrackBarF.Maximum
        Else
            TrackBarF.Value = TrackBarF.Value + 1
        End If
        Call Serial_Send_F()

    End Sub

    ''' <summary>
    ''' F and G both belong to the FG mode and share the WM command with A, as channels 1 and 2
    ''' instead of 5.
    ''' </summary>
    Private Sub Serial_Send_F()
        If SerialPort1.IsOpen = True Then
            If RadioButtonFG.Checked Then
                If RadioButton500X.Checked Then
                    SerialPort1.Write("ATAWM=1," + TrackBarF.Value.ToString() + vbCrLf)
                ElseIf RadioButton50X.Checked Then
                    SerialPort1.Write("ATBWM=1," + TrackBarF.Value.ToString() + vbCrLf)
                End If

            Else
                MessageBox.Show("     高频共模模式未选择!")
            End If

        Else
            MessageBox.Show("     串口未打开!")
        End If
    End Sub

    Private Sub TrackBarG_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarG.ValueChanged
        LabelTrackBarG.Text = TrackBarG.Value.ToString
        ' Same scale as F: 0 gives -15 and 2400 gives +15.
        LabelG.Text = Math.Round(((TrackBarG.Value - 1200) / 1200 * 15), 3)

    End Sub

    Private Sub TrackBarG_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBarG.MouseUp
        Call Serial_Send_G()

    End Sub

    Private Sub ButtonGxD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGxD.Click
        If TrackBarG.Value < 12 Then
            TrackBarG.Value = 0
        Else
            TrackBarG.Value = TrackBarG.Value - 12
        End If
        Call Serial_Send_G()
    End Sub

    Private Sub ButtonGxU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGxU.Click
        If TrackBarG.Value > TrackBarG.Maximum - 12 Then
            TrackBarG.Value = TrackBarG.Maximum
        Else
            TrackBarG.Value = TrackBarG.Value + 12
        End If
        Call Serial_Send_G()
    End Sub

    Private Sub ButtonGyD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGyD.Click
        If TrackBarG.Value < 1 Then
            TrackBarG.Value = 0
        Else
            TrackBarG.Value = TrackBarG.Value - 1
        End If
        Call Serial_Send_G()

    End Sub

    Private Sub ButtonGyU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGyU.Click
        If TrackBarG.Value > TrackBarG.Maximum - 1 Then
            TrackBarG.Value = TrackBarG.Maximum
        Else
            TrackBarG.Value = TrackBarG.Value + 1
        End If
        Call Serial_Send_G()

    End Sub

    Private Sub Serial_Send_G()
        If SerialPort1.IsOpen = True Then
            If RadioButtonFG.Checked Then
                If RadioButton500X.Checked Then
                    SerialPort1.Write("ATAWM=2," + TrackBarG.Value.ToString() + vbCrLf)
                ElseIf RadioButton50X.Checked Then
                    SerialPort1.Write("ATBWM=2," + TrackBarG.Value.ToString() + vbCrLf)
                End If

            Else
                MessageBox.Show("     高频共模模式未选择!")
            End If

        Else
            MessageBox.Show("     串口未打开!")
        End If
    End Sub


    Private Sub RadioButton50X_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton50X.CheckedChanged
        ' CheckedChanged also fires when a button is cleared; testing Checked makes only the newly
        ' selected range send its command, and nothing is sent while the port is closed.
        If SerialPort1.IsOpen And RadioButton50X.Checked Then
            SerialPort1.Write("AT50X" + vbCrLf)
        End If
    End Sub
    Private Sub RadioButton500X_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton500X.CheckedChanged
        If SerialPort1.IsOpen And RadioButton500X.Checked Then
            SerialPort1.Write("AT500X" + vbCrLf)
        End If
    End Sub

    Private Sub ButtonBKC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBKC.Click
        If SerialPort1.IsOpen Then
            ' Sends ATRST. An ATRST, reply, when it arrives, is parsed in Sp_Receiving and moves
            ' the four trackbars.
            SerialPort1.Write("ATRST" + vbCrLf)
        End If
    End Sub


    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' The counter stops at 6, so it can't overflow. Starting from 0 with no voltage reports,
        ' six ticks raise it to 6 and the seventh marks the device as disconnected. A later report
        ' turns the label green again.
        If Drive_Time_out > 5 Then
            Label10.Text = "设备已断开"
            Label10.ForeColor = Color.Red

        Else
            Drive_Time_out += 1
        End If
    End Sub
End Class
