''' <summary>
''' Stand-in for the differential probe, which can't be had here. socat joins its standard input
''' and output to a pseudo-terminal that the program opens as its serial port. It keeps the PWM
''' channels and the low-frequency trim of mode A (500X) and mode B (50X), answers ATRST with
''' the current mode's values and reports its voltage about once a second.
''' Usage: probe.exe &lt;mV&gt; [seconds until it falls silent]
''' </summary>
Module Probe
    Dim Mode As Integer                     ' 0 = A (500X), 1 = B (50X)
    Dim Pwm(1, 5) As Integer
    Dim Esx(1) As Integer
    Dim Millivolts As String
    Dim Silent_At As Date = Date.MaxValue
    Dim Last_Sent As Date = Date.MinValue
    ReadOnly Send_Lock As New Object

    Sub Main(ByVal args As String())
        Millivolts = args(0)
        If args.Length > 1 Then Silent_At = Date.Now.AddSeconds(Val(args(1)))
        Pwm(0, 5) = 1200
        Pwm(1, 5) = 1200
        Dim reader As New Threading.Thread(AddressOf Read_Commands)
        reader.IsBackground = True
        reader.Start()
        Do
            Send("ATVOL," & Millivolts)
            Threading.Thread.Sleep(1000)
        Loop
    End Sub

    ''' <summary>
    ''' One command a line, ended by CR LF. Each is echoed to standard error. The end of input
    ''' ends the stand-in.
    ''' </summary>
    Private Sub Read_Commands()
        Do
            Dim line As String = Console.In.ReadLine()
            If line Is Nothing Then Environment.Exit(0)
            Console.Error.WriteLine(line)
            If line = "AT500X" Then
                Mode = 0
            ElseIf line = "AT50X" Then
                Mode = 1
            ElseIf line = "ATRST" Then
                Send("ATRST," & Millivolts & "," & Pwm(Mode, 1) & "," & Pwm(Mode, 2) & "," & Pwm(Mode, 3) & "," &
                     Pwm(Mode, 4) & "," & Pwm(Mode, 5) & "," & Esx(Mode) & ",0")
            ElseIf line.StartsWith("ATA") OrElse line.StartsWith("ATB") Then
                Dim target As Integer = If(line(2) = "B"c, 1, 0)
                Dim setting As String = line.Substring(3)
                If setting.StartsWith("WM=") Then
                    Dim fields As String() = setting.Substring(3).Split(","c)
                    Dim channel As Integer = CInt(Val(fields(0)))
                    If fields.Length = 2 AndAlso channel >= 1 AndAlso channel <= 5 Then Pwm(target, channel) = CInt(Val(fields(1)))
                ElseIf setting.StartsWith("ESX=") Then
                    Esx(target) = CInt(Val(setting.Substring(4)))
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Sends one message ended by CR, never within 300 ms of the one before, since the program
    ''' takes at most one message of each kind from what it reads at once. Nothing goes out once
    ''' silent.
    ''' </summary>
    Private Sub Send(ByVal message As String)
        SyncLock Send_Lock
            Dim wait As Double = 300 - (Date.Now - Last_Sent).TotalMilliseconds
            If wait > 0 Then Threading.Thread.Sleep(CInt(wait))
            If Date.Now >= Silent_At Then Return
            Console.Out.Write(message & vbCr)
            Console.Out.Flush()
            Last_Sent = Date.Now
        End SyncLock
    End Sub
End Module
