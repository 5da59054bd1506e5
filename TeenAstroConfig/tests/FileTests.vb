Imports System.Reflection

''' <summary>
''' Loading, saving, importing, exporting and copying settings, through what their handlers call (the file dialogs aside).
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' A temporary file shared by each test's save, load and export steps. GetTempFileName creates
    ''' it empty.
    ''' </summary>
    Private ReadOnly _sFile As String = Path.GetTempFileName()

    ''' <summary>
    ''' Fills the dialog, version 1.5 or later, and saves it to _sFile: the settings as put in.
    ''' </summary>
    Private Function FillAndSave(f As Global.TeenAstroConfig.DialogTeenAstro) As List(Of KeyValuePair(Of Control, String))
        ' The mount name is left out of the list. MountID, the mount type, three flags, a two-line
        ' comment and the firmware text are added, so they also pass through the file.
        Dim oList = Settings(f, True).Where(Function(p) p.Key IsNot f.TextBoxMountName).ToList()
        oList.AddRange({New KeyValuePair(Of Control, String)(f.ComboBoxCorrectTracking, "1"), New KeyValuePair(Of Control, String)(f.ComboBoxEnableMotors, "0"),
                        New KeyValuePair(Of Control, String)(f.ComboBoxEnableEncoders, "1"), New KeyValuePair(Of Control, String)(f.ComboBoxMountID, "1"),
                        New KeyValuePair(Of Control, String)(f.ComboBoxMountType, "2"), New KeyValuePair(Of Control, String)(f.TextBoxKommentar, "first" & vbCrLf & "second"),
                        New KeyValuePair(Of Control, String)(f.LabelFirmware, "TeenAstro, V1.5.3, date Mar-05-2021")})
        SetAll(oList)
        f.SaveDatei(_sFile)
        Return oList
    End Function

    <Fact>
    Public Sub SaveThenLoadIntoAClearedDialogGivesBackEveryValue()
        Using oApp As New App()
            Dim f = oApp.Form
            Dim oList = oApp.Ui(Function() FillAndSave(f))
            ' Saving puts the file name, in angle brackets, at the end of the window title.
            Assert.EndsWith("<" & Path.GetFileName(_sFile) & ">", oApp.Ui(Function() f.Text))
            oApp.Ui(Sub()
                        ' ClearAllData(1) empties the pages and the sites. The comment box is
                        ' emptied by hand too, so the loaded text is what the check sees.
                        f.ClearAllData(1)
                        f.TextBoxKommentar.Text = ""
                        f.LoadFile(_sFile)
                    End Sub)
            ' Every value put in, the two-line comment included, must come back in the same order.
            Assert.Equal(oList.Select(Function(p) p.Value).ToArray(), oApp.Ui(Function() Shown(oList)))
        End Using
        ' The INI file is read after the application is disposed and must hold the saved file as
        ' LastFile.
        Assert.Contains("LastFile=" & _sFile, File.ReadAllText(App.IniFile))
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub ImportChangesOnlySitesOrOnlyMotors(nWhat As Short)
        Using oApp As New App()
            Dim f = oApp.Form
            Dim oList = oApp.Ui(Function() FillAndSave(f))
            ' The cleared values are kept, so controls that the import must not touch can be
            ' checked against them.
            Dim sCleared() As String = oApp.Ui(Function()
                                                   f.ClearAllData(1)
                                                   Return Shown(oList)
                                               End Function)
            oApp.Ui(Sub() f.LoadDatei(_sFile, nWhat))
            ' With 1, only the site page's boxes change, except the active site. With 2, only the
            ' motor page's boxes change, except the settle time. Every other control keeps its
            ' cleared value.
            Dim oImported = oList.Select(Function(p, i) If(If(nWhat = 1, p.Key.Parent Is f.TabSite And p.Key IsNot f.ComboBoxActivSite, p.Key.Parent Is f.TabMotors And p.Key IsNot f.TextBoxSettleTime), p.Value, sCleared(i)))
            Assert.Equal(oImported.ToArray(), oApp.Ui(Function() Shown(oList)))
        End Using
    End Sub

    <Fact>
    Public Sub CopyButtonsCopyOneAxisToTheOther()
        Using oApp As New App()
            Dim f = oApp.Form
            Dim oRA() As Control = {f.ComboBoxRARotation, f.TextBoxRAGear, f.TextBoxRAStepsRot, f.ComboBoxRAMicroSteps, f.TextBoxRABacklash, f.TextBoxRASpeedBacklash, f.TextBoxRALowCurrent, f.TextBoxRAHighCurrent}
            Dim oDE() As Control = {f.ComboBoxDERotation, f.TextBoxDEGear, f.TextBoxDEStepsRot, f.ComboBoxDEMicroSteps, f.TextBoxDEBacklash, f.TextBoxDESpeedBacklash, f.TextBoxDELowCurrent, f.TextBoxDEHighCurrent}
            ' Values pairs each control with the field at the same position in a ";"-separated
            ' list. With ";;;;;;;" every value is empty, so only the controls matter to Shown.
            Dim Values = Function(oBoxes() As Control, sValues As String) oBoxes.Select(Function(c, i) New KeyValuePair(Of Control, String)(c, Split(sValues, ";")(i))).ToList()
            Dim oRAValues = Values(oRA, "1;720;200;3;10;100;400;1200")
            Dim oDEValues = Values(oDE, "0;360;400;5;20;200;500;1300")
            oApp.Ui(Sub()
                        ' The motor page is selected before the copy buttons are pressed.
                        f.TabControl_Pages.SelectedTab = f.TabMotors
                        SetAll(oRAValues)
                        SetAll(oDEValues)
                        f.ButtonRA2DEC.PerformClick()
                    End Sub)
            ' After copying RA to DE, the DE boxes must show what RA was set to. The reverse copy
            ' is then checked the same way.
            Assert.Equal(Shown(oRAValues), oApp.Ui(Function() Shown(Values(oDE, ";;;;;;;"))))
            oApp.Ui(Sub()
                        SetAll(oDEValues)
                        f.ButtonCopyDec2RA.PerformClick()
                    End Sub)
            Assert.Equal(Shown(oDEValues), oApp.Ui(Function() Shown(Values(oRA, ";;;;;;;"))))
        End Using
    End Sub

    <Fact>
    Public Sub ExportLLHWritesDecimalDegreesNorthAndEastPositive()
        Using oApp As New App()
            Dim f = oApp.Form
            oApp.Ui(Sub()
                        SetAll(Settings(f, False))
                        f.ExportLLH(_sFile)
                    End Sub)
            ' Positions are written as degrees plus minutes over 60, with six decimals, south and
            ' west negative. So 47 degrees 5 minutes N gives 47.083333, and 33 52 S gives
            ' -33.866667. The elevation stays an integer.
            Assert.Equal({"Alpha;-33.866667;-70.666667;800", "Beta;47.083333;8.250000;400", "Gamma;51.466667;0.116667;45"}, File.ReadAllLines(_sFile))
        End Using
    End Sub

    <Fact>
    Public Sub DroppedFileIsLoaded()
        File.WriteAllLines(_sFile, {"Firmware=TeenAstro, V1.5.3, date Mar-05-2021", "MaxSlew=650"})
        Using oApp As New App()
            ' The drop carries the file as FileDrop data, with Copy among the allowed effects.
            Dim oDrop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {_sFile}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            oApp.Ui(Sub()
                        For Each sEvent In {"OnDragEnter", "OnDragDrop"}
                            ' OnDragEnter and OnDragDrop are protected, so reflection raises them
                            ' on the form in the order a real drop would.
                            GetType(Control).GetMethod(sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oApp.Form, {oDrop})
                        Next
                    End Sub)
            ' The enter handler must have accepted the drop as a copy.
            Assert.Equal(DragDropEffects.Copy, oDrop.Effect)
            ' A file holding only the firmware and one setting still loads and fills the one box
            ' it names.
            Assert.Equal("650", oApp.Ui(Function() oApp.Form.TextBoxMaxSlewing.Text))
            Assert.EndsWith("<" & Path.GetFileName(_sFile) & ">", oApp.Ui(Function() oApp.Form.Text))
        End Using
    End Sub

    <Theory>
    <InlineData("1.4.9", "1;0;0", "4", 3)>
    <InlineData("1.5.0", "0;1;7", "9", 7)>
    Public Sub LoadReadsMountKeysFromVersion15AndMicrostepsCappedWithTheOffset(sVersion As String, sMount As String, sDEMicro As String, nDEMicro As Integer)
        ' Before 1.5, EnableMotors, MountID and SettleTime are not read, so the boxes keep
        ' "1;0;0". From 1.5.0 on they give "0;1;7".
        File.WriteAllLines(_sFile, {"Firmware=TeenAstro, V" & sVersion & ", date Mar-05-2021", "EnableMotors=0", "MountID=1", "MountName1=Dobson",
                                    "SettleTime=7", "RAMicroSteps=9", "DEMicroSteps=" & sDEMicro})
        Using oApp As New App()
            Dim f = oApp.Form
            oApp.Ui(Sub() f.LoadFile(_sFile))
            Assert.Equal(sMount, oApp.Ui(Function() f.ComboBoxEnableMotors.SelectedIndex & ";" & f.ComboBoxMountID.SelectedIndex & ";" & f.TextBoxSettleTime.Text))
            ' Both versions map the stored microsteps to combo indexes with the offset, capped at
            ' 7: 9 gives 7 and 4 gives 3.
            Assert.Equal({7, nDEMicro}, oApp.Ui(Function() New Integer() {f.ComboBoxRAMicroSteps.SelectedIndex, f.ComboBoxDEMicroSteps.SelectedIndex}))
        End Using
    End Sub

End Class
