' Reads a mount controller's configuration over an open serial port or a TCP socket and loads it
' into the dialog's controls and fields. The read helpers pick the transport, with serial taking
' precedence over TCP, and reconnect the socket when it has dropped. The Ask helpers choose
' between a protocol-version-1 command and a version-2 command, send it through FuncWriteData and
' convert the reply. GetAllData runs the whole load in a fixed order: status first, because
' GetStatus sets the home, encoder and motor flags that later steps test. Then come speeds, mount,
' motors, encoders, limits and, only when the mount is at home, sites, with the progress bar
' advancing and _bQuit checked between groups.
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.Net.Sockets
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Threading

Partial Public Class DialogTeenAstro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the number of bytes read and places the decoded text in sIn. On any exception inside
    ''' the Try block, sIn becomes empty and the result is -1. A return of 0 means the peer closed
    ''' the stream, since NetworkStream.Read returns 0 only at end of stream.
    ''' </summary>
    Public Function FuncReadIp(ByRef sIn As String) As Int16
        If Not ClientTcp.Connected Then
            ConnectIPNew()
        End If
        ' In VB, New Byte(n) creates n+1 elements, so the buffer is one byte larger than the most
        ' that Read is asked for.
        Dim buf1() As Byte = New Byte(ClientTcp.ReceiveBufferSize) {}
        Dim len As Short
        Try
            Dim stream As NetworkStream = ClientTcp.GetStream()
            len = stream.Read(buf1, 0, ClientTcp.ReceiveBufferSize)
            sIn = Byte2String(buf1, len)
            DebugWrite("FuncReadIp: Read '" & sIn & "'")
        Catch e As Exception
            DebugWrite("FuncReadIp: Exception " & e.Message)
            sIn = ""
            len = -1
        End Try
        Return len
    End Function
    ''' <summary>
    ''' Drains whatever is waiting without sending a command. Over serial it returns only what is
    ''' already buffered. Over TCP it returns the result of one FuncReadIp call. With no connection
    ''' it returns an empty string.
    ''' </summary>
    Public Function FuncReadAllData() As String
        Dim buf0 As String
        If MSComm.IsOpen Then
            ' Mono's ReadExisting times out instead of returning "" when nothing is there.
            buf0 = ""
            If MSComm.BytesToRead > 0 Then buf0 = MSComm.ReadExisting()
            Return buf0
        Else
            If _bIPConnected Then
                ' Static keeps this value between calls. FuncReadIp assigns it through ByRef
                ' before it is returned, with either the text read or an empty string after an
                ' exception, so the initial spaces never reach the caller.
                Static lastbuff As String = "                                                                            "
                If Not ClientTcp.Connected Then
                    _bIPConnected = ConnectIPNew()
                End If
                FuncReadIp(lastbuff)
                Return lastbuff
            Else
                Return ""
            End If
        End If
    End Function
    ''' <summary>
    ''' Reads one reply into sIn. If neither transport is connected, sIn is left exactly as the
    ''' caller passed it.
    ''' </summary>
    Public Sub FuncReadData(ByRef sIn As String)
        If MSComm.IsOpen Then
            SubReadCOM(MSComm, sIn)
            Exit Sub
        End If
        If _bIPConnected Then
            If Not ClientTcp.Connected Then
                _bIPConnected = ConnectIPNew()
            End If
            FuncReadIp(sIn)
        End If
    End Sub

    ''' <summary>
    ''' Command choice: if the version-2 command is empty, the version-1 command is sent; if the
    ''' version-1 command is empty, the version-2 command is sent; otherwise _Version decides, with
    ''' 1 selecting the first and any other value the second. The reply is read separately after a
    ''' fixed wait, and its last character is dropped, so "Mount1#" becomes "Mount1". An empty reply
    ''' clears sTxt.
    ''' </summary>
    Public Sub AskText(ByVal sComV1 As String, ByVal sComV2 As String, ByRef sTxt As String)
        Dim sOut As String = ""
        If sComV2 = "" Then
            FuncWriteData(sComV1, False)
        ElseIf sComV1 = "" Then
            FuncWriteData(sComV2, False)
        Else
            If _Version = 1 Then
                FuncWriteData(sComV1, False)
            Else
                FuncWriteData(sComV2, False)
            End If
        End If
        Wait(_WaitWriteReadms, True)
        FuncReadData(sOut)
        sTxt = ""
        If sOut <> "" Then
            sTxt = SLeft(sOut, sOut.Length - 1)
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Uses the same command choice as AskText, but FuncWriteData returns the reply itself. Val
    ''' parses only the leading number, so "12.5#" gives 12.5. An empty reply leaves sTxt unchanged.
    ''' ToString follows the current culture, which is why GetAllData later replaces commas in some
    ''' boxes.
    ''' </summary>
    Public Sub AskValue(ByVal sComV1 As String, ByVal sComV2 As String, ByRef sTxt As String)
        Dim sOut As String = ""
        If sComV2 = "" Then
            sOut = FuncWriteData(sComV1, True)
        ElseIf sComV1 = "" Then
            sOut = FuncWriteData(sComV2, True)
        Else
            If _Version = 1 Then
                sOut = FuncWriteData(sComV1, True)
            Else
                sOut = FuncWriteData(sComV2, True)
            End If
        End If
        If sOut <> "" Then
            sTxt = Val(sOut).ToString()
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same as the text overload, but multiplies the parsed number by dFak before formatting. For
    ''' example, a reply of "60#" with dFak 0.25 gives "15".
    ''' </summary>
    Public Sub AskValue(ByVal sComV1 As String, ByVal sComV2 As String, ByRef sTxt As String, ByVal dFak As Double)
        Dim sOut As String = ""
        If sComV2 = "" Then
            sOut = FuncWriteData(sComV1, True)
        ElseIf sComV1 = "" Then
            sOut = FuncWriteData(sComV2, True)
        Else
            If _Version = 1 Then
                sOut = FuncWriteData(sComV1, True)
            Else
                sOut = FuncWriteData(sComV2, True)
            End If
        End If
        If sOut <> "" Then
            sTxt = (Val(sOut) * dFak).ToString
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' CShort rounds to the nearest even integer on a tie, so a reply of "2.5#" gives 2. A value
    ''' outside the Short range throws OverflowException. An empty reply leaves nVal unchanged.
    ''' </summary>
    Public Sub AskValue(ByVal sComV1 As String, ByVal sComV2 As String, ByRef nVal As Short)
        Dim sOut As String = ""
        If sComV2 = "" Then
            sOut = FuncWriteData(sComV1, True)
        ElseIf sComV1 = "" Then
            sOut = FuncWriteData(sComV2, True)
        Else
            If _Version = 1 Then
                sOut = FuncWriteData(sComV1, True)
            Else
                sOut = FuncWriteData(sComV2, True)
            End If
        End If
        If sOut <> "" Then
            nVal = CShort(Val(sOut))
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows the current value, then advances nProz for the next call. Clamping to Maximum keeps
    ''' the next assignment to Value within range, because a larger value makes ProgressBar throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub ProgressUpdate(ByRef nProz As Short, ByVal nProzStep As Short)
        ProgressBarLoad.Value = nProz
        nProz += nProzStep
        If (nProz > ProgressBarLoad.Maximum) Then
            nProz = ProgressBarLoad.Maximum
        End If
        Me.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Decodes the status reply by 1-based character position. Position 3 'P' marks parked and 4
    ''' 'H' marks home. For version 2, position 11 'c' or '1' marks corrected tracking and position
    ''' 12 '1' marks star alignment. Position 13 'E', 'K', 'A' or 'k' gives mount type 1 to 4.
    ''' _nHome and _nMountType are reset on each call, but _nIsParked and _nhasStarAlignment are
    ''' only ever set to 1 here.
    ''' </summary>
    Public Function GetStatus() As String
        Dim sOut As String = "................"   'GU Return: nHPnmZxb#
        Dim sTmp As String = ""
        DebugWrite("*** GetStatus:")
        _nMountType = 0
        If _Version = 1 Then
            sOut = FuncWriteData(":GU#", True)
        Else
            sOut = FuncWriteData(":GXI#", True)
        End If
        _nHome = 0
        If Mid(sOut, 3, 1) = "P" Then _nIsParked = 1
        If Mid(sOut, 4, 1) = "H" Then _nHome = 1
        If _Version = 2 Then         'EQ Mode nHPnmZc12345E#      x 1 E #
            If Mid(sOut, 11, 1) = "c" Or Mid(sOut, 11, 1) = "1" Then _nCorrectTracking = 1 Else _nCorrectTracking = 0
            If Mid(sOut, 12, 1) = "1" Then _nhasStarAlignment = 1
        End If
        If Mid(sOut, 13, 1) = "E" Then _nMountType = 1
        If Mid(sOut, 13, 1) = "K" Then _nMountType = 2
        If Mid(sOut, 13, 1) = "A" Then _nMountType = 3
        If Mid(sOut, 13, 1) = "k" Then _nMountType = 4
        ' Mid returns an empty string past the end of the text, so both comparisons are harmless
        ' on a short reply even though And evaluates both sides.
        If sOut.Length > 17 And Mid(sOut, 18, 1) = "#" Then
            Dim b As Short
            ' Character 17 is read as a bit field offset from 'A' (65). For example, 'I' gives 8,
            ' so motors are on and encoders off, while 'J' gives 9, so both are on.
            b = Asc(Mid(sOut, 17, 1)) - 65
            _nEnableMotors = 0
            _nEnableEncoders = 0
            If (b And 8) = 8 Then _nEnableMotors = 1
            If (b And 1) = 1 Then _nEnableEncoders = 1
        End If
        GetStatus = sOut
        ' The date and time are fetched only for the debug log below.
        sTmp = FuncWriteData(":GC#", True)
        sTmp = sTmp & FuncWriteData(":GL#", True)
        sTmp = sTmp.Replace("#", " ")
        DebugWrite("    Result: " & sOut)
        DebugWrite("      Home        = " & _nHome.ToString)
        DebugWrite("      Parked      = " & _nIsParked.ToString)
        DebugWrite("      Star Alignm = " & _nhasStarAlignment.ToString)
        DebugWrite("      Corr Track  = " & _nCorrectTracking.ToString)
        DebugWrite("      MountType   = " & _nMountType.ToString)
        DebugWrite("      Motors      = " & _nEnableMotors.ToString)
        DebugWrite("      Encoders    = " & _nEnableEncoders.ToString)
        DebugWrite("      Version     = " & CStr(GetTeenAstroVersionDouble()))
        DebugWrite("      Date-Time   = " & sTmp)
        ComboBoxCorrectTracking.SelectedIndex = _nCorrectTracking
        If _nHome <> 0 Then
            LabelOnlyAtHome.Visible = False
        Else
            LabelOnlyAtHome.Visible = True
        End If
        ' An unrecognised mount letter leaves type 0, so the combo box and _nMountTypeActual keep
        ' their previous values. Combo box indexes are one less than the type.
        If _nMountType > 0 Then
            ComboBoxMountType.SelectedIndex = _nMountType - 1
            _nMountTypeActual = _nMountType
        End If
    End Function

    Public Sub GetAllData()
        Dim Buff As String = ""
        Dim nProz As Short
        Dim nProzStep = 6
        nProz = 0

        If MSComm.IsOpen Or _bIPConnected Then
            If MSComm.IsOpen Then DebugWrite("*** Connected to Port " & MSComm.PortName)
            If _bIPConnected Then
                DebugWrite("*** Connected to IP " & _sURL)
                DebugWrite("*** Using Timeout " & _nTimeOut.ToString & " msec")
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ProgressBarLoad.Visible = True
            ProgressBarLoad.Value = nProz
            LabelWhat2Do.Text = "Loading"
            LabelWhat2Do.Visible = True
            '----------------- Get Data ------------------------
            nProz += nProzStep
            ClearAllData(_nHome)
            ' Bytes already waiting on the serial port are read and then overwritten in Buff, so
            ' they cannot be taken as the reply to the first query.
            If MSComm.IsOpen Then Buff = FuncReadAllData()
            Wait(100, True)
            '   Get more Status
            ProgressUpdate(nProz, nProzStep)
            ' Each _bQuit check returns at once, skipping the comma normalisation and interface
            ' reset at the end of the method.
            If _bQuit Then Exit Sub
            GetStatus()

            '   Get Speed & Acceleration
            DebugWrite("*** Get Speed & Acceleration:")
            TabControl_Pages.SelectedTab = TabSpeed_Acceleration
            Refresh()
            ' Passing a control's Text property ByRef makes VB copy the parsed value back into the
            ' property after the call.
            AskValue(":GX92#", ":GXRX#", TextBoxMaxSlewing.Text)
            AskValue(":GX90#", ":GXR0#", TextBoxGuidingSpeed.Text)
            AskValue(":GXE2#", ":GXR1#", TextBoxSpeedMin.Text)
            ProgressBarLoad.Value = nProz
            nProz += nProzStep
            AskValue(":GXE2#", ":GXRA#", TextBoxAcceleration.Text)

            If _Version = 2 Then
                AskValue("", ":GXR2#", TextBoxSpeedMedium.Text)
                AskValue("", ":GXR3#", TextBoxSpeedMax.Text)
                AskValue("", ":GXRD#", _nSpeedDefault)
                ' Capped at 4 before being used as a combo box index.
                If _nSpeedDefault > 4 Then _nSpeedDefault = 4
                ComboBoxSpeedDefault.SelectedIndex = _nSpeedDefault
                Buff = FuncWriteData(":GXAp#", True)
                If Buff <> "" Then
                    ' Any reply other than "a#" or "t#" leaves _nPolarAlignment at its previous
                    ' value.
                    If Buff = "a#" Then _nPolarAlignment = 0
                    If Buff = "t#" Then _nPolarAlignment = 1
                    ComboBoxPolarAlign.SelectedIndex = _nPolarAlignment
                End If
            End If
            If GetTeenAstroVersionDouble() >= 1.5 Then
                ComboBoxEnableMotors.SelectedIndex = _nEnableMotors
                ComboBoxEnableEncoders.SelectedIndex = _nEnableEncoders
            End If
            '   Get Mount
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            DebugWrite("*** Get Mount:")
            TabControl_Pages.SelectedTab = TabMotors
            Refresh()
            If GetTeenAstroVersionDouble() >= 1.5 Then
                ' Buff still holds the earlier polar-alignment reply, and AskValue leaves it
                ' unchanged on an empty reply. Val of text such as "a#" is 0, so the mount ID
                ' would then be 0.
                AskValue("", ":GXOI#", Buff)
                _nMountID = CShort(Val(Buff))
                AskText("", ":GXOA#", TextBoxMountName.Text)
                AskText("", ":GXOB#", _sMountName(0))
                AskText("", ":GXOC#", _sMountName(1))
                ComboBoxMountID.Items.Clear()
                ComboBoxMountID.Items.Add(_sMountName(0))
                ComboBoxMountID.Items.Add(_sMountName(1))
                ' The mount ID is used directly as an index into the two names just added, so only
                ' 0 or 1 selects an entry.
                ComboBoxMountID.SelectedIndex = _nMountID
            End If
            '   Get Motors
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            DebugWrite("*** Get Motors:")
            Dim nFak As Double = 1.0
            AskValue(":%RR#", ":GXMRR#", _nRARotation)
            ComboBoxRARotation.SelectedIndex = _nRARotation
            AskValue(":%RD#", ":GXMRD#", _nDERotation)
            ComboBoxDERotation.SelectedIndex = _nDERotation
            ' From version 1.41, gear values are scaled by 0.001, so a reply of "36000#" shows as
            ' 36.
            If GetTeenAstroVersionDouble() >= 1.41 Then nFak = 0.001
            AskValue(":%GR#", ":GXMGR#", TextBoxRAGear.Text, nFak)
            AskValue(":%GD#", ":GXMGD#", TextBoxDEGear.Text, nFak)

            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            AskValue(":%SR#", ":GXMSR#", TextBoxRAStepsRot.Text)
            AskValue(":%SD#", ":GXMSD#", TextBoxDEStepsRot.Text)
            AskValue(":%MR#", ":GXMMR#", _nRAMicroSteps)
            ' Microstep combo box entries start at _nMinMicro, so the index is the reply minus
            ' that offset.
            ComboBoxRAMicroSteps.SelectedIndex = _nRAMicroSteps - _nMinMicro
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            AskValue(":%MD#", ":GXMMD#", _nDEMicroSteps)
            ComboBoxDEMicroSteps.SelectedIndex = _nDEMicroSteps - _nMinMicro
            AskValue(":%BR#", ":GXMBR#", TextBoxRABacklash.Text)
            AskValue(":%BD#", ":GXMBD#", TextBoxDEBacklash.Text)
            If GetTeenAstroVersionDouble() >= 1.417 Then
                AskValue("", ":GXMbR#", TextBoxRASpeedBacklash.Text)
                AskValue("", ":GXMbD#", TextBoxDESpeedBacklash.Text)
            End If
            ' Current values are multiplied by 10 for version 1 and shown as received for version
            ' 2. For example, "8#" shows as 80 on version 1.
            nFak = 10.0
            If _Version = 2 Then nFak = 1.0
            AskValue(":%cR#", ":GXMcR#", TextBoxRALowCurrent.Text, nFak)
            AskValue(":%cD#", ":GXMcD#", TextBoxDELowCurrent.Text, nFak)
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            AskValue(":%CR#", ":GXMCR#", TextBoxRAHighCurrent.Text, nFak)
            AskValue(":%CD#", ":GXMCD#", TextBoxDEHighCurrent.Text, nFak)
            If GetTeenAstroVersionDouble() >= 1.5 Then
                AskValue("", ":GXOS#", TextBoxSettleTime.Text)
            Else
                TextBoxSettleTime.Text = "0"
                _nSettleTime = 0
            End If
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            '   Get Encoder
            If _nEnableEncoders And GetTeenAstroVersionDouble() >= 1.52 Then
                DebugWrite("*** Get Encoder:")
                TabEncoder.Visible = True
                TabControl_Pages.SelectedTab = TabEncoder
                LabelNoEncoder.Visible = False
                AskValue("", ":GXEPR#", TextBoxEncoderRAPulse.Text)
                AskValue("", ":GXEPD#", TextBoxEncoderDEPulse.Text)
                AskValue("", ":GXErR#", _nEncRARotation)
                ComboBoxEncoderRARotation.SelectedIndex = _nEncRARotation
                AskValue("", ":GXErD#", _nEncDERotation)
                ComboBoxEncoderDERotation.SelectedIndex = _nEncDERotation
                AskValue("", ":GXEO#", _nEncSyncMode)
                ComboBoxEncoderSyncMode.SelectedIndex = _nEncSyncMode
            Else
                TabEncoder.Visible = False
                LabelNoEncoder.Visible = True
            End If
            '   Get Limits
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            DebugWrite("*** Get Limits:")
            TabControl_Pages.SelectedTab = TabLimits
            Refresh()
            AskValue(":Gh#", ":GXLH#", TextBoxLimitHorizon.Text)
            AskValue(":Go#", ":GXLO#", TextBoxLimitOverhead.Text)
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            AskValue(":GXE9#", ":GXLE#", TextBoxPastMeridianEast.Text, 0.25)
            AskValue(":GXEA#", ":GXLW#", TextBoxPastMeridianWest.Text, 0.25)
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            ' For version 1 this sends ":Go#", the same command as the overhead limit above,
            ' scaled by 0.1.
            AskValue(":Go#", ":GXLU#", TextBoxLimitUnderPol.Text, 0.1)
            ProgressUpdate(nProz, nProzStep)
            If _bQuit Then Exit Sub
            If (GetTeenAstroVersionDouble() >= 1.418) Then
                'Stand Alone Mirror was inversed before V1.4.17, now correct
                AskValue("", ":GXLA#", TextBoxMinAXIS1.Text, 0.1)
                AskValue("", ":GXLB#", TextBoxMaxAXIS1.Text, 0.1)
                AskValue("", ":GXLC#", TextBoxMinAXIS2.Text, 0.1)
                AskValue("", ":GXLD#", TextBoxMaxAXIS2.Text, 0.1)
            Else
                'Stand Alone Mirror was inversed before V1.4.17 
                AskValue("", ":GXLA#", TextBoxMinAXIS1.Text, -0.1)
                AskValue("", ":GXLB#", TextBoxMaxAXIS1.Text, 0.1)
                AskValue("", ":GXLC#", TextBoxMinAXIS2.Text, -0.1)
                AskValue("", ":GXLD#", TextBoxMaxAXIS2.Text, 0.1)
            End If
            ' With the version-2 command empty, ":W?#" is sent on every version. The reply records
            ' the active site so it can be restored after the site loop.
            AskValue(":W?#", "", _nSiteActive)
            '   Get Site
            If _nHome = 1 Then
                DebugWrite("*** Get Sites:")
                TabControl_Pages.SelectedTab = TabSite
                Refresh()
                ' Only sites 0 to 2 are read here, although GetAllDataSite also handles index 3.
                For nLoop As Short = 0 To 2
                    GetAllDataSite(nLoop)
                    ProgressUpdate(nProz, nProzStep)
                    If _bQuit Then Exit Sub
                Next
                ' GetAllDataSite selects each site in turn, so the site reported earlier by ":W?#"
                ' is selected again afterwards.
                FuncWriteData(":W" + _nSiteActive.ToString + "#", False)
                UpdateSitePage()
                ProgressUpdate(nProz, nProzStep)
                If _bQuit Then Exit Sub
            End If
        End If
        ' Values formatted in a culture that uses a decimal comma are converted to a point in
        ' these four boxes.
        TextBoxGuidingSpeed.Text = TextBoxGuidingSpeed.Text.Replace(",", ".")
        TextBoxSpeedMin.Text = TextBoxSpeedMin.Text.Replace(",", ".")
        TextBoxSpeedMedium.Text = TextBoxSpeedMedium.Text.Replace(",", ".")
        TextBoxSpeedMax.Text = TextBoxSpeedMax.Text.Replace(",", ".")
        UpdateF0()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        TabControl_Pages.SelectedTab = TabSpeed_Acceleration
        Wait(300, True)
        ProgressBarLoad.Visible = False
        LabelWhat2Do.Visible = False
        Refresh()
    End Sub

    ''' <summary>
    ''' Left-pads with zeros to FormLen characters. Str puts a leading space before a non-negative
    ''' number, and Trim removes it. For example, Value 7 with FormLen 3 gives "7", then two zeros
    ''' are prepended to make "007". The zero source has 14 characters, so at most 14 are added.
    ''' </summary>
    Public Function FormatInt0(ByRef Value As Integer, ByRef FormLen As Short) As String
        Dim s As String
        s = Trim(Str(Value))
        If Len(s) < FormLen Then
            s = SLeft("00000000000000", FormLen - Len(s)) & s
        End If
        Return s
    End Function


    Private Sub GetAllNewSettings()
    End Sub


    ''' <summary>
    ''' Selects site Idx with ":W&lt;Idx&gt;#", sends the name command for that index, then queries
    ''' latitude, longitude, elevation and time zone for the selected site. Each reply is read with
    ''' FuncReadData. An empty reply leaves that part of _Sites(Idx) unchanged, and buff keeps the
    ''' previous reply when nothing is read.
    ''' </summary>
    Private Sub GetAllDataSite(ByVal Idx As Short)
        Dim buff As String = ""
        Dim D1 As Short, D2 As Short

        FuncWriteData(":W" & Idx.ToString & "#", False)
        Select Case Idx
            Case 0
                FuncWriteData(":GM#", False)
            Case 1
                FuncWriteData(":GN#", False)
            Case 2
                FuncWriteData(":GO#", False)
            Case 3
                FuncWriteData(":GP#", False)
        End Select
        FuncReadData(buff)
        If buff <> "" Then
            buff = buff.Replace("#", "")
            _Sites(Idx).sName = buff
        End If

        FuncWriteData(":Gt#", False)
        FuncReadData(buff)
        If buff <> "" Then
            D1 = Val(buff)
            ' Degrees come from the number before '*' and minutes from the text after it. For
            ' example, "-33*52#" gives D1 -33 and D2 52, then nNS 1 and D1 33. Without a '*',
            ' InStr returns 0, so Mid reads the whole string and D2 equals D1.
            D2 = Val(Mid(buff, InStr(buff, "*") + 1))
            _Sites(Idx).nNS = 0
            ' The hemisphere is taken from the text rather than the number, so "-00*30#" still
            ' sets nNS to 1 even though Val gives 0 degrees.
            If SLeft(buff, 1) = "-" Then
                _Sites(Idx).nNS = 1
                D1 = -D1
            End If
            _Sites(Idx).LatDeg = D1
            _Sites(Idx).LatMin = D2
        End If

        FuncWriteData(":Gg#", False)
        FuncReadData(buff)
        If buff <> "" Then
            D1 = Val(buff)
            D2 = Val(Mid(buff, InStr(buff, "*") + 1))
            _Sites(Idx).nWE = 0
            If SLeft(buff, 1) = "-" Then
                _Sites(Idx).nWE = 1
                D1 = -D1
            End If
            _Sites(Idx).LonDeg = D1
            _Sites(Idx).LonMin = D2
        End If

        FuncWriteData(":Ge#", False)
        FuncReadData(buff)
        If buff <> "" Then
            ' Val reads the leading number, and the '#' terminator stops parsing.
            _Sites(Idx).Elev = Val(buff)
        End If
        AskValue(":GG#", "", _Sites(Idx).Zone)
    End Sub
End Class
