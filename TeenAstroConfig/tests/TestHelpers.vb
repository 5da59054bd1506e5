Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program started as its Main starts it, on the one thread that all the tests' windows share
''' (Mono's Windows Forms and drawing are not safe across several UI threads); Ui runs code on it.
''' The INI beside the program is made anew (empty unless given).
''' </summary>
Friend NotInheritable Class App
    Implements IDisposable

    Public Shared ReadOnly IniFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TeenAstroConfig.ini")
    Private Shared ReadOnly _starts As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private Shared ReadOnly _thread As Thread = StartThread()
    Public Form As Global.TeenAstroConfig.DialogTeenAstro
    Private ReadOnly _ended As New ManualResetEventSlim()

    Private Shared Function StartThread() As Thread
        Dim oThread As New Thread(Sub()
                                      For Each oStart As Action In _starts.GetConsumingEnumerable()
                                          oStart()
                                      Next
                                  End Sub)
        oThread.IsBackground = True
        oThread.SetApartmentState(ApartmentState.STA)
        oThread.Start()
        Return oThread
    End Function

    Public Sub New(Optional sIni As String = "", Optional sArg As String = Nothing)
        File.WriteAllText(IniFile, sIni)
        Dim args() As String = If(sArg Is Nothing, New String() {}, {sArg})
        _starts.Add(Sub()
                        AddHandler Application.Idle, AddressOf OnIdle
                        Global.TeenAstroConfig.My.MyApplication.Main(args)
                        RemoveHandler Application.Idle, AddressOf OnIdle
                        _ended.Set()
                    End Sub)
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
        If Form Is Nothing Then Form = Application.OpenForms.OfType(Of Global.TeenAstroConfig.DialogTeenAstro)().FirstOrDefault(Function(x) Not x.InvokeRequired And Not x.IsDisposed)
    End Sub

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    Public Sub Ui(a As Action)
        Form.Invoke(a)
    End Sub

    ''' <summary>
    ''' Types the stand-in's address and port into their boxes and presses Connect IP or Connect COM.
    ''' </summary>
    Public Sub Connect(oMount As MountStandIn, Optional bViaCOM As Boolean = False)
        Ui(Sub()
               Form.TextBoxIP.Text = oMount.Address
               Form.ComboBoxPort.Text = oMount.PtyPath
               If bViaCOM Then Form.ButtonConnectCom.PerformClick() Else Form.ButtonConnectIP.PerformClick()
           End Sub)
    End Sub

    ''' <summary>
    ''' Closes the window as the user does, and waits for the program to end.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _ended.IsSet Then Ui(Sub() Form.Close())
        Assert.True(_ended.Wait(30000))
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
        File.Delete(PtyPath)
    End Sub
End Class

''' <summary>
''' Values for the dialog's settings, and the dialog's settings as shown.
''' </summary>
Friend Module DialogValues

    ''' <summary>
    ''' The boxes and what is put into them: a combo's SelectedIndex, a box's text.
    ''' </summary>
    Public Function Settings(f As Global.TeenAstroConfig.DialogTeenAstro, bVersion2 As Boolean) As List(Of KeyValuePair(Of Control, String))
        Dim oList As New List(Of KeyValuePair(Of Control, String))
        Dim Add = Sub(oControls() As Control, sValues As String)
                      For i As Integer = 0 To oControls.Length - 1
                          oList.Add(New KeyValuePair(Of Control, String)(oControls(i), Split(sValues, ";")(i)))
                      Next
                  End Sub
        Add({f.TextBoxMaxSlewing, f.TextBoxGuidingSpeed, f.TextBoxAcceleration, f.ComboBoxRARotation, f.ComboBoxDERotation,
             f.TextBoxRAGear, f.TextBoxDEGear, f.TextBoxRAStepsRot, f.TextBoxDEStepsRot, f.ComboBoxRAMicroSteps, f.ComboBoxDEMicroSteps,
             f.TextBoxRABacklash, f.TextBoxDEBacklash, f.TextBoxRALowCurrent, f.TextBoxDELowCurrent, f.TextBoxRAHighCurrent, f.TextBoxDEHighCurrent,
             f.TextBoxLimitHorizon, f.TextBoxLimitOverhead, f.TextBoxPastMeridianEast, f.TextBoxPastMeridianWest,
             f.TextBoxMinAXIS1, f.TextBoxMaxAXIS1, f.TextBoxMinAXIS2, f.TextBoxMaxAXIS2, f.ComboBoxActivSite},
            "700;0.75;12;1;0;500;250;300;350;2;5;15;25;300;350;1000;1100;-8;82;12.5;7;-170;175;-80;260;2")
        Add(f.SiteBoxes(0), "Alpha;2;1;33;52;0;70;40;800")
        Add(f.SiteBoxes(1), "Beta;-1;0;47;5;1;8;15;400")
        Add(f.SiteBoxes(2), "Gamma;0;0;51;28;1;0;7;45")
        If bVersion2 Then
            Add({f.TextBoxSpeedMin, f.TextBoxSpeedMedium, f.TextBoxSpeedMax, f.ComboBoxSpeedDefault, f.ComboBoxPolarAlign,
                 f.TextBoxMountName, f.TextBoxRASpeedBacklash, f.TextBoxDESpeedBacklash, f.TextBoxSettleTime,
                 f.TextBoxEncoderRAPulse, f.TextBoxEncoderDEPulse, f.ComboBoxEncoderRARotation, f.ComboBoxEncoderDERotation,
                 f.ComboBoxEncoderSyncMode, f.TextBoxLimitUnderPol},
                "3;12;48;2;0;Newton;150;250;5;1400;1700;1;0;5;10.5")
        End If
        Return oList
    End Function

    Public Function Shown(oList As List(Of KeyValuePair(Of Control, String))) As String()
        Return oList.Select(Function(p) If(TypeOf p.Key Is ComboBox, CStr(CType(p.Key, ComboBox).SelectedIndex), p.Key.Text)).ToArray()
    End Function

    Public Sub SetAll(oList As List(Of KeyValuePair(Of Control, String)))
        For Each p In oList
            If TypeOf p.Key Is ComboBox Then CType(p.Key, ComboBox).SelectedIndex = CInt(p.Value) Else p.Key.Text = p.Value
        Next
    End Sub

End Module
