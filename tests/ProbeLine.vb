''' <summary>
''' Plays the probe on a serial line: socat joins two pseudo-terminals, the form opens one as its
''' port and the test reads and writes the other.
''' </summary>
Friend NotInheritable Class ProbeLine
    Implements IDisposable

    Private Shared Count As Integer
    Private ReadOnly Socat As Process
    Private ReadOnly Probe As IO.Ports.SerialPort
    ''' <summary>
    ''' The end that the form opens.
    ''' </summary>
    Friend ReadOnly PortName As String

    Friend Sub New()
        Count += 1
        Dim name As String = "/tmp/norsabex-test-" & Process.GetCurrentProcess().Id & "-" & Count
        PortName = name & "-form"
        Socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & PortName & " pty,raw,echo=0,link=" & name & "-probe") With {.UseShellExecute = False})
        Dim ready As Date = Date.Now.AddSeconds(5)
        Do Until IO.File.Exists(PortName) AndAlso IO.File.Exists(name & "-probe") OrElse Date.Now > ready
            Threading.Thread.Sleep(20)
        Loop
        Probe = New IO.Ports.SerialPort(name & "-probe", 9600)
        Probe.Open()
    End Sub

    ''' <summary>
    ''' What the form has written since the last call. Mono's ReadExisting waits for a byte when
    ''' none is there, so nothing is read then.
    ''' </summary>
    Friend Function Received() As String
        Pump(200)
        Return If(Probe.BytesToRead > 0, Probe.ReadExisting(), "")
    End Function

    ''' <summary>
    ''' Sends one batch and gives the form time to read it.
    ''' </summary>
    Friend Sub Send(ByVal text As String)
        Probe.Write(text)
        Pump(300)
    End Sub

    ''' <summary>
    ''' Runs the form's timers and events for the given time.
    ''' </summary>
    Friend Shared Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Probe.Close()
        Socat.Kill()
        Socat.WaitForExit()
    End Sub
End Class
