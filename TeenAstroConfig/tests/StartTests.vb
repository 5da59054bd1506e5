Imports System.Reflection

Public Class StartTests

    <Fact>
    Public Sub WindowOpensWithTitleAndKeepsTheIni()
        ' WaitWriteReadms and LastFile are absent here, so the checks below show they are written
        ' on their own.
        Using oApp As New App("[Main]" & vbCrLf & "URL=127.0.0.1:4030" & vbCrLf & "Timeout=700" & vbCrLf)
            Dim oName As AssemblyName = GetType(Global.TeenAstroConfig.DialogTeenAstro).Assembly.GetName()
            ' The title carries only the major and minor parts of the assembly version.
            Assert.Equal(oApp.Ui(Function() oApp.Form.Text), "TeenAstroConfig " & oName.Version.Major & "." & oName.Version.Minor)
            Assert.Equal("127.0.0.1:4030", oApp.Ui(Function() oApp.Form.TextBoxIP.Text))
            ' The INI is read only after Using has closed the window and Main has returned, so
            ' this edit must be saved during shutdown.
            oApp.Ui(Sub() oApp.Form.TextBoxIP.Text = "127.0.0.1:4031")
        End Using
        Dim sIni As String = File.ReadAllText(App.IniFile)
        Assert.Contains("URL=127.0.0.1:4031", sIni)
        Assert.Contains("Timeout=700", sIni)
        Assert.Contains("WaitWriteReadms=120", sIni)
        Assert.Contains("LastFile=", sIni)
    End Sub

    <Fact>
    Public Sub FileNamedOnTheCommandLineIsLoaded()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tac")
        ' "%%" in Comment is expected back as a line break, and Site1 fills site page 1.
        File.WriteAllLines(sFile, {"Firmware=TeenAstro, V1.5.3, date Mar-05-2021", "MaxSlew=650", "Comment=first%%second",
                                   "MountName0=Refractor", "Site1=Beta;1;0;47;30;1;8;15;400"})
        Using oApp As New App(sArg:=sFile)
            Dim f = oApp.Form
            Assert.EndsWith("<" & Path.GetFileName(sFile) & ">", oApp.Ui(Function() f.Text))
            ' Joining SitePageValues(1) with ";" must rebuild the file's Site1 line field for
            ' field.
            Assert.Equal({"650", "first" & vbCrLf & "second", "Refractor", "Beta;1;0;47;30;1;8;15;400"},
                         oApp.Ui(Function() New String() {f.TextBoxMaxSlewing.Text, f.TextBoxKommentar.Text, f.ComboBoxMountID.Text, String.Join(";", f.SitePageValues(1))}))
        End Using
        ' LastFile holds the full path given on the command line.
        Assert.Contains("LastFile=" & sFile, File.ReadAllText(App.IniFile))
    End Sub

End Class
