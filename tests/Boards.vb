<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Boards

    ''' <summary>
    ''' config.ini where Form1 keeps its settings: Application.StartupPath + "\config.ini", which
    ''' MONO_IOMAP=all puts beside the exe.
    ''' </summary>
    Public ReadOnly IniPath As String = IO.Path.Combine(Application.StartupPath, "config.ini")

    ''' <summary>
    ''' Form1 shown as the program shows it, after config.ini is removed or, when given, written.
    ''' </summary>
    Function Start(Optional ini As String = Nothing) As Form1
        IO.File.Delete(IniPath)
        If ini IsNot Nothing Then IO.File.WriteAllText(IniPath, ini)
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Connects the form over TCP, as Button4 (Подключить) does, to a board on 127.0.0.1.
    ''' </summary>
    Sub ConnectTcp(form As Form1, board As TcpBoard)
        form.ip_adress.Text = "127.0.0.1"
        form.ip_port.Text = board.Port
        form.Button4.PerformClick()
    End Sub

    ''' <summary>Waits, up to the given seconds, until done says so; what done said last.</summary>
    Function WaitUntil(done As Func(Of Boolean), seconds As Integer) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        While Not done()
            If Date.Now > deadline Then Return False
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    Function HexOf(bytes As IEnumerable(Of Byte)) As String
        Return BitConverter.ToString(bytes.ToArray()).Replace("-", " ")
    End Function
End Module

''' <summary>
''' The display board's side of a link in a test: what the form sent, packet by packet.
''' </summary>
MustInherit Class Board
    Implements IDisposable

    Dim taken As Integer

    ''' <summary>All the bytes the board has got so far.</summary>
    Protected MustOverride Function Received() As Byte()

    ''' <summary>
    ''' The next bytes got, as many as the expected packet holds (waiting up to 5 s for them), in
    ''' txt's form: "FF A0 ... FD".
    ''' </summary>
    Function Receive(expected As String) As String
        Dim count = (expected.Length + 1) \ 3
        WaitUntil(Function() Received().Length >= taken + count, 5)
        Dim packet = Received().Skip(taken).Take(count).ToArray()
        taken += packet.Length
        Return HexOf(packet)
    End Function

    Public MustOverride Sub Dispose() Implements IDisposable.Dispose
End Class

''' <summary>The board over TCP: a listener on 127.0.0.1 at a free port.</summary>
Class TcpBoard
    Inherits Board

    ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    ReadOnly got As New List(Of Byte)
    Dim client As TcpClient

    Sub New()
        listener.Start()
    End Sub

    ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Protected Overrides Function Received() As Byte()
        If client Is Nothing AndAlso listener.Pending() Then client = listener.AcceptTcpClient()
        While client IsNot Nothing AndAlso client.Available > 0
            Dim buffer(client.Available - 1) As Byte
            got.AddRange(buffer.Take(client.GetStream().Read(buffer, 0, buffer.Length)))
        End While
        Return got.ToArray()
    End Function

    ''' <summary>Closes the link from the board's side; the next connection is taken anew.</summary>
    Sub Drop()
        client.Close()
        client = Nothing
    End Sub

    Public Overrides Sub Dispose()
        If client IsNot Nothing Then client.Close()
        listener.Stop()
    End Sub
End Class

''' <summary>
''' The board over a serial line: socat makes a pty pair, links its one end as /dev/ttyUSB9 (a
''' name Mono lists as a serial port) and writes what comes out of the other to a file. Opening
''' the port needs stubs/modemlines.so preloaded.
''' </summary>
Class ComBoard
    Inherits Board

    Public Const Port As String = "/dev/ttyUSB9"
    ReadOnly file As String = IO.Path.GetTempFileName()
    ReadOnly socat As Process

    Sub New()
        socat = Process.Start("socat", "-u PTY,raw,echo=0,wait-slave,link=" & Port & " OPEN:" & file & ",trunc")
        WaitUntil(Function() IO.File.Exists(Port), 5)
    End Sub

    Protected Overrides Function Received() As Byte()
        Return IO.File.ReadAllBytes(file)
    End Function

    Public Overrides Sub Dispose()
        If Not socat.HasExited Then socat.Kill()
        socat.WaitForExit()
        IO.File.Delete(file)
    End Sub
End Class
