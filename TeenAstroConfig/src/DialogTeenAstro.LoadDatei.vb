' Loads a saved key=value configuration file into the dialog's controls and private fields, then
' refreshes the views that depend on them. LoadDatei reads one line at a time and splits it at the
' first "=". The bWhatToDo mode picks which groups of keys are applied, and any key not in the
' file keeps its current value. Controls that need values from several lines are filled only after
' the file is closed. YesNo maps a number to "n" or "y", and the write button hands off to
' COMWriteData.
Partial Public Class DialogTeenAstro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FileName is ByRef so the caller can see it cleared when the file is missing.
    ''' </summary>
    Public Sub LoadDatei(ByRef FileName As String, ByVal bWhatToDo As Short)
        'bWhatToDo: 0=LoadAll,1=SiteOnly;2=MountOnly

        If System.IO.File.Exists(FileName) = False Then
            ' Clearing the name and leaving at once means no control is reset and the site page is
            ' not refreshed.
            FileName = ""
            Exit Sub
        End If

        Dim FileReader As System.IO.StreamReader

        ' The Try/Finally below closes the reader even when a line throws, for example through
        ' CDate, a bad numeric conversion or a short Site entry. The exception still reaches the
        ' caller.
        FileReader = New System.IO.StreamReader(FileName)
        Try

        Dim StringAusgabe As String
        Dim Eingabe() As String

        ' Only these values are reset on a full load. Every other control keeps its previous
        ' content unless the file names its key.
        If bWhatToDo = 0 Then
            _nMountType = 1 ' default EQ stepper
            TextBoxSpeedMin.Text = ""
            TextBoxSpeedMedium.Text = ""
            TextBoxSpeedMax.Text = ""
            TextBoxLimitUnderPol.Text = ""
            LabelFirmware.Text = "Firmware?"
            ' Starts at 1 and is raised to 2 only by a Firmware line that passes the year test
            ' below.
            _Version = 1
            _DownloadDate = _DateNULL
            TextBoxKommentar.Text = ""
            LabelNoEncoder.Visible = True
        End If
        ' The body runs at least once before EndOfStream is checked. For an empty file, ReadLine
        ' gives Nothing, Split yields a single empty key, and nothing matches.
        Do
            StringAusgabe = FileReader.ReadLine
            ' All after the first "=" is the value. A line with no "=" gives a one-element array,
            ' which is safe until a matching key reads Eingabe(1).
            Eingabe = Split(StringAusgabe, "=", 2)

            If bWhatToDo = 0 Then 'load main
                If (Eingabe(0) = "Firmware") AndAlso (Eingabe(1) <> "") Then
                    LabelFirmware.Text = Eingabe(1)
                    _StrVersion = ""
                    ' The Val of what SRight returns must reach 2020. Val stops at the first
                    ' non-numeric character, so text that is not a number gives 0 and leaves
                    ' _Version unchanged.
                    If Val(SRight(Eingabe(1), 4)) >= 2020 Then _Version = 2
                    ' The prefix is 12 characters long, so Mid from position 13 keeps the text
                    ' after "V". Cutting at the first comma keeps only the version token:
                    ' "TeenAstro, V1.2b, x" gives "1.2b".
                    If (SLeft(Eingabe(1), 12) = "TeenAstro, V") Then
                        _StrVersion = Mid(Eingabe(1), 13)
                        Dim Eingabe2() As String
                        Eingabe2 = Split(_StrVersion, ",")
                        _StrVersion = Eingabe2(0)
                    End If
                End If
                If (Eingabe(0) = "Date") AndAlso (Eingabe(1) <> "") Then
                    ' CDate follows the current culture's date format. A value it cannot parse
                    ' throws and ends the load.
                    _DownloadDate = CDate(Eingabe(1))
                End If
                If Eingabe(0) = "MaxSlew" Then TextBoxMaxSlewing.Text = Eingabe(1)
                If Eingabe(0) = "GuidingSpeed" Then TextBoxGuidingSpeed.Text = Eingabe(1)
                If Eingabe(0) = "Acceleration" Then TextBoxAcceleration.Text = Eingabe(1)
                If Eingabe(0) = "SpeedMin" Then TextBoxSpeedMin.Text = Eingabe(1)
                If Eingabe(0) = "SpeedMedium" Then TextBoxSpeedMedium.Text = Eingabe(1)
                If Eingabe(0) = "SpeedMax" Then TextBoxSpeedMax.Text = Eingabe(1)
                If Eingabe(0) = "SpeedDefault" Then
                    ' Unlike Val, this implicit string-to-number conversion throws on text that is
                    ' not numeric.
                    _nSpeedDefault = Eingabe(1)
                    ComboBoxSpeedDefault.SelectedIndex = _nSpeedDefault
                End If
                If Eingabe(0) = "CorrectTracking" Then
                    _nCorrectTracking = Eingabe(1)
                    ComboBoxCorrectTracking.SelectedIndex = _nCorrectTracking
                End If
                If Eingabe(0) = "PolarAlignment" Then
                    _nPolarAlignment = Eingabe(1)
                    ComboBoxPolarAlign.SelectedIndex = _nPolarAlignment
                End If
                ' "And" does not short-circuit, so GetTeenAstroVersionDouble is called for every
                ' line, whatever its key.
                If Eingabe(0) = "EnableMotors" And GetTeenAstroVersionDouble() >= 1.5 Then
                    _nEnableMotors = Val(Eingabe(1))
                    ComboBoxEnableMotors.SelectedIndex = _nEnableMotors
                End If
                If Eingabe(0) = "EnableEncoders" And GetTeenAstroVersionDouble() >= 1.5 Then
                    _nEnableEncoders = Val(Eingabe(1))
                    ComboBoxEnableEncoders.SelectedIndex = _nEnableEncoders
                    ' Any nonzero value hides the no-encoder label.
                    If _nEnableEncoders Then LabelNoEncoder.Visible = False Else LabelNoEncoder.Visible = True
                End If

                If Eingabe(0) = "MountID" And GetTeenAstroVersionDouble() >= 1.5 Then
                    _nMountID = Val(Eingabe(1))
                    ' This index is applied against the combo's current items. The list is rebuilt
                    ' from the two mount names after the loop and selected again there.
                    ComboBoxMountID.SelectedIndex = _nMountID
                End If

                If Eingabe(0) = "MountName0" And GetTeenAstroVersionDouble() >= 1.5 Then
                    _sMountName(0) = Eingabe(1)
                End If

                If Eingabe(0) = "MountName1" And GetTeenAstroVersionDouble() >= 1.5 Then
                    _sMountName(1) = Eingabe(1)
                End If

                If (Eingabe(0) = "SettleTime") And GetTeenAstroVersionDouble() >= 1.5 Then
                    _nSettleTime = Val(Eingabe(1))
                    TextBoxSettleTime.Text = _nSettleTime.ToString
                End If

            End If

            If bWhatToDo = 0 Or bWhatToDo = 2 Then
                If Eingabe(0) = "RARotation" Then
                    _nRARotation = Val(Eingabe(1))
                    ComboBoxRARotation.SelectedIndex = _nRARotation
                End If
                If Eingabe(0) = "RAGear" Then
                    TextBoxRAGear.Text = Eingabe(1)
                End If
                If Eingabe(0) = "RASteps" Then
                    TextBoxRAStepsRot.Text = Eingabe(1)
                End If
                If Eingabe(0) = "RAMicroSteps" Then
                    _nRAMicroSteps = Val(Eingabe(1))
                    ' Values above 8 are capped at 8. The combo index is offset by _nMinMicro, so
                    ' a stored value of 6 selects index 6 minus _nMinMicro.
                    If (_nRAMicroSteps > 8) Then _nRAMicroSteps = 8
                    ComboBoxRAMicroSteps.SelectedIndex = (_nRAMicroSteps - _nMinMicro)
                End If
                If Eingabe(0) = "RABacklash" Then
                    TextBoxRABacklash.Text = Eingabe(1)
                End If
                If Eingabe(0) = "RASpeedBacklash" Then
                    TextBoxRASpeedBacklash.Text = Eingabe(1)
                End If
                If Eingabe(0) = "RALowCurrent" Then
                    TextBoxRALowCurrent.Text = Eingabe(1)
                End If
                If Eingabe(0) = "RAHighCurrent" Then
                    TextBoxRAHighCurrent.Text = Eingabe(1)
                End If

                If Eingabe(0) = "DERotation" Then
                    _nDERotation = Val(Eingabe(1))
                    ComboBoxDERotation.SelectedIndex = _nDERotation
                End If
                If Eingabe(0) = "DEGear" Then
                    TextBoxDEGear.Text = Eingabe(1)
                End If
                If Eingabe(0) = "DESteps" Then
                    TextBoxDEStepsRot.Text = Eingabe(1)
                End If
                If Eingabe(0) = "DEMicroSteps" Then
                    _nDEMicroSteps = Val(Eingabe(1))
                    ' Capped as RA is. A value below _nMinMicro gives a negative index, and
                    ' SelectedIndex rejects that.
                    If (_nDEMicroSteps > 8) Then _nDEMicroSteps = 8
                    ComboBoxDEMicroSteps.SelectedIndex = (_nDEMicroSteps - _nMinMicro)
                End If
                If Eingabe(0) = "MountType" Then
                    ' This is only stored here. The combo is set after the loop, and only in a
                    ' full load, so in mount-only mode the combo does not change.
                    _nMountType = Val(Eingabe(1))
                End If
                If Eingabe(0) = "DEBacklash" Then
                    TextBoxDEBacklash.Text = Eingabe(1)
                End If
                If Eingabe(0) = "DESpeedBacklash" Then
                    TextBoxDESpeedBacklash.Text = Eingabe(1)
                End If
                If Eingabe(0) = "DELowCurrent" Then
                    TextBoxDELowCurrent.Text = Eingabe(1)
                End If
                If Eingabe(0) = "DEHighCurrent" Then
                    TextBoxDEHighCurrent.Text = Eingabe(1)
                End If
            End If

            If bWhatToDo = 0 Then 'load main
                If Eingabe(0) = "Horizon" Then
                    TextBoxLimitHorizon.Text = Eingabe(1)
                End If
                If Eingabe(0) = "Overhead" Then
                    TextBoxLimitOverhead.Text = Eingabe(1)
                End If
                If Eingabe(0) = "PastMeridianEast" Then
                    TextBoxPastMeridianEast.Text = Eingabe(1)
                End If
                If Eingabe(0) = "PastMeridianWest" Then
                    TextBoxPastMeridianWest.Text = Eingabe(1)
                End If
                If Eingabe(0) = "UnderPol" Then
                    TextBoxLimitUnderPol.Text = Eingabe(1)
                End If
                If Eingabe(0) = "MinAXIS1" Then
                    TextBoxMinAXIS1.Text = Eingabe(1)
                End If
                If Eingabe(0) = "MaxAXIS1" Then
                    TextBoxMaxAXIS1.Text = Eingabe(1)
                End If
                If Eingabe(0) = "MinAXIS2" Then
                    TextBoxMinAXIS2.Text = Eingabe(1)
                End If
                If Eingabe(0) = "MaxAXIS2" Then
                    TextBoxMaxAXIS2.Text = Eingabe(1)
                End If
                ' Both Kommentar and Comment fill the same box. Whichever key comes later in the
                ' file wins.
                If Eingabe(0) = "Kommentar" Then
                    TextBoxKommentar.Text = Eingabe(1)
                End If
                If Eingabe(0) = "Comment" Then
                    TextBoxKommentar.Text = Eingabe(1)
                End If
                If Eingabe(0) = "SiteDefault" Then
                    ' This is only stored here, and no control is updated from it in this method.
                    _nSiteActive = Val(Eingabe(1))
                End If

                If Eingabe(0) = "EncRARotation" Then
                    _nEncRARotation = Val(Eingabe(1))
                End If
                If Eingabe(0) = "EncDERotation" Then
                    _nEncDERotation = Val(Eingabe(1))
                End If
                If Eingabe(0) = "EncRAPulse" Then
                    TextBoxEncoderRAPulse.Text = Eingabe(1)
                End If
                If Eingabe(0) = "EncDEPulse" Then
                    TextBoxEncoderDEPulse.Text = Eingabe(1)
                End If
                If Eingabe(0) = "EncSyncMode" Then
                    _nEncSyncMode = Val(Eingabe(1))
                End If
                ' These three assignments run after every line, not only after encoder keys. They
                ' show the current field values, and they end on the values from the last key
                ' read.
                ComboBoxEncoderRARotation.SelectedIndex = _nEncRARotation
                ComboBoxEncoderDERotation.SelectedIndex = _nEncDERotation
                ComboBoxEncoderSyncMode.SelectedIndex = _nEncSyncMode

            End If

            If bWhatToDo = 0 Or bWhatToDo = 1 Then

                ' The value must hold at least nine semicolon-separated fields, or indexing
                ' EingabeSite throws. For example, "Home;-1;0;47;30;1;8;15;500" gives Zone -1,
                ' latitude 47 deg 30 min, longitude 8 deg 15 min and Elev 500. Val turns any
                ' non-numeric field into 0.
                If Eingabe(0) = "Site0" Then
                    Dim EingabeSite() As String
                    EingabeSite = Split(Eingabe(1), ";")
                    _Sites(0).sName = EingabeSite(0)
                    _Sites(0).Zone = Val(EingabeSite(1))
                    _Sites(0).nNS = Val(EingabeSite(2))
                    _Sites(0).LatDeg = Val(EingabeSite(3))
                    _Sites(0).LatMin = Val(EingabeSite(4))
                    _Sites(0).nWE = Val(EingabeSite(5))
                    _Sites(0).LonDeg = Val(EingabeSite(6))
                    _Sites(0).LonMin = Val(EingabeSite(7))
                    _Sites(0).Elev = Val(EingabeSite(8))
                End If
                If Eingabe(0) = "Site1" Then
                    Dim EingabeSite() As String
                    EingabeSite = Split(Eingabe(1), ";")
                    _Sites(1).sName = EingabeSite(0)
                    _Sites(1).Zone = Val(EingabeSite(1))
                    _Sites(1).nNS = Val(EingabeSite(2))
                    _Sites(1).LatDeg = Val(EingabeSite(3))
                    _Sites(1).LatMin = Val(EingabeSite(4))
                    _Sites(1).nWE = Val(EingabeSite(5))
                    _Sites(1).LonDeg = Val(EingabeSite(6))
                    _Sites(1).LonMin = Val(EingabeSite(7))
                    _Sites(1).Elev = Val(EingabeSite(8))
                End If
                If Eingabe(0) = "Site2" Then
                    Dim EingabeSite() As String
                    EingabeSite = Split(Eingabe(1), ";")
                    _Sites(2).sName = EingabeSite(0)
                    _Sites(2).Zone = Val(EingabeSite(1))
                    _Sites(2).nNS = Val(EingabeSite(2))
                    _Sites(2).LatDeg = Val(EingabeSite(3))
                    _Sites(2).LatMin = Val(EingabeSite(4))
                    _Sites(2).nWE = Val(EingabeSite(5))
                    _Sites(2).LonDeg = Val(EingabeSite(6))
                    _Sites(2).LonMin = Val(EingabeSite(7))
                    _Sites(2).Elev = Val(EingabeSite(8))
                End If
                If 0 And Eingabe(0) = "Site3" Then
                    Dim EingabeSite() As String
                    EingabeSite = Split(Eingabe(1), ";")
                    _Sites(3).sName = EingabeSite(0)
                    _Sites(3).Zone = Val(EingabeSite(1))
                    _Sites(3).nNS = Val(EingabeSite(2))
                    _Sites(3).LatDeg = Val(EingabeSite(3))
                    _Sites(3).LatMin = Val(EingabeSite(4))
                    _Sites(3).nWE = Val(EingabeSite(5))
                    _Sites(3).LonDeg = Val(EingabeSite(6))
                    _Sites(3).LonMin = Val(EingabeSite(7))
                    _Sites(3).Elev = Val(EingabeSite(8))
                End If
            End If

        Loop Until FileReader.EndOfStream

        Finally
            ' Runs on both normal completion and exceptions, so the file is never left open by
            ' this method.
            FileReader.Close()
        End Try
        If bWhatToDo = 0 Then 'load main
            ' MountType 1 selects index 0. A value of 0 or below leaves the current selection as
            ' it is.
            If _nMountType > 0 Then ComboBoxMountType.SelectedIndex = (_nMountType - 1)
            ' Clearing the items also clears the selection, so _nMountID is applied again after
            ' the two names are added. Any value other than 0 or 1 throws here.
            ComboBoxMountID.Items.Clear()
            ComboBoxMountID.Items.Add(_sMountName(0))
            ComboBoxMountID.Items.Add(_sMountName(1))
            ComboBoxMountID.SelectedIndex = _nMountID
            ' The comment is stored on one line with "%%" marking line breaks. Here each marker is
            ' turned back into CRLF.
            TextBoxKommentar.Text = TextBoxKommentar.Text.Replace("%%", vbCrLf)
            ' These steps run after every field is set, so they see the final loaded values.
            SetTitle(FileName)
            UpdateF0()
            UpdateTextBoxEnable(_Version)
        End If
        ' This runs in every mode, because site-only, mount-only and full loads can all change the
        ' shown data.
        UpdateSitePage()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Only 0 gives "n". Any other value, including negative ones, gives "y".
    ''' </summary>
    Public Function YesNo(ByVal i As Short) As String
        If i = 0 Then
            YesNo = "n"
        Else
            YesNo = "y"
        End If
    End Function

    ''' <summary>
    ''' This click handler does nothing itself and passes the work straight to COMWriteData.
    ''' </summary>
    Private Sub ButtonCOMWriteData_Click(sender As Object, e As EventArgs) Handles ButtonCOMWriteData.Click
        COMWriteData()
    End Sub

End Class
