Imports System.IO
Imports System.Globalization

Partial Public Class DialogTeenAstro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The same filter serves the load, save and both import dialogs, so only .tac files are
    ''' offered for the settings format.
    ''' </summary>
    Const TAC_FILTER As String = "Config files (*.tac)|*.tac"

    ''' <summary>
    ''' Asks for a file with oDialog: its name, or "" when the user cancels.
    ''' </summary>
    Private Function AskFile(ByVal oDialog As FileDialog, ByVal sFilter As String) As String
        oDialog.Filter = sFilter
        ' FileName is cleared so the dialog does not offer the previously chosen file; any result
        ' other than OK, such as Cancel, gives "".
        oDialog.FileName = ""
        If oDialog.ShowDialog() <> DialogResult.OK Then Return ""
        Return oDialog.FileName
    End Function

    ''' <summary>
    ''' Loads all settings from sFile, which becomes the open config file.
    ''' </summary>
    Public Sub LoadFile(ByVal sFile As String)
        ' _sFileName is set before loading because FormClosed stores it as LastFile in the INI,
        ' and the Load handler reopens that file on the next start.
        _sFileName = sFile
        LoadDatei(_sFileName, 0)
    End Sub

    ''' <summary>
    ''' Writes the dialog's settings as LoadDatei reads them, one key=value a line; "Firmware" first,
    ''' since LoadDatei checks the firmware version when it reads some keys.
    ''' </summary>
    Public Sub SaveDatei(ByVal FileName As String)
        ' Combo boxes are saved by index and the reader must apply the same offsets: MountType is
        ' SelectedIndex + 1, and microsteps are SelectedIndex + _nMinMicro, so with _nMinMicro 1
        ' the entry "2" (index 0) is saved as 1 and "256" (index 7) as 8. A combo with nothing
        ' selected writes -1. Line breaks in the comment become "%%" so it stays on one line.
        Dim sLines As New List(Of String) From {
            "Firmware=" & LabelFirmware.Text, "Date=" & CStr(_DownloadDate),
            "MaxSlew=" & TextBoxMaxSlewing.Text, "GuidingSpeed=" & TextBoxGuidingSpeed.Text, "Acceleration=" & TextBoxAcceleration.Text,
            "SpeedMin=" & TextBoxSpeedMin.Text, "SpeedMedium=" & TextBoxSpeedMedium.Text, "SpeedMax=" & TextBoxSpeedMax.Text,
            "SpeedDefault=" & ComboBoxSpeedDefault.SelectedIndex, "CorrectTracking=" & ComboBoxCorrectTracking.SelectedIndex,
            "PolarAlignment=" & ComboBoxPolarAlign.SelectedIndex, "EnableMotors=" & ComboBoxEnableMotors.SelectedIndex,
            "EnableEncoders=" & ComboBoxEnableEncoders.SelectedIndex, "MountID=" & ComboBoxMountID.SelectedIndex,
            "MountName0=" & ComboBoxMountID.Items(0).ToString, "MountName1=" & ComboBoxMountID.Items(1).ToString,
            "SettleTime=" & TextBoxSettleTime.Text, "MountType=" & (ComboBoxMountType.SelectedIndex + 1),
            "RARotation=" & ComboBoxRARotation.SelectedIndex, "RAGear=" & TextBoxRAGear.Text, "RASteps=" & TextBoxRAStepsRot.Text,
            "RAMicroSteps=" & (ComboBoxRAMicroSteps.SelectedIndex + _nMinMicro), "RABacklash=" & TextBoxRABacklash.Text,
            "RASpeedBacklash=" & TextBoxRASpeedBacklash.Text, "RALowCurrent=" & TextBoxRALowCurrent.Text, "RAHighCurrent=" & TextBoxRAHighCurrent.Text,
            "DERotation=" & ComboBoxDERotation.SelectedIndex, "DEGear=" & TextBoxDEGear.Text, "DESteps=" & TextBoxDEStepsRot.Text,
            "DEMicroSteps=" & (ComboBoxDEMicroSteps.SelectedIndex + _nMinMicro), "DEBacklash=" & TextBoxDEBacklash.Text,
            "DESpeedBacklash=" & TextBoxDESpeedBacklash.Text, "DELowCurrent=" & TextBoxDELowCurrent.Text, "DEHighCurrent=" & TextBoxDEHighCurrent.Text,
            "Horizon=" & TextBoxLimitHorizon.Text, "Overhead=" & TextBoxLimitOverhead.Text,
            "PastMeridianEast=" & TextBoxPastMeridianEast.Text, "PastMeridianWest=" & TextBoxPastMeridianWest.Text,
            "UnderPol=" & TextBoxLimitUnderPol.Text, "MinAXIS1=" & TextBoxMinAXIS1.Text, "MaxAXIS1=" & TextBoxMaxAXIS1.Text,
            "MinAXIS2=" & TextBoxMinAXIS2.Text, "MaxAXIS2=" & TextBoxMaxAXIS2.Text,
            "Comment=" & TextBoxKommentar.Text.Replace(vbCrLf, "%%").Replace(vbLf, "%%"), "SiteDefault=" & ComboBoxActivSite.SelectedIndex,
            "EncRARotation=" & ComboBoxEncoderRARotation.SelectedIndex, "EncDERotation=" & ComboBoxEncoderDERotation.SelectedIndex,
            "EncRAPulse=" & TextBoxEncoderRAPulse.Text, "EncDEPulse=" & TextBoxEncoderDEPulse.Text,
            "EncSyncMode=" & ComboBoxEncoderSyncMode.SelectedIndex}
        ' Sites 0 to 2 are written as Site0 to Site2, each the values from SitePageValues joined
        ' by ';'.
        For nSite As Short = 0 To 2
            sLines.Add("Site" & nSite & "=" & String.Join(";", SitePageValues(nSite)))
        Next
        ' WriteAllLines replaces any existing file; if it throws, the lines below do not run and
        ' the open file name and title stay as they were.
        File.WriteAllLines(FileName, sLines)
        _sFileName = FileName
        SetTitle(FileName)
    End Sub

    ''' <summary>
    ''' Writes the sites' name, latitude and longitude in decimal degrees (north and east positive)
    ''' and height in m, one line a site.
    ''' </summary>
    Public Sub ExportLLH(ByVal FileName As String)
        Dim sLines As New List(Of String)
        For nSite As Short = 0 To 2
            Dim sSite() As String = SitePageValues(nSite)
            ' Minutes are added to degrees before the sign is applied, so the sign covers the
            ' whole value. Latitude flag "1" makes it negative: 47 deg 30 min gives 47.5, or -47.5
            ' with "1". Longitude works the other way round: 8 deg 15 min gives 8.25 only with
            ' flag "1", and -8.25 otherwise. Val turns empty or non-numeric fields into 0.
            Dim dLat As Double = (Val(sSite(3)) + Val(sSite(4)) / 60) * If(sSite(2) = "1", -1, 1)
            Dim dLon As Double = (Val(sSite(6)) + Val(sSite(7)) / 60) * If(sSite(5) = "1", 1, -1)
            ' Invariant culture keeps '.' as the decimal mark on any locale, so it cannot clash
            ' with the ';' separator.
            sLines.Add(sSite(0) & ";" & dLat.ToString("0.000000", CultureInfo.InvariantCulture) & ";" &
                       dLon.ToString("0.000000", CultureInfo.InvariantCulture) & ";" & Val(sSite(8)).ToString(CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(FileName, sLines)
    End Sub

    ''' <summary>
    ''' The motor controls of one axis: rotation, gear, steps per rotation, microsteps, backlash,
    ''' speed backlash, low and high current.
    ''' </summary>
    Private Function MotorBoxes(ByVal bRA As Boolean) As Control()
        ' CopyMotor pairs controls by position, so both lists must name matching controls in the
        ' same order.
        If bRA Then Return {ComboBoxRARotation, TextBoxRAGear, TextBoxRAStepsRot, ComboBoxRAMicroSteps, TextBoxRABacklash, TextBoxRASpeedBacklash, TextBoxRALowCurrent, TextBoxRAHighCurrent}
        Return {ComboBoxDERotation, TextBoxDEGear, TextBoxDEStepsRot, ComboBoxDEMicroSteps, TextBoxDEBacklash, TextBoxDESpeedBacklash, TextBoxDELowCurrent, TextBoxDEHighCurrent}
    End Function

    Private Sub CopyMotor(ByVal oFrom() As Control, ByVal oTo() As Control)
        For i As Integer = 0 To oFrom.Length - 1
            ' Combo boxes are copied by SelectedIndex, which relies on both axes having the same
            ' item lists.
            If TypeOf oFrom(i) Is ComboBox Then
                CType(oTo(i), ComboBox).SelectedIndex = CType(oFrom(i), ComboBox).SelectedIndex
            Else
                oTo(i).Text = oFrom(i).Text
            End If
        Next
        ' UpdateF0 runs once after the whole copy rather than once per control.
        UpdateF0()
    End Sub

    Private Sub ButtonRA2DEC_Click(sender As Object, e As EventArgs) Handles ButtonRA2DEC.Click
        CopyMotor(MotorBoxes(True), MotorBoxes(False))
    End Sub

    Private Sub ButtonCopyDec2RA_Click(sender As Object, e As EventArgs) Handles ButtonCopyDec2RA.Click
        CopyMotor(MotorBoxes(False), MotorBoxes(True))
    End Sub

    Private Sub ButtonFileLoad_Click(sender As Object, e As EventArgs) Handles ButtonFileLoad.Click
        Dim sFile As String = AskFile(OpenFileDialog, TAC_FILTER)
        If sFile <> "" Then LoadFile(sFile)
    End Sub

    Private Sub ButtonFileSave_Click(sender As Object, e As EventArgs) Handles ButtonFileSave.Click
        Dim sFile As String = AskFile(SaveFileDialog, TAC_FILTER)
        If sFile <> "" Then SaveDatei(sFile)
    End Sub

    Private Sub ButtonImport_Click(sender As Object, e As EventArgs) Handles ButtonImportSites.Click, ButtonImportMotors.Click
        Dim sFile As String = AskFile(OpenFileDialog, TAC_FILTER)
        ' Mode 1 imports sites and mode 2 imports motors from another file. Unlike LoadFile, this
        ' leaves _sFileName and so the open file unchanged.
        If sFile <> "" Then LoadDatei(sFile, If(sender Is ButtonImportSites, 1, 2))
    End Sub

    Private Sub ButtonExportLLH_Click(sender As Object, e As EventArgs) Handles ButtonExportLLH.Click
        Dim sFile As String = AskFile(SaveFileDialog, "Sites (*.llh)|*.llh")
        If sFile <> "" Then ExportLLH(sFile)
    End Sub

    Private Sub DialogTeenAstro_DragEnter(sender As Object, e As DragEventArgs) Handles MyBase.DragEnter
        ' Only file drops get the Copy effect; other data keeps the default effect None, which
        ' refuses the drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub DialogTeenAstro_DragDrop(sender As Object, e As DragEventArgs) Handles MyBase.DragDrop
        ' Only the first dropped file is loaded, and it becomes the open config file.
        LoadFile(CType(e.Data.GetData(DataFormats.FileDrop), String())(0))
    End Sub

End Class
