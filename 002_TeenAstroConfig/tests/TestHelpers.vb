Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program started as its Main starts it, on a thread of its own; Ui runs code on that thread.
''' The INI beside the program is made anew (empty unless given).
''' </summary>
Friend NotInheritable Class App
    Implements IDisposable

    Public Shared ReadOnly IniFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TeenAstroConfig.ini")
    Public Form As Global.TeenAstroConfig.DialogTeenAstro
    Private ReadOnly _thread As Thread

    Public Sub New(Optional sIni As String = "", Optional sArg As String = Nothing)
        File.WriteAllText(IniFile, sIni)
        Dim args() As String = If(sArg Is Nothing, New String() {}, {sArg})
        _thread = New Thread(Sub()
                                 AddHandler Application.Idle, AddressOf OnIdle
                                 Global.TeenAstroConfig.My.MyApplication.Main(args)
                                 RemoveHandler Application.Idle, AddressOf OnIdle
                             End Sub)
        _thread.SetApartmentState(ApartmentState.STA)
        _thread.Start()
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        Do
            Thread.Sleep(100)
            Assert.True(oWatch.ElapsedMilliseconds < 30000, "the window did not open")
        Loop Until Form IsNot Nothing AndAlso
            Ui(Function() Form.Text <> "TeenAstroConfig" And Not Form.TimerStart.Enabled And Form.Cursor Is Cursors.Default)
    End Sub

    ''' <summary>
    ''' The window, once the program's own thread is idle.
    ''' </summary>
    Private Sub OnIdle(sender As Object, e As EventArgs)
        If Form Is Nothing Then Form = Application.OpenForms.OfType(Of Global.TeenAstroConfig.DialogTeenAstro)().FirstOrDefault(Function(x) Not x.InvokeRequired)
    End Sub

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    Public Sub Ui(a As Action)
        Form.Invoke(a)
    End Sub

    ''' <summary>
    ''' Closes the window as the user does, and waits for the program to end.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If _thread.IsAlive Then Ui(Sub() Form.Close())
        Assert.True(_thread.Join(30000))
    End Sub
End Class

''' <summary>
''' stubs/mount.py on a free TCP port and a pseudo-terminal, with the given options.
''' </summary>
Friend NotInheritable Class MountStandIn
    Implements IDisposable

    Public ReadOnly Address As String
    Public ReadOnly PtyPath As String = Path.Combine(Path.GetTempPath(), "mount" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _process As Process

    Public Sub New(Optional sOptions As String = "")
        Dim oListener As New TcpListener(IPAddress.Loopback, 0)
        oListener.Start()
        Address = "127.0.0.1:" & CType(oListener.LocalEndpoint, IPEndPoint).Port
        oListener.Stop()
        Dim sDir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(sDir, "stubs"))
            sDir = Path.GetDirectoryName(sDir)
        Loop
        _process = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" --port {1} --pty {2} {3}",
            Path.Combine(sDir, "stubs", "mount.py"), Address.Split(":"c)(1), PtyPath, sOptions)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        _process.StandardOutput.ReadLine()
    End Sub

    ''' <summary>
    ''' Sends a command straight to the stand-in: its reply.
    ''' </summary>
    Public Function Ask(sCommand As String) As String
        Using oClient As New TcpClient()
            oClient.Connect(IPAddress.Loopback, CInt(Address.Split(":"c)(1)))
            oClient.Client.Send(Encoding.ASCII.GetBytes(sCommand))
            Dim bBuffer(1000) As Byte
            Return Encoding.ASCII.GetString(bBuffer, 0, oClient.Client.Receive(bBuffer))
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _process.Kill()
        _process.WaitForExit()
    End Sub
End Class
