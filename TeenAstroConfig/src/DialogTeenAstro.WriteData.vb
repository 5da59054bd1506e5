Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Globalization

Partial Public Class DialogTeenAstro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Progress counter for one write. COMWriteData sets it to 0, and SetValue passes it, with 2,
    ''' to ProgressUpdate after each command.
    ''' </summary>
    Dim _nWriteProz As Short = 0

    Public Sub Parsepath(ByVal sFile As String)
        ' Only the file name with its extension is kept, so "dir\mount.cfg" gives "mount.cfg".
        parsed.FileNameExt = System.IO.Path.GetFileName(sFile)
    End Sub

    ''' <summary>
    ''' Empties the settings on the pages; with nSites = 1 the sites too.
    ''' </summary>
    Public Sub ClearAllData(ByVal nSites As Short)
        For Each oPage As TabPage In TabControl_Pages.TabPages
            ' The site page is skipped here because, when nSites is 1, its boxes are refilled from
            ' _Sites below.
            If oPage IsNot TabSite Then
                ' Only the direct children of each page are visited, so boxes inside a container
                ' on a page keep their contents.
                For Each oControl As Control In oPage.Controls
                    If TypeOf oControl Is TextBox Then oControl.Text = ""
                    ' SelectedIndex -1 leaves the combo with no selection, which SitePageValues
                    ' then reports as "-1".
                    If TypeOf oControl Is ComboBox Then CType(oControl, ComboBox).SelectedIndex = -1
                Next
            End If
        Next
        If nSites = 1 Then
            ' ReDim without Preserve replaces the sites with five default-valued entries, and
            ' UpdateSitePage copies them into the boxes. Any other nSites leaves the sites and
            ' their boxes unchanged.
            ReDim _Sites(4)
            UpdateSitePage()
        End If
    End Sub

    ''' <summary>
    ''' Stellar frequencies of R.A.: full steps at the sidereal rate, in microsteps, and at max slewing speed.
    ''' </summary>
    Public Sub UpdateF0()
        ' Full steps per second at the sidereal rate: gear times steps per rotation, divided by
        ' the sidereal day in seconds. Example: 720 * 200 / 86164.09 = 1.671. Val reads an empty
        ' or non-numeric box as 0.
        _dF0 = Val(TextBoxRAGear.Text) * Val(TextBoxRAStepsRot.Text) / 86164.09
        ' The second figure multiplies by 2 to the power of the microstep exponent (combo index
        ' plus _nMinMicro). The third multiplies by the max slewing factor. With exponent 4 and
        ' 800 the label reads "F0: 1.671 / 26.7 / 1337 Hz".
        LabelF0.Text = "F0: " & _dF0.ToString("0.000", CultureInfo.InvariantCulture) & " / " &
            (_dF0 * Math.Pow(2, ComboBoxRAMicroSteps.SelectedIndex + _nMinMicro)).ToString("0.0", CultureInfo.InvariantCulture) & " / " &
            (_dF0 * Val(TextBoxMaxSlewing.Text)).ToString("0", CultureInfo.InvariantCulture) & " Hz"
    End Sub

    ''' <summary>
    ''' The boxes of site Idx in the order of LOCSITE: name, zone, N/S, lat deg, lat min, W/E, lon deg, lon min, elevation.
    ''' </summary>
    Public Function SiteBoxes(ByVal Idx As Short) As Control()
        ' Any Idx other than 0, 1 or 2, including negative ones, falls to Case Else and gets the
        ' fourth site's boxes.
        Select Case Idx
            Case 0
                Return {TextBoxSite1Name, TextBoxSite1Zone, ComboBoxSite1Lat, TextBoxSite1LatDeg, TextBoxSite1LatMin, ComboBoxSite1Lon, TextBoxSite1LonDeg, TextBoxSite1LonMin, TextBoxSite1Elev}
            Case 1
                Return {TextBoxSite2Name, TextBoxSite2Zone, ComboBoxSite2Lat, TextBoxSite2LatDeg, TextBoxSite2LatMin, ComboBoxSite2Lon, TextBoxSite2LonDeg, TextBoxSite2LonMin, TextBoxSite2Elev}
            Case 2
                Return {TextBoxSite3Name, TextBoxSite3Zone, ComboBoxSite3Lat, TextBoxSite3LatDeg, TextBoxSite3LatMin, ComboBoxSite3Lon, TextBoxSite3LonDeg, TextBoxSite3LonMin, TextBoxSite3Elev}
            Case Else
                Return {TextBoxSite4Name, TextBoxSite4Zone, ComboBoxSite4Lat, TextBoxSite4LatDeg, TextBoxSite4LatMin, ComboBoxSite4Lon, TextBoxSite4LonDeg, TextBoxSite4LonMin, TextBoxSite4Elev}
        End Select
    End Function

    ''' <summary>
    ''' Site Idx as the page shows it, in the order of SiteBoxes; the combos give their SelectedIndex.
    ''' </summary>
    Public Function SitePageValues(ByVal Idx As Short) As String()
        ' Text boxes give their text as typed and combos give their index as a string, so a combo
        ' with nothing selected yields "-1".
        Return Array.ConvertAll(SiteBoxes(Idx), Function(oBox) If(TypeOf oBox Is ComboBox, CStr(CType(oBox, ComboBox).SelectedIndex), oBox.Text))
    End Function

    Public Sub UpdateSitePage()
        ' This reads _Sites(0) through _Sites(MAX_STATIONS), so _Sites must hold at least
        ' MAX_STATIONS + 1 entries. SiteBoxes sends every index from 3 up to the fourth site's
        ' boxes.
        For Idx As Short = 0 To MAX_STATIONS
            Dim oBox() As Control = SiteBoxes(Idx)
            With _Sites(Idx)
                oBox(0).Text = .sName
                oBox(1).Text = .Zone.ToString
                ' nNS and nWE go straight in as combo indexes (0 for N or W, 1 for S or E). A
                ' value outside the combo's items makes the SelectedIndex setter throw.
                CType(oBox(2), ComboBox).SelectedIndex = .nNS
                oBox(3).Text = .LatDeg.ToString
                oBox(4).Text = .LatMin.ToString
                CType(oBox(5), ComboBox).SelectedIndex = .nWE
                oBox(6).Text = .LonDeg.ToString
                oBox(7).Text = .LonMin.ToString
                oBox(8).Text = .Elev.ToString
            End With
        Next
        ComboBoxActivSite.SelectedIndex = _nSiteActive
    End Sub

    ''' <summary>
    ''' Sends sOut: the number of characters sent, -1 on failure.
    ''' </summary>
    Public Function FuncWriteCOM(ByVal oPort As SerialPort, ByVal sOut As String) As Short
        ' The command is logged before the write, even when the write then fails.
        DebugWrite("FuncWriteCOM: write '" + sOut + "'")
        Try
            ' Any exception from Write, such as a closed port or a write time-out, becomes a
            ' return value of -1 rather than being passed on.
            oPort.Write(sOut)
            ' CShort throws for a string longer than 32767 characters, and the Catch turns that
            ' into -1 as well.
            FuncWriteCOM = CShort(sOut.Length)
        Catch ex As Exception
            DebugWrite("FuncWriteCOM: Exception " + ex.Message)
            FuncWriteCOM = -1
        End Try
    End Function

    ''' <summary>
    ''' One reply, up to and with its '#', or what came before the port's read time-out.
    ''' </summary>
    Public Sub SubReadCOM(ByVal oPort As SerialPort, ByRef sIn As String)
        ' sIn is reset first, so a read that fails at once hands back "" rather than the caller's
        ' old value.
        sIn = ""
        Try
            Do
                ' ReadChar blocks until a character arrives or the port's ReadTimeout passes. The
                ' time-out exception ends the loop and leaves the partial reply in sIn.
                sIn += ChrW(oPort.ReadChar())
            Loop Until sIn.EndsWith("#")
        Catch ex As Exception
            DebugWrite("SubReadCOM: " + ex.Message)
        End Try
        DebugWrite("SubReadCOM: Read '" + sIn + "'")
    End Sub

    ''' <summary>
    ''' Connects ClientTcp to TextBoxIP's "host:port", with _nTimeOut for connecting and receiving.
    ''' </summary>
    Public Function ConnectIPNew() As Boolean
        ' Text without ":" or with a non-numeric port makes sAddress(1) or CInt throw inside the
        ' Try below, so the function returns False.
        Dim sAddress() As String = Split(TextBoxIP.Text, ":")
        ' Any previous client is closed before it is replaced, so each connect starts from a new
        ' socket.
        If Not ClientTcp Is Nothing Then ClientTcp.Close()
        ClientTcp = New TcpClient()
        ' _nTimeOut serves twice: as the receive time-out in milliseconds and as the longest wait
        ' for the connect.
        ClientTcp.ReceiveTimeout = _nTimeOut
        Try
            Return ClientTcp.ConnectAsync(sAddress(0), CInt(sAddress(1))).Wait(_nTimeOut) AndAlso ClientTcp.Connected
        Catch ex As Exception
            DebugWrite("ConnectIPNew: Exception " + ex.Message)
            Return False
        End Try
    End Function

    Private Sub ButtonConnectIP_Click(sender As Object, e As EventArgs) Handles ButtonConnectIP.Click
        DebugWrite("*** ConnectIP " + TextBoxIP.Text)
        ' _bQuit is cleared and the typed address is kept in _sURL before connecting, whether or
        ' not the connect succeeds.
        _bQuit = False
        _sURL = TextBoxIP.Text
        _bIPConnected = ConnectIPNew()
        If _bIPConnected Then
            ' The firmware is read only over a working connection; otherwise the label names the
            ' address that failed.
            Call ReadFirmware()
        Else
            LabelFirmware.Text = "no connection to " + TextBoxIP.Text
        End If
        ' UpdateButtons runs on both outcomes, so the buttons follow _bIPConnected.
        Call UpdateButtons()
    End Sub

    ''' <summary>
    ''' Sends the set command of a query that AskValue would send, with sValue times dFak (0: as it is),
    ''' and shows the progress. ':GXRX#' is set by ':SXRX,value#', ':%RR#' by ':$RR,value#', ':Gh#' by ':Shvalue#'.
    ''' </summary>
    Private Sub SetValue(ByVal sComV1 As String, ByVal sComV2 As String, ByVal sValue As String, Optional ByVal dFak As Double = 0)
        Dim sCom As String = sComV2
        ' The V2 query is used unless it is empty, or unless the mount is version 1 and a V1 query
        ' exists. Example: for (":GXE2#", ":GXRA#"), version 1 sends the set form of ":GXE2#" and
        ' version 2 that of ":GXRA#".
        If sComV2 = "" Or (sComV1 <> "" And _Version = 1) Then sCom = sComV1
        ' The value is scaled with invariant formatting: "720" times 1000 becomes "720000", and
        ' "-180" times -10 becomes "1800".
        If dFak <> 0 Then sValue = Math.Round(Val(sValue) * dFak, 6).ToString(CultureInfo.InvariantCulture)
        ' A "%" as the second character becomes "$", and anything else becomes "S". The characters
        ' between it and "#" follow, with a comma only for queries longer than four characters.
        ' Examples: ":GXRX#" with "800" gives ":SXRX,800#", and ":Gh#" with "-10" gives ":Sh-10#".
        sCom = ":" + If(Mid(sCom, 2, 1) = "%", "$", "S") + Mid(sCom, 3, sCom.Length - 3) + If(sCom.Length > 4, ",", "") + sValue + "#"
        FuncWriteData(sCom, False)
        ' The pause gives the mount time to answer before its reply is read.
        Wait(_WaitWriteReadms, True)
        ' A reply that does not start with "1" is only logged, and writing goes on with the next
        ' setting.
        If SLeft(FuncReadAllData(), 1) <> "1" Then DebugWrite("SetValue: not accepted " + sCom)
        ProgressUpdate(_nWriteProz, 2)
    End Sub

    ''' <summary>
    ''' Writes the dialog's settings to the mount: what GetAllData reads, under the same conditions.
    ''' </summary>
    Public Sub COMWriteData()
        Dim nFak As Double
        ' Nothing is written unless the serial port is open or an IP connection is up.
        If Not (MSComm.IsOpen Or _bIPConnected) Then Exit Sub
        DebugWrite("*** Write Data")
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        _nWriteProz = 0
        ProgressBarLoad.Visible = True
        LabelWhat2Do.Text = "Writing"
        LabelWhat2Do.Visible = True
        ' Over serial, input already waiting is read once before the first set command is sent.
        If MSComm.IsOpen Then FuncReadAllData()

        ' Each pair is (version 1 query, version 2 query), and SetValue picks one by _Version.
        SetValue(":GX92#", ":GXRX#", TextBoxMaxSlewing.Text)
        SetValue(":GX90#", ":GXR0#", TextBoxGuidingSpeed.Text)
        ' Version 1 reads Slow and Under Pol with the queries of Acceleration and Overhead, and
        ' disables their boxes: only the enabled boxes are written.
        If _Version = 2 Then SetValue(":GXE2#", ":GXR1#", TextBoxSpeedMin.Text)
        SetValue(":GXE2#", ":GXRA#", TextBoxAcceleration.Text)
        If _Version = 2 Then
            SetValue("", ":GXR2#", TextBoxSpeedMedium.Text)
            SetValue("", ":GXR3#", TextBoxSpeedMax.Text)
            SetValue("", ":GXRD#", CStr(ComboBoxSpeedDefault.SelectedIndex))
            SetValue("", ":GXAp#", If(ComboBoxPolarAlign.SelectedIndex = 0, "a", "t"))
        End If
        ' Commands that need newer firmware are sent only when GetTeenAstroVersionDouble reaches
        ' the version tested, so older firmware never receives them.
        If GetTeenAstroVersionDouble() >= 1.5 Then
            SetValue("", ":GXOI#", CStr(ComboBoxMountID.SelectedIndex))
            SetValue("", ":GXOA#", TextBoxMountName.Text)
        End If

        SetValue(":%RR#", ":GXMRR#", CStr(ComboBoxRARotation.SelectedIndex))
        SetValue(":%RD#", ":GXMRD#", CStr(ComboBoxDERotation.SelectedIndex))
        nFak = 1
        ' From 1.41 on, the gear ratios are sent multiplied by 1000; before that they are sent as
        ' typed.
        If GetTeenAstroVersionDouble() >= 1.41 Then nFak = 1000
        SetValue(":%GR#", ":GXMGR#", TextBoxRAGear.Text, nFak)
        SetValue(":%GD#", ":GXMGD#", TextBoxDEGear.Text, nFak)
        SetValue(":%SR#", ":GXMSR#", TextBoxRAStepsRot.Text)
        SetValue(":%SD#", ":GXMSD#", TextBoxDEStepsRot.Text)
        ' The microstep setting goes out as the exponent (combo index plus _nMinMicro), not as the
        ' count shown in the combo.
        SetValue(":%MR#", ":GXMMR#", CStr(ComboBoxRAMicroSteps.SelectedIndex + _nMinMicro))
        SetValue(":%MD#", ":GXMMD#", CStr(ComboBoxDEMicroSteps.SelectedIndex + _nMinMicro))
        SetValue(":%BR#", ":GXMBR#", TextBoxRABacklash.Text)
        SetValue(":%BD#", ":GXMBD#", TextBoxDEBacklash.Text)
        If GetTeenAstroVersionDouble() >= 1.417 Then
            SetValue("", ":GXMbR#", TextBoxRASpeedBacklash.Text)
            SetValue("", ":GXMbD#", TextBoxDESpeedBacklash.Text)
        End If
        ' Currents are sent times 0.1 for version 1 and as typed for version 2.
        nFak = 0.1
        If _Version = 2 Then nFak = 1
        SetValue(":%cR#", ":GXMcR#", TextBoxRALowCurrent.Text, nFak)
        SetValue(":%cD#", ":GXMcD#", TextBoxDELowCurrent.Text, nFak)
        SetValue(":%CR#", ":GXMCR#", TextBoxRAHighCurrent.Text, nFak)
        SetValue(":%CD#", ":GXMCD#", TextBoxDEHighCurrent.Text, nFak)
        If GetTeenAstroVersionDouble() >= 1.5 Then SetValue("", ":GXOS#", TextBoxSettleTime.Text)
        ' Encoder settings are sent only when encoders are enabled and the firmware is 1.52 or
        ' later.
        If _nEnableEncoders And GetTeenAstroVersionDouble() >= 1.52 Then
            SetValue("", ":GXEPR#", TextBoxEncoderRAPulse.Text)
            SetValue("", ":GXEPD#", TextBoxEncoderDEPulse.Text)
            SetValue("", ":GXErR#", CStr(ComboBoxEncoderRARotation.SelectedIndex))
            SetValue("", ":GXErD#", CStr(ComboBoxEncoderDERotation.SelectedIndex))
            SetValue("", ":GXEO#", CStr(ComboBoxEncoderSyncMode.SelectedIndex))
        End If

        SetValue(":Gh#", ":GXLH#", TextBoxLimitHorizon.Text)
        SetValue(":Go#", ":GXLO#", TextBoxLimitOverhead.Text)
        ' The past-meridian limits are sent times 4. The under-pole limit is sent times 10, and
        ' only for version 2.
        SetValue(":GXE9#", ":GXLE#", TextBoxPastMeridianEast.Text, 4)
        SetValue(":GXEA#", ":GXLW#", TextBoxPastMeridianWest.Text, 4)
        If _Version = 2 Then SetValue(":Go#", ":GXLU#", TextBoxLimitUnderPol.Text, 10)
        nFak = 10
        ' Before 1.418 the minimum axis limits use the factor -10, which flips their sign, while
        ' the maximum limits always use 10. Example: "-180" is sent as 1800 before 1.418 and as
        ' -1800 from 1.418 on.
        If GetTeenAstroVersionDouble() < 1.418 Then nFak = -10
        SetValue("", ":GXLA#", TextBoxMinAXIS1.Text, nFak)
        SetValue("", ":GXLB#", TextBoxMaxAXIS1.Text, 10)
        SetValue("", ":GXLC#", TextBoxMinAXIS2.Text, nFak)
        SetValue("", ":GXLD#", TextBoxMaxAXIS2.Text, 10)

        ' Sites can be changed only at the home position.
        If _nHome = 1 Then
            ' Sites 0 to 2 are written. Each ":Wn#" selects site n, so the set commands that
            ' follow apply to that site.
            For nSite As Short = 0 To 2
                Dim sSite() As String = SitePageValues(nSite)
                FuncWriteData(":W" + nSite.ToString + "#", False)
                ' Choose picks the name query by site (":GM#", ":GN#" or ":GO#"). Because the V2
                ' query is empty, SetValue always uses these V1 queries.
                SetValue(Choose(nSite + 1, ":GM#", ":GN#", ":GO#"), "", sSite(0))
                ' The latitude goes out as sign, two-digit degrees, "*", then two-digit minutes,
                ' so S 48 10 gives ":St-48*10#".
                SetValue(":Gt#", "", If(sSite(2) = "1", "-", "+") + Val(sSite(3)).ToString("00") + "*" + Val(sSite(4)).ToString("00"))
                ' The longitude gets a "-" only for index 1 (E) and uses three-digit degrees, so E
                ' 11 30 gives ":Sg-011*30#".
                SetValue(":Gg#", "", If(sSite(5) = "1", "-", "") + Val(sSite(6)).ToString("000") + "*" + Val(sSite(7)).ToString("00"))
                SetValue(":Ge#", "", sSite(8))
                SetValue(":GG#", "", sSite(1))
            Next
            ' After the loop, the site chosen in ComboBoxActivSite is selected again. This command
            ' is sent without reading a reply.
            FuncWriteData(":W" + ComboBoxActivSite.SelectedIndex.ToString + "#", False)
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' The progress bar stays visible for a short pause after the last command before it is
        ' hidden.
        Wait(300, True)
        ProgressBarLoad.Visible = False
        LabelWhat2Do.Visible = False
        Refresh()
    End Sub

    Private Sub ButtonCOMGetData_Click(sender As Object, e As EventArgs) Handles ButtonCOMGetData.Click
        GetAllData()
        ' The download time is taken only after GetAllData has returned.
        _DownloadDate = Now
    End Sub

    Private Sub ButtonSyncTime_Click(sender As Object, e As EventArgs) Handles ButtonSyncTime.Click
        ' A single Now feeds both commands, so the date and the time come from the same instant.
        Dim dNow As Date = Now
        ' Through SetValue this sends ":SC" with "MM/dd/yy", then ":SL" with "HH:mm:ss". The
        ' invariant culture keeps "/" and ":" in any locale.
        SetValue(":GC#", "", dNow.ToString("MM/dd/yy", CultureInfo.InvariantCulture))
        SetValue(":GL#", "", dNow.ToString("HH:mm:ss", CultureInfo.InvariantCulture))
    End Sub

    ''' <summary>
    ''' The connect buttons follow what is typed into the port and IP boxes.
    ''' </summary>
    Private Sub TextBoxIP_TextChanged(sender As Object, e As EventArgs) Handles TextBoxIP.TextChanged, ComboBoxPort.TextChanged
        UpdateDialog()
    End Sub

    Private Sub ButtonCOMRefresh_Click(sender As Object, e As EventArgs) Handles ButtonCOMRefresh.Click
        Search_COMPorts(False)
    End Sub

    Private Sub TimerStart_Tick(sender As Object, e As EventArgs) Handles TimerStart.Tick
        ' The timer is stopped first, so the start-up search runs only once.
        TimerStart.Enabled = False
        Search_COMPorts(True)
    End Sub

    ''' <summary>
    ''' Ends a port search that takes too long.
    ''' </summary>
    Private Sub TimerComPort_Tick(sender As Object, e As EventArgs) Handles TimerComPort.Tick
        ' The timer is disabled first, so each start of the timer ends at most one search.
        TimerComPort.Enabled = False
        _bDoComPort = False
    End Sub

End Class
