' Sets up the configuration dialog, connects it to a TeenAstro over a serial port or TCP, and
' carries the low-level command traffic. On load, the combo boxes are filled, settings are read
' from the INI file and a config file may be loaded. After a COM or IP connection opens,
' ReadFirmware queries name, version and date, and those values decide which controls are enabled.
' Commands go through FuncWriteData, which uses the COM port when it is open and otherwise the TCP
' link, retries empty replies and gives up at once when _bQuit is set. MSComm, ClientTcp,
' _bIPConnected and _bQuit are shared by all these paths, and UpdateButtons mirrors them in the
' button states; closing the form saves the settings back to the INI file.
Imports System.IO
Imports System.IO.Ports
Imports System.Windows
Imports System.Net.Sockets

Partial Public Class DialogTeenAstro
    Inherits Form

    ''' <summary>
    ''' Stays 1 unless AddDate2Label finds a firmware year of 2020 or later, which raises it to 2
    ''' and unlocks the speed and limit controls.
    ''' </summary>
    Dim _Version As Short = 1
    ''' <summary>
    ''' Version text reported by the mount for :GVN#, with the trailing # removed;
    ''' GetTeenAstroVersionDouble parses it.
    ''' </summary>
    Dim _StrVersion As String = ""
    Dim _DownloadDate As Date = CDate("01.01.2000")
    Dim _DateNULL As Date = CDate("01.01.2000")
    Dim _sFileName As String = "" ' Currently open config file
    Dim _dF0 As Double = 0
    Dim _nCorrectTracking As Short = 0 ' 1: on
    Dim _nPolarAlignment As Short = 1 ' 1: on
    Dim _nEnableMotors As Short = 1 ' 1: on
    Dim _nEnableEncoders As Short = 0 ' 0: off
    Dim _nMountID As Short = 0
    ''' <summary>
    ''' Three slots, but only indexes 0 and 1 are filled and offered in ComboBoxMountID.
    ''' </summary>
    Dim _sMountName(2) As String
    Dim _nSettleTime As Short = 0
    Dim _nHome As Short = 0
    Dim _nIsParked As Short = 0
    Dim _nhasStarAlignment As Short = 0
    Dim _nSiteActive As Short = 0
    Dim _Sites(4) As LOCSITE
    Dim _bQuit As Boolean = False
    Dim _bDoComPort As Boolean = False
    ''' <summary>
    ''' Default pulse counts shown in the encoder text boxes when the form loads.
    ''' </summary>
    Dim _nEncRAPulse As Short = 1500
    Dim _nEncDEPulse As Short = 1500
    Dim _nEncSyncMode As Short = 0
    ''' <summary>
    ''' Lowest microstep exponent; the microstep combo boxes list 2^1 up to 2^8, so combo index 0
    ''' stands for 2 microsteps.
    ''' </summary>
    Dim _nMinMicro As Short = 1
    ''' <summary>
    ''' Any nonzero value makes DebugWrite append to _DebugFile; it is set from the INI key Debug.
    ''' </summary>
    Dim _Debug As Short = 0
    Private WithEvents ClientTcp As TcpClient = Nothing
    ''' <summary>
    ''' Marks a live TCP link; FuncWriteData and UpdateButtons check it whenever the COM port is
    ''' closed.
    ''' </summary>
    Dim _bIPConnected As Boolean = False
    Dim _sURL As String = ""
    ''' <summary>
    ''' Read from the INI on load and written back on close; only positive INI values replace this
    ''' default.
    ''' </summary>
    Dim _nTimeOut As Integer = 500
    Dim _WaitWriteReadms As Integer = 120
    Public _DebugFile As String = "Debug.txt"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Order matters here: the data is cleared before any file is loaded, and the start timer is
    ''' enabled only at the end, after the dialog is fully set up.
    ''' </summary>
    Private Sub DialogTeenAstro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sCallHome As String = ""
        Dim ArgCount As Short
        Dim nHelp As Short
        Dim commands(4) As String

        UpdateButtons()
        _sFileName = ""
        ClearAllData(1)
        TimerStart.Enabled = False

        'read title string
        Me.Text = My.Application.Info.AssemblyName & " " &
        CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor)

        'get command line argument
        Comline(ArgCount, commands, 4)

        TextBoxKommentar.Text = ""

        'setup dialog
        _nMountType = 0
        _nMountTypeActual = 0
        ComboBoxMountType.Items.Add("German Equatorial")
        ComboBoxMountType.Items.Add("Equatorial Fork")
        ComboBoxMountType.Items.Add("Altazimutal ")
        ComboBoxMountType.Items.Add("Altazimutal Fork")
        _nRARotation = 0
        _nDERotation = 0
        _nSpeedDefault = 4
        _nRAMicroSteps = _nMinMicro
        _nDEMicroSteps = _nMinMicro
        ComboBoxRARotation.Items.Add("Direct")
        ComboBoxRARotation.Items.Add("Reversed")
        ComboBoxDERotation.Items.Add("Direct")
        ComboBoxDERotation.Items.Add("Reversed")
        ' Adds 2, 4, 8 … 256 to both lists, eight entries for _nMinMicro = 1.
        For nHelp = _nMinMicro To 8
            ComboBoxRAMicroSteps.Items.Add(Math.Pow(2, nHelp).ToString)
            ComboBoxDEMicroSteps.Items.Add(Math.Pow(2, nHelp).ToString)
        Next nHelp
        ProgressBarLoad.Visible = False
        LabelWhat2Do.Visible = False
        ComboBoxEnableMotors.SelectedIndex = _nEnableMotors
        ComboBoxEnableEncoders.SelectedIndex = _nEnableEncoders
        _nMountID = 0
        _sMountName(0) = "Mount 0"
        _sMountName(1) = "Mount 1"
        _nSettleTime = 0
        ComboBoxMountID.Items.Add(_sMountName(0))
        ComboBoxMountID.Items.Add(_sMountName(1))
        ComboBoxMountID.SelectedIndex = _nMountID
        TextBoxMountName.Text = _sMountName(_nMountID)
        TextBoxSettleTime.Text = _nSettleTime.ToString
        _nEncRARotation = 0
        _nEncDERotation = 0
        TextBoxEncoderRAPulse.Text = _nEncRAPulse.ToString
        TextBoxEncoderDEPulse.Text = _nEncDEPulse.ToString
        ComboBoxEncoderRARotation.Items.Add("Direct")
        ComboBoxEncoderRARotation.Items.Add("Reversed")
        ComboBoxEncoderRARotation.SelectedIndex = _nEncRARotation
        ComboBoxEncoderDERotation.Items.Add("Direct")
        ComboBoxEncoderDERotation.Items.Add("Reversed")
        ComboBoxEncoderDERotation.SelectedIndex = _nEncDERotation
        ' Index 0 means off and index 7 means always; the indexes in between map to the listed
        ' values.
        ComboBoxEncoderSyncMode.Items.Add("Off")
        ComboBoxEncoderSyncMode.Items.Add("60")
        ComboBoxEncoderSyncMode.Items.Add("30")
        ComboBoxEncoderSyncMode.Items.Add("15")
        ComboBoxEncoderSyncMode.Items.Add("8")
        ComboBoxEncoderSyncMode.Items.Add("4")
        ComboBoxEncoderSyncMode.Items.Add("2")
        ComboBoxEncoderSyncMode.Items.Add("Always")
        ComboBoxEncoderSyncMode.SelectedIndex = _nEncSyncMode

        'init tooltips
        ToolTip1.SetToolTip(ComboBoxPort, "Select COM-port" & vbCrLf & "  (x) port is occupied")
        ToolTip1.SetToolTip(ButtonCOMRefresh, "Refresh free COM-ports")
        ToolTip1.SetToolTip(ButtonConnectCom, "Connect via selected COM-port")
        ToolTip1.SetToolTip(TextBoxIP, "Set IP and Port as 'xx.xx.xx.xx:port'")
        ToolTip1.SetToolTip(ButtonConnectIP, "Connect via selected IP and port")
        ToolTip1.SetToolTip(ButtonClose, "Close connected COM or IP port")
        ToolTip1.SetToolTip(ButtonCOMGetData, "Get all settings from TeenAstro")
        ToolTip1.SetToolTip(ButtonCOMWriteData, "Write all settings to TeenAstro")
        ToolTip1.SetToolTip(ButtonFileLoad, "Load all settings from *.tac file")
        ToolTip1.SetToolTip(ButtonFileSave, "Sava all settings to *.tac file")
        ToolTip1.SetToolTip(ButtonRA2DEC, "Copy all settings from R.A. to DEC")
        ToolTip1.SetToolTip(ButtonCopyDec2RA, "Copy all settings from DEC to R.A.")
        ToolTip1.SetToolTip(LabelF0, "Stellar frequencies RA for fullsteps / microsteps / max in fullsteps")
        ToolTip1.SetToolTip(ButtonImportSites, "Import site informations from other *.tac file")
        ToolTip1.SetToolTip(ButtonImportMotors, "Import motor informations from other *.tac file")
        ToolTip1.SetToolTip(ButtonSyncTime, "Set time TeenAstro to local time PC")


        'Set export LLH button visible for me
        ButtonExportLLH.Visible = False
        sCallHome = Environment.UserName.ToLower
        ' The export button is shown only when the lowercased login name contains one of the
        ' listed strings.
        If (InStr(sCallHome, "jdoe") Or InStr(sCallHome, "msample") Or InStr(sCallHome, "ent-install")) Then
            ButtonExportLLH.Visible = True
        End If

        oINI = New IOatINI
        _sFileName = oINI.INIRead("LastFile", "Main")
        _sURL = oINI.INIRead("URL", "Main")
        TextBoxIP.Text = _sURL
        ' Val on a missing or non-numeric entry gives 0, so the default stays in place.
        nHelp = CShort(Val(oINI.INIRead("Timeout", "Main")))
        If nHelp > 0 Then _nTimeOut = nHelp
        nHelp = CShort(Val(oINI.INIRead("WaitWriteReadms", "Main")))
        If nHelp > 0 Then _WaitWriteReadms = nHelp
        nHelp = CShort(Val(oINI.INIRead("Debug", "Main")))
        If nHelp > 0 Then _Debug = 1

        ' A file given on the command line takes precedence over the last file stored in the INI.
        If ArgCount >= 1 Then _sFileName = commands(1)
        ' An empty name skips loading, so the dialog starts with the values set by ClearAllData.
        If (_sFileName <> "") Then Call LoadDatei(_sFileName, 0)

        'update dialog
        UpdateDialog()

        ' needed to load dropped config file 
        Me.AllowDrop = True
        TimerStart.Enabled = True

        Exit Sub
    End Sub

    Private Sub DialogTeenAstro_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Set first so that any FuncWriteData still running stops at its next _bQuit check.
        _bQuit = True

        If MSComm.IsOpen = True Then MSComm.Close()
        ' The network link is torn down as Close does it.
        Call ButtonClose_Click(Me, New System.EventArgs)
        UpdateButtons()
        'store comport & scope name
        _sURL = TextBoxIP.Text
        Call oINI.INIWrite("URL", _sURL, "Main")
        Call oINI.INIWrite("LastFile", _sFileName, "Main")
        Call oINI.INIWrite("Timeout", CStr(_nTimeOut), "Main")
        Call oINI.INIWrite("WaitWriteReadms", CStr(_WaitWriteReadms), "Main")
        ' The Debug key is written only when debugging is on, so it is never saved as 0.
        If _Debug > 0 Then Call oINI.INIWrite("Debug", CStr(_Debug), "Main")
        Call Wait(500, True)
    End Sub

    ''' <summary>
    ''' Enables each connect button only when it has a port or address to use, hides the site 4 row,
    ''' then refreshes the frequency display.
    ''' </summary>
    Private Sub UpdateDialog()

        'buttons COM port
        If ComboBoxPort.Text <> "" Then ButtonConnectCom.Enabled = True Else ButtonConnectCom.Enabled = False

        If TextBoxIP.Text <> "" Then ButtonConnectIP.Enabled = True Else ButtonConnectIP.Enabled = False

        TextBoxSite4Name.Visible = False
        TextBoxSite4Zone.Visible = False
        TextBoxSite4LatDeg.Visible = False
        TextBoxSite4LatMin.Visible = False
        ComboBoxSite4Lat.Visible = False
        TextBoxSite4LonDeg.Visible = False
        TextBoxSite4LonMin.Visible = False
        ComboBoxSite4Lon.Visible = False
        TextBoxSite4Elev.Visible = False

        UpdateF0()
    End Sub

    ''' <summary>
    ''' Tries to open each serial port so that busy ports can be marked; the marker is a "(x) "
    ''' prefix, which ButtonConnect_Click later rejects.
    ''' </summary>
    Public Sub Search_COMPorts(bFirst As Boolean)
        Dim nIndx As Short
        Dim ExcepTxt As Exception

        nIndx = 0
        Cursor = Cursors.WaitCursor
        ComboBoxPort.Items.Clear()
        _bDoComPort = True
        TimerComPort.Enabled = True

        ' MSComm is reused as the probe, so this must not run while a real connection is open on
        ' it.
        For Each Port As String In My.Computer.Ports.SerialPortNames
            MSComm.PortName = Port
            Try
                MSComm.Open()
                ComboBoxPort.Items.Add(Port)
                MSComm.DiscardInBuffer()
                MSComm.Dispose()
                MSComm.Close()
            Catch ExcepTxt
                ComboBoxPort.Items.Add("(x) " & Port)
            End Try
            nIndx = nIndx + 1
            ' Keeps the UI responsive during slow port probes; the loop stops as soon as
            ' _bDoComPort is false.
            Windows.Forms.Application.DoEvents()
            If (bFirst And nIndx > 0) Then Exit For
            If Not _bDoComPort Then Exit For
        Next Port


        ' Selects the first entry so that the connect button has a port to use.
        If nIndx > 0 Then
            ComboBoxPort.SelectedIndex = 0
        End If

        UpdateDialog()
        Cursor = Cursors.Default

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start(LinkLabel1.Text)
    End Sub

    Private Sub ButtonConnect_Click(sender As Object, e As EventArgs) Handles ButtonConnectCom.Click
        If MSComm.IsOpen = True Then
            UpdateButtons()
            Exit Sub
        End If

        ButtonConnectCom.Enabled = False
        ButtonConnectCom.BackColor = Color.Gainsboro

        ' Any "x" in the port text, such as the "(x) " busy marker, counts as an occupied port.
        If (InStr(ComboBoxPort.Text, "x") > 0) Then
            MsgBox("COM-Port is used by other application, select new port!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            Call ButtonClose_Click(ButtonConnectCom, New System.EventArgs)
            Exit Sub
        ElseIf ComboBoxPort.Text = "" Then
            MsgBox("No COM-Port availabel.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            Call ButtonClose_Click(ButtonConnectCom, New System.EventArgs)
            Exit Sub
        End If

        'open COM
        DebugWrite("*** ConnectCom " + ComboBoxPort.Text)
        _bQuit = False
        MSComm.PortName = ComboBoxPort.Text
        ' The link is fixed at 9600 baud, 8 data bits, no parity, one stop bit and no handshake,
        ' with DTR and RTS asserted.
        MSComm.BaudRate = 9600
        MSComm.Parity = Parity.None
        MSComm.StopBits = StopBits.One
        MSComm.DataBits = 8
        MSComm.Handshake = Handshake.None
        MSComm.DtrEnable = True
        MSComm.RtsEnable = True
        MSComm.RtsEnable = True

        ' open port
        Try
            MSComm.Open()
            ' Timeouts are set only after a successful open; a failed open shows the busy message
            ' and leaves the port closed.
            MSComm.ReadTimeout = 500
            MSComm.WriteTimeout = 500
        Catch ex As Exception
            MsgBox("COM-Port is used by other application, select new port!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            UpdateButtons()
            Exit Sub
        End Try

        'read Firmware
        If MSComm.IsOpen Then Call ReadFirmware()

        Call UpdateButtons()
    End Sub

    ''' <summary>
    ''' Reads firmware name, version and date into LabelFirmware, then the status; over COM or IP.
    ''' </summary>
    Private Sub ReadFirmware()
        Dim sBuf As String = ""
        Dim nLoop As Short
        LabelFirmware.Text = "search.."
        ' The delay gives the device time after the port opens before the first query.
        Call Wait(500, True)
        ' Sends :GVP# up to five times, with nLoop counting 1 to 5, until a non-empty reply
        ' arrives; each write is followed by a separate read.
        Do
            System.Windows.Forms.Application.DoEvents()
            Call FuncWriteData(":GVP#")
            System.Windows.Forms.Application.DoEvents()
            Call Wait(100, True)
            Call FuncReadData(sBuf)
            If sBuf <> "" Then
                LabelFirmware.Text = sBuf.Replace("#", "")
            End If
            nLoop = nLoop + 1
        Loop Until sBuf <> "" Or nLoop > 4
        ' Version and date are asked for only after the name answered; a lost :GVN# reply still
        ' leaves the :GVD# query to run.
        If sBuf <> "" Then
            Call FuncWriteData(":GVN#")
            System.Windows.Forms.Application.DoEvents()
            Call Wait(100, True)
            Call FuncReadData(sBuf)
            If sBuf <> "" Then
                LabelFirmware.Text = LabelFirmware.Text + ", V" + sBuf.Replace("#", "")
                _StrVersion = sBuf.Replace("#", "")
            End If
            Call FuncWriteData(":GVD#")
            System.Windows.Forms.Application.DoEvents()
            Call Wait(100, True)
            Call FuncReadData(sBuf)
            If sBuf <> "" Then Call AddDate2Label(sBuf)
            Call GetStatus()
            ' Records the mount type just read as the one actually on the device.
            _nMountTypeActual = _nMountType
        Else
            LabelFirmware.Text = "found no TeenAstro"
        End If
    End Sub

    ''' <summary>
    ''' Turns the version text into a number by dropping the last dot when there are two: "1.5.3"
    ''' has dots at positions 2 and 4, so it becomes "1.53" and yields 1.53.
    ''' </summary>
    Public Function GetTeenAstroVersionDouble() As Double
        Dim sHelp As String
        Dim nV1, nV2 As Short
        sHelp = _StrVersion
        nV1 = CShort(InStr(sHelp, "."))
        nV2 = CShort(InStrRev(sHelp, "."))
        ' A single-dot version such as "1.6" has nV1 = nV2, so it is left as is; an empty string
        ' gives 0.
        If (nV2 > nV1) Then sHelp = SLeft(sHelp, nV2 - 1) + Mid(sHelp, nV2 + 1)
        Try
            GetTeenAstroVersionDouble = Val(sHelp)
            sHelp = SLeft(sHelp, nV1 + 1)
        Catch exn As Exception
            sHelp = SLeft(sHelp + "000", nV1 + 1)
            GetTeenAstroVersionDouble = Val(sHelp)
        End Try
    End Function

    ''' <summary>
    ''' Vers 2 enables the speed, limit, polar-align and tracking controls. Independently, the
    ''' motor-enable control needs a firmware version of 1.5 or higher, so 1.53 passes and 1.4 or an
    ''' empty version fails.
    ''' </summary>
    Private Sub UpdateTextBoxEnable(Vers As Short)
        If Vers = 2 Then
            TextBoxSpeedMin.Enabled = True
            TextBoxSpeedMedium.Enabled = True
            TextBoxSpeedMax.Enabled = True
            TextBoxLimitUnderPol.Enabled = True
            ComboBoxSpeedDefault.Enabled = True
            ComboBoxPolarAlign.Enabled = True
            ComboBoxCorrectTracking.Enabled = True
        Else
            TextBoxSpeedMin.Enabled = False
            TextBoxSpeedMedium.Enabled = False
            TextBoxSpeedMax.Enabled = False
            TextBoxLimitUnderPol.Enabled = False
            ComboBoxSpeedDefault.Enabled = False
            ' The default-speed selection is cleared so that no stale value shows while the
            ' control is disabled.
            ComboBoxSpeedDefault.Text = ""
            ComboBoxSpeedDefault.SelectedText = ""
            ComboBoxPolarAlign.Enabled = False
            ComboBoxCorrectTracking.Enabled = False
        End If
        If GetTeenAstroVersionDouble() >= 1.5 Then
            LabelEnableMotors.Enabled = True
            ComboBoxEnableMotors.Enabled = True
        Else
            LabelEnableMotors.Enabled = False
            ComboBoxEnableMotors.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the firmware date to LabelFirmware and sets _Version from its year, then applies the
    ''' control enabling.
    ''' </summary>
    Private Sub AddDate2Label(sBuf As String)
        Dim nMM As Short

        LabelFirmware.Text = LabelFirmware.Text + ", date "

        sBuf = sBuf.Replace("#", "")
        ' A short date has its spaces turned into dashes and its last two characters read as the
        ' year "20xx", so a year above 19 sets version 2.
        If sBuf.Length < 9 Then
            sBuf = sBuf.Replace(" ", "-")
            LabelFirmware.Text = LabelFirmware.Text + SLeft(sBuf, 6) + "20" + SRight(sBuf, 2)
            If Val(SRight(sBuf, 2)) > 19 Then _Version = 2
        Else
            ' A longer date such as "Mar 15 2021" becomes "Mar-15-2021": characters 5–6 give the
            ' zero-padded day, and the last four characters give the year, so 2021 ≥ 2020 sets
            ' version 2.
            nMM = CShort(Val(Mid(sBuf, 5, 2)))
            LabelFirmware.Text = LabelFirmware.Text + SLeft(sBuf, 3) + "-" + nMM.ToString("00") + "-" + SRight(sBuf, 4)
            If Val(SRight(sBuf, 4)) >= 2020 Then _Version = 2
        End If

        Call UpdateTextBoxEnable(_Version)
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click

        ' Stops any retry loop in FuncWriteData before the link goes away.
        _bQuit = True

        DebugWrite("*** Close" + vbCrLf)
        ' The COM port takes priority, and the TCP link is torn down only when no COM port is
        ' open.
        If MSComm.IsOpen = True Then
            MSComm.Close()
        Else
            If Not ClientTcp Is Nothing Then
                If ClientTcp.Connected Then ClientTcp.GetStream.Close()
                ClientTcp.Close()
                If Not ClientTcp.Client Is Nothing Then ClientTcp.Client.Dispose()
                ' Dropping the client and clearing the flag makes UpdateButtons show the
                ' disconnected state.
                ClientTcp = Nothing
                _bIPConnected = False
            End If
        End If
        LabelFirmware.Text = ""
        Call UpdateButtons()

    End Sub

    Public Sub SetTitle(sFile As String)
        Call Parsepath(sFile)
        Me.Text = My.Application.Info.AssemblyName & " " & CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & " <" & parsed.FileNameExt & ">"
    End Sub

    ''' <summary>
    ''' Three states: COM open, IP connected, or neither. Either link disables the connect buttons
    ''' and enables close, read, write and time sync; with neither link, the reverse holds.
    ''' </summary>
    Public Sub UpdateButtons()
        If MSComm.IsOpen = True Then
            ButtonCOMRefresh.Enabled = False
            ButtonConnectCom.Enabled = False
            ButtonConnectCom.BackColor = Color.Gainsboro
            ButtonConnectIP.Enabled = False
            ButtonConnectIP.BackColor = Color.Gainsboro
            ButtonClose.Enabled = True
            ButtonClose.BackColor = Color.Tomato
            ButtonCOMGetData.Enabled = True
            ButtonCOMGetData.BackColor = Color.Yellow
            ButtonCOMWriteData.Enabled = True
            ButtonCOMWriteData.BackColor = Color.Orange
            ButtonSyncTime.Enabled = True
        ElseIf _bIPConnected = True Then
            ButtonCOMRefresh.Enabled = False
            ButtonConnectCom.Enabled = False
            ButtonConnectCom.BackColor = Color.Gainsboro
            ButtonConnectIP.Enabled = False
            ButtonConnectIP.BackColor = Color.Gainsboro
            ButtonClose.Enabled = True
            ButtonClose.BackColor = Color.Tomato
            ButtonCOMGetData.Enabled = True
            ButtonCOMGetData.BackColor = Color.Yellow
            ButtonCOMWriteData.Enabled = True
            ButtonCOMWriteData.BackColor = Color.Orange
            ButtonSyncTime.Enabled = True
        Else
            ButtonCOMRefresh.Enabled = True
            ButtonConnectCom.Enabled = True
            ButtonConnectCom.BackColor = Color.LawnGreen
            ButtonConnectIP.Enabled = True
            ButtonConnectIP.BackColor = Color.LawnGreen
            ButtonClose.Enabled = False
            ButtonClose.BackColor = Color.Gainsboro
            ButtonCOMGetData.Enabled = False
            ButtonCOMGetData.BackColor = Color.Gainsboro
            ButtonCOMWriteData.Enabled = False
            ButtonCOMWriteData.BackColor = Color.Gainsboro
            ButtonSyncTime.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends one command over whichever link is live and, when Answer is set, returns the reply. An
    ''' empty result means no answer was asked for, the write failed, the link was closed, or three
    ''' tries passed without a reply.
    ''' </summary>
    Public Function FuncWriteData(sOut As String, Optional Answer As Boolean = False) As String
        Dim nWriteOK As Short
        Dim sBuf As String = ""
        Dim nTryCounter As Short = 3
        If _bQuit Then
            FuncWriteData = ""
            Exit Function
        End If
        Do
            If (MSComm.IsOpen = True) Then
                ' With no link open, nWriteOK stays 0 and the function returns "" without
                ' retrying.
                nWriteOK = FuncWriteCOM(MSComm, sOut)
            ElseIf _bIPConnected Then
                nWriteOK = FuncWriteIP(sOut)
                ' FuncWriteIP reports -1 on a send exception, which triggers a reconnect before
                ' the reply is handled.
                If nWriteOK = -1 Then _bIPConnected = ConnectIPNew()
                Call Wait(10, True)
            End If
            If _bQuit Then
                FuncWriteData = ""
                Exit Function
            End If
            ' Without Answer, or after a failed write, the function returns "" right after the
            ' first attempt.
            If (Answer And nWriteOK > 0) Then
                If (MSComm.IsOpen = True) Then
                    Call SubReadCOM(MSComm, sBuf)
                    ' Only an empty COM reply leads to a retry; any non-empty text is returned as
                    ' is.
                    If sBuf = "" Then GoTo l_Retry
                    FuncWriteData = sBuf
                    Exit Function
                ElseIf _bIPConnected Then
                    If FuncReadIp(sBuf) >= 0 Then
                        FuncWriteData = sBuf
                        Exit Function
                    End If
                    ' A failed IP read reconnects, then the loop retries the write.
                    _bIPConnected = ConnectIPNew()
                End If
            Else
                FuncWriteData = ""
                Exit Function
            End If
l_Retry:
            ' Three attempts in all, each 10 ms apart, and any of them can be cut short by _bQuit.
            nTryCounter = nTryCounter - 1
            Call Wait(10, True)
            If _bQuit Then
                FuncWriteData = ""
                Exit Function
            End If
            If (nTryCounter > 0) Then DebugWrite("FuncWriteData: left tries " + nTryCounter.ToString)
            If (nTryCounter = 0) Then Exit Do

        Loop

        FuncWriteData = ""
    End Function

    ''' <summary>
    ''' Always echoes to the console. When debugging is on, the text is also appended with an
    ''' HH:mm:ss.fff timestamp, and the file is opened and closed on each call so it is never held
    ''' open.
    ''' </summary>
    Public Sub DebugWrite(sTxt As String)
        Dim asw As StreamWriter
        Console.WriteLine(sTxt)
        If _Debug Then
            asw = New StreamWriter(_DebugFile, True)
            asw.WriteLine(Format(Now, "HH:mm:ss.fff") + ": " + sTxt)
            asw.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the number of bytes sent, -1 when the send throws, or 0 when no connection could be
    ''' made; it reconnects first if the client has dropped.
    ''' </summary>
    Public Function FuncWriteIP(sOut As String) As Short
        If Not ClientTcp.Connected Then _bIPConnected = ConnectIPNew()
        If _bIPConnected Then
            Call DebugWrite("FuncWriteIP: write '" + sOut + "'")
            Try
                FuncWriteIP = CShort(ClientTcp.Client.Send(String2Byte(sOut)))
            Catch ex As Exception
                Call DebugWrite("FuncWriteIP: Exception " + ex.Message)
                FuncWriteIP = -1
            End Try
        Else
            FuncWriteIP = 0
        End If
    End Function

    ''' <summary>
    ''' Maps each byte to a character with Chr; nLen = -1 means the length is taken from the array
    ''' bounds.
    ''' </summary>
    Public Function Byte2String(ByRef oBytes() As Byte, Optional nLen As Integer = -1) As String
        Dim i As Integer

        If (nLen = -1) Or (nLen > UBound(oBytes)) Then nLen = UBound(oBytes)
        Byte2String = ""
        For i = 0 To nLen - 1
            Byte2String = Byte2String + Chr(oBytes(i))
        Next i
    End Function

    ''' <summary>
    ''' Turns each character into its Asc code as one byte. nLen = -1, or any value longer than the
    ''' string, uses the whole string, and an empty string gives a zero-length array.
    ''' </summary>
    Public Function String2Byte(ByRef sIn As String, Optional nLen As Integer = -1) As Byte()
        Dim i As Integer
        Dim lBOut() As Byte

        If (nLen = -1) Or (nLen > (Len(sIn))) Then nLen = Len(sIn)
        ReDim lBOut(nLen - 1)
        For i = 1 To nLen
            lBOut(i - 1) = CByte(Asc(Mid(sIn, i, 1)))
        Next i
        Return lBOut
    End Function

End Class
