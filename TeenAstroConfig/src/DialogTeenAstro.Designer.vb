Partial Class DialogTeenAstro
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogTeenAstro))
        Me.ComboBoxPort = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonConnectCom = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.MSComm = New System.IO.Ports.SerialPort(Me.components)
        Me.ButtonCOMGetData = New System.Windows.Forms.Button()
        Me.TextBoxRAGear = New System.Windows.Forms.TextBox()
        Me.TextBoxDEGear = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxDEStepsRot = New System.Windows.Forms.TextBox()
        Me.TextBoxRAStepsRot = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxLimitOverhead = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonFileLoad = New System.Windows.Forms.Button()
        Me.ButtonFileSave = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ButtonCOMWriteData = New System.Windows.Forms.Button()
        Me.LabelFirmware = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxDEBacklash = New System.Windows.Forms.TextBox()
        Me.TextBoxRABacklash = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxDELowCurrent = New System.Windows.Forms.TextBox()
        Me.TextBoxRALowCurrent = New System.Windows.Forms.TextBox()
        Me.TextBoxDEHighCurrent = New System.Windows.Forms.TextBox()
        Me.TextBoxRAHighCurrent = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxPastMeridianWest = New System.Windows.Forms.TextBox()
        Me.TextBoxPastMeridianEast = New System.Windows.Forms.TextBox()
        Me.TextBoxKommentar = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBoxLimitHorizon = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ButtonRA2DEC = New System.Windows.Forms.Button()
        Me.ButtonCopyDec2RA = New System.Windows.Forms.Button()
        Me.ButtonCOMRefresh = New System.Windows.Forms.Button()
        Me.LabelF0 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label_deg1 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBoxDERotation = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRARotation = New System.Windows.Forms.ComboBox()
        Me.ComboBoxDEMicroSteps = New System.Windows.Forms.ComboBox()
        Me.ComboBoxRAMicroSteps = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBoxRASpeedBacklash = New System.Windows.Forms.TextBox()
        Me.TextBoxDESpeedBacklash = New System.Windows.Forms.TextBox()
        Me.ButtonSyncTime = New System.Windows.Forms.Button()
        Me.TimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBoxLimitUnderPol = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TabLimits = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBoxMaxAXIS2 = New System.Windows.Forms.TextBox()
        Me.TextBoxMinAXIS2 = New System.Windows.Forms.TextBox()
        Me.Label_deg3 = New System.Windows.Forms.Label()
        Me.Labeldeg2 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBoxMaxAXIS1 = New System.Windows.Forms.TextBox()
        Me.TextBoxMinAXIS1 = New System.Windows.Forms.TextBox()
        Me.TabMotors = New System.Windows.Forms.TabPage()
        Me.ButtonImportMotors = New System.Windows.Forms.Button()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBoxSettleTime = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabSpeed_Acceleration = New System.Windows.Forms.TabPage()
        Me.TextBoxMountName = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ComboBoxMountID = New System.Windows.Forms.ComboBox()
        Me.LabelEnableEncoders = New System.Windows.Forms.Label()
        Me.ComboBoxEnableEncoders = New System.Windows.Forms.ComboBox()
        Me.LabelEnableMotors = New System.Windows.Forms.Label()
        Me.ComboBoxEnableMotors = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBoxCorrectTracking = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBoxPolarAlign = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBoxSpeedDefault = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LabelSpeedMin = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBoxSpeedMedium = New System.Windows.Forms.TextBox()
        Me.TextBoxSpeedMax = New System.Windows.Forms.TextBox()
        Me.TextBoxMaxSlewing = New System.Windows.Forms.TextBox()
        Me.TextBoxGuidingSpeed = New System.Windows.Forms.TextBox()
        Me.TextBoxAcceleration = New System.Windows.Forms.TextBox()
        Me.TextBoxSpeedMin = New System.Windows.Forms.TextBox()
        Me.ComboBoxMountType = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TabControl_Pages = New System.Windows.Forms.TabControl()
        Me.TabEncoder = New System.Windows.Forms.TabPage()
        Me.LabelNoEncoder = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ComboBoxEncoderSyncMode = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.ComboBoxEncoderRARotation = New System.Windows.Forms.ComboBox()
        Me.ComboBoxEncoderDERotation = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBoxEncoderDEPulse = New System.Windows.Forms.TextBox()
        Me.TextBoxEncoderRAPulse = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabSite = New System.Windows.Forms.TabPage()
        Me.LabelOnlyAtHome = New System.Windows.Forms.Label()
        Me.ButtonExportLLH = New System.Windows.Forms.Button()
        Me.ButtonImportSites = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBoxSite4Elev = New System.Windows.Forms.TextBox()
        Me.TextBoxSite3Elev = New System.Windows.Forms.TextBox()
        Me.TextBoxSite2Elev = New System.Windows.Forms.TextBox()
        Me.TextBoxSite1Elev = New System.Windows.Forms.TextBox()
        Me.TextBoxSite4LonMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite4LonDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite4Lon = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite4LatMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite4LatDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite4Lat = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite4Zone = New System.Windows.Forms.TextBox()
        Me.TextBoxSite4Name = New System.Windows.Forms.TextBox()
        Me.TextBoxSite3LonMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite3LonDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite3Lon = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite3LatMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite3LatDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite3Lat = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite3Zone = New System.Windows.Forms.TextBox()
        Me.TextBoxSite3Name = New System.Windows.Forms.TextBox()
        Me.TextBoxSite2LonMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite2LonDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite2Lon = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite2LatMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite2LatDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite2Lat = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite2Zone = New System.Windows.Forms.TextBox()
        Me.TextBoxSite2Name = New System.Windows.Forms.TextBox()
        Me.TextBoxSite1LonMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite1LonDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite1Lon = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite1LatMin = New System.Windows.Forms.TextBox()
        Me.TextBoxSite1LatDeg = New System.Windows.Forms.TextBox()
        Me.ComboBoxSite1Lat = New System.Windows.Forms.ComboBox()
        Me.TextBoxSite1Zone = New System.Windows.Forms.TextBox()
        Me.TextBoxSite1Name = New System.Windows.Forms.TextBox()
        Me.ComboBoxActivSite = New System.Windows.Forms.ComboBox()
        Me.TextBoxIP = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ButtonConnectIP = New System.Windows.Forms.Button()
        Me.ProgressBarLoad = New System.Windows.Forms.ProgressBar()
        Me.LabelWhat2Do = New System.Windows.Forms.Label()
        Me.TimerComPort = New System.Windows.Forms.Timer(Me.components)
        Me.TabLimits.SuspendLayout()
        Me.TabMotors.SuspendLayout()
        Me.TabSpeed_Acceleration.SuspendLayout()
        Me.TabControl_Pages.SuspendLayout()
        Me.TabEncoder.SuspendLayout()
        Me.TabSite.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxPort
        '
        Me.ComboBoxPort.FormattingEnabled = True
        Me.ComboBoxPort.Location = New System.Drawing.Point(92, 11)
        Me.ComboBoxPort.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxPort.Name = "ComboBoxPort"
        Me.ComboBoxPort.Size = New System.Drawing.Size(136, 24)
        Me.ComboBoxPort.Sorted = True
        Me.ComboBoxPort.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(33, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 26)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Port:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonConnectCom
        '
        Me.ButtonConnectCom.BackColor = System.Drawing.Color.LawnGreen
        Me.ButtonConnectCom.Location = New System.Drawing.Point(268, 6)
        Me.ButtonConnectCom.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonConnectCom.Name = "ButtonConnectCom"
        Me.ButtonConnectCom.Size = New System.Drawing.Size(112, 31)
        Me.ButtonConnectCom.TabIndex = 4
        Me.ButtonConnectCom.Text = "Connect COM"
        Me.ButtonConnectCom.UseVisualStyleBackColor = False
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Tomato
        Me.ButtonClose.Location = New System.Drawing.Point(408, 6)
        Me.ButtonClose.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(100, 66)
        Me.ButtonClose.TabIndex = 8
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'ButtonCOMGetData
        '
        Me.ButtonCOMGetData.BackColor = System.Drawing.Color.Yellow
        Me.ButtonCOMGetData.Location = New System.Drawing.Point(40, 127)
        Me.ButtonCOMGetData.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonCOMGetData.Name = "ButtonCOMGetData"
        Me.ButtonCOMGetData.Size = New System.Drawing.Size(100, 31)
        Me.ButtonCOMGetData.TabIndex = 12
        Me.ButtonCOMGetData.Text = "Get Data"
        Me.ButtonCOMGetData.UseVisualStyleBackColor = False
        '
        'TextBoxRAGear
        '
        Me.TextBoxRAGear.Location = New System.Drawing.Point(134, 73)
        Me.TextBoxRAGear.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRAGear.Name = "TextBoxRAGear"
        Me.TextBoxRAGear.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxRAGear.TabIndex = 6
        '
        'TextBoxDEGear
        '
        Me.TextBoxDEGear.Location = New System.Drawing.Point(374, 73)
        Me.TextBoxDEGear.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDEGear.Name = "TextBoxDEGear"
        Me.TextBoxDEGear.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxDEGear.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(182, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "R.A."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(410, 16)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "DEC"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 71)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 22)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Gear:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 96)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 22)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Steps Rotation:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxDEStepsRot
        '
        Me.TextBoxDEStepsRot.Location = New System.Drawing.Point(374, 97)
        Me.TextBoxDEStepsRot.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDEStepsRot.Name = "TextBoxDEStepsRot"
        Me.TextBoxDEStepsRot.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxDEStepsRot.TabIndex = 11
        '
        'TextBoxRAStepsRot
        '
        Me.TextBoxRAStepsRot.Location = New System.Drawing.Point(134, 97)
        Me.TextBoxRAStepsRot.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRAStepsRot.Name = "TextBoxRAStepsRot"
        Me.TextBoxRAStepsRot.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxRAStepsRot.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 119)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 22)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Microsteps:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxLimitOverhead
        '
        Me.TextBoxLimitOverhead.Location = New System.Drawing.Point(199, 59)
        Me.TextBoxLimitOverhead.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxLimitOverhead.Name = "TextBoxLimitOverhead"
        Me.TextBoxLimitOverhead.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxLimitOverhead.TabIndex = 46
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(11, 59)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(187, 22)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Overhead:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonFileLoad
        '
        Me.ButtonFileLoad.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ButtonFileLoad.Location = New System.Drawing.Point(281, 127)
        Me.ButtonFileLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonFileLoad.Name = "ButtonFileLoad"
        Me.ButtonFileLoad.Size = New System.Drawing.Size(100, 31)
        Me.ButtonFileLoad.TabIndex = 14
        Me.ButtonFileLoad.Text = "Load"
        Me.ButtonFileLoad.UseVisualStyleBackColor = False
        '
        'ButtonFileSave
        '
        Me.ButtonFileSave.BackColor = System.Drawing.Color.Wheat
        Me.ButtonFileSave.Location = New System.Drawing.Point(409, 127)
        Me.ButtonFileSave.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonFileSave.Name = "ButtonFileSave"
        Me.ButtonFileSave.Size = New System.Drawing.Size(100, 31)
        Me.ButtonFileSave.TabIndex = 15
        Me.ButtonFileSave.Text = "Save"
        Me.ButtonFileSave.UseVisualStyleBackColor = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'ButtonCOMWriteData
        '
        Me.ButtonCOMWriteData.BackColor = System.Drawing.Color.Orange
        Me.ButtonCOMWriteData.Location = New System.Drawing.Point(161, 127)
        Me.ButtonCOMWriteData.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonCOMWriteData.Name = "ButtonCOMWriteData"
        Me.ButtonCOMWriteData.Size = New System.Drawing.Size(100, 31)
        Me.ButtonCOMWriteData.TabIndex = 13
        Me.ButtonCOMWriteData.Text = "Write Data"
        Me.ButtonCOMWriteData.UseVisualStyleBackColor = False
        '
        'LabelFirmware
        '
        Me.LabelFirmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFirmware.Location = New System.Drawing.Point(33, 75)
        Me.LabelFirmware.Name = "LabelFirmware"
        Me.LabelFirmware.Size = New System.Drawing.Size(549, 23)
        Me.LabelFirmware.TabIndex = 9
        Me.LabelFirmware.Text = "Firmware?"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 145)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 22)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Backlash:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxDEBacklash
        '
        Me.TextBoxDEBacklash.Location = New System.Drawing.Point(374, 147)
        Me.TextBoxDEBacklash.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDEBacklash.Name = "TextBoxDEBacklash"
        Me.TextBoxDEBacklash.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxDEBacklash.TabIndex = 20
        '
        'TextBoxRABacklash
        '
        Me.TextBoxRABacklash.Location = New System.Drawing.Point(134, 147)
        Me.TextBoxRABacklash.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRABacklash.Name = "TextBoxRABacklash"
        Me.TextBoxRABacklash.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxRABacklash.TabIndex = 17
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(-3, 197)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(132, 22)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Low / High Current:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxDELowCurrent
        '
        Me.TextBoxDELowCurrent.Location = New System.Drawing.Point(374, 198)
        Me.TextBoxDELowCurrent.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDELowCurrent.Name = "TextBoxDELowCurrent"
        Me.TextBoxDELowCurrent.Size = New System.Drawing.Size(73, 22)
        Me.TextBoxDELowCurrent.TabIndex = 31
        '
        'TextBoxRALowCurrent
        '
        Me.TextBoxRALowCurrent.Location = New System.Drawing.Point(134, 198)
        Me.TextBoxRALowCurrent.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRALowCurrent.Name = "TextBoxRALowCurrent"
        Me.TextBoxRALowCurrent.Size = New System.Drawing.Size(73, 22)
        Me.TextBoxRALowCurrent.TabIndex = 28
        '
        'TextBoxDEHighCurrent
        '
        Me.TextBoxDEHighCurrent.Location = New System.Drawing.Point(449, 198)
        Me.TextBoxDEHighCurrent.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDEHighCurrent.Name = "TextBoxDEHighCurrent"
        Me.TextBoxDEHighCurrent.Size = New System.Drawing.Size(72, 22)
        Me.TextBoxDEHighCurrent.TabIndex = 32
        '
        'TextBoxRAHighCurrent
        '
        Me.TextBoxRAHighCurrent.Location = New System.Drawing.Point(209, 198)
        Me.TextBoxRAHighCurrent.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRAHighCurrent.Name = "TextBoxRAHighCurrent"
        Me.TextBoxRAHighCurrent.Size = New System.Drawing.Size(72, 22)
        Me.TextBoxRAHighCurrent.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 45)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 22)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Rotation:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 82)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(188, 22)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "Past Meridian East / West:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxPastMeridianWest
        '
        Me.TextBoxPastMeridianWest.Location = New System.Drawing.Point(287, 82)
        Me.TextBoxPastMeridianWest.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPastMeridianWest.Name = "TextBoxPastMeridianWest"
        Me.TextBoxPastMeridianWest.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxPastMeridianWest.TabIndex = 48
        '
        'TextBoxPastMeridianEast
        '
        Me.TextBoxPastMeridianEast.Location = New System.Drawing.Point(199, 82)
        Me.TextBoxPastMeridianEast.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPastMeridianEast.Name = "TextBoxPastMeridianEast"
        Me.TextBoxPastMeridianEast.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxPastMeridianEast.TabIndex = 47
        '
        'TextBoxKommentar
        '
        Me.TextBoxKommentar.Location = New System.Drawing.Point(74, 468)
        Me.TextBoxKommentar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextBoxKommentar.Multiline = True
        Me.TextBoxKommentar.Name = "TextBoxKommentar"
        Me.TextBoxKommentar.Size = New System.Drawing.Size(530, 46)
        Me.TextBoxKommentar.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(0, 468)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(75, 22)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Comment:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(104, 36)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(94, 22)
        Me.Label23.TabIndex = 59
        Me.Label23.Text = "Horizon:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxLimitHorizon
        '
        Me.TextBoxLimitHorizon.Location = New System.Drawing.Point(199, 36)
        Me.TextBoxLimitHorizon.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxLimitHorizon.Name = "TextBoxLimitHorizon"
        Me.TextBoxLimitHorizon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxLimitHorizon.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxLimitHorizon.TabIndex = 44
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkVisited = True
        Me.LinkLabel1.Location = New System.Drawing.Point(319, 516)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(291, 18)
        Me.LinkLabel1.TabIndex = 16
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.astro-home.example/owner"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ButtonRA2DEC
        '
        Me.ButtonRA2DEC.BackColor = System.Drawing.Color.Wheat
        Me.ButtonRA2DEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRA2DEC.Location = New System.Drawing.Point(287, 59)
        Me.ButtonRA2DEC.Name = "ButtonRA2DEC"
        Me.ButtonRA2DEC.Size = New System.Drawing.Size(81, 27)
        Me.ButtonRA2DEC.TabIndex = 8
        Me.ButtonRA2DEC.Text = "---->"
        Me.ButtonRA2DEC.UseVisualStyleBackColor = False
        '
        'ButtonCopyDec2RA
        '
        Me.ButtonCopyDec2RA.BackColor = System.Drawing.Color.Wheat
        Me.ButtonCopyDec2RA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCopyDec2RA.Location = New System.Drawing.Point(287, 105)
        Me.ButtonCopyDec2RA.Name = "ButtonCopyDec2RA"
        Me.ButtonCopyDec2RA.Size = New System.Drawing.Size(81, 27)
        Me.ButtonCopyDec2RA.TabIndex = 15
        Me.ButtonCopyDec2RA.Text = "<----"
        Me.ButtonCopyDec2RA.UseVisualStyleBackColor = False
        '
        'ButtonCOMRefresh
        '
        Me.ButtonCOMRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCOMRefresh.Location = New System.Drawing.Point(230, 10)
        Me.ButtonCOMRefresh.Name = "ButtonCOMRefresh"
        Me.ButtonCOMRefresh.Size = New System.Drawing.Size(31, 28)
        Me.ButtonCOMRefresh.TabIndex = 3
        Me.ButtonCOMRefresh.Text = "?"
        Me.ButtonCOMRefresh.UseVisualStyleBackColor = True
        '
        'LabelF0
        '
        Me.LabelF0.Location = New System.Drawing.Point(135, 225)
        Me.LabelF0.Name = "LabelF0"
        Me.LabelF0.Size = New System.Drawing.Size(195, 16)
        Me.LabelF0.TabIndex = 35
        Me.LabelF0.Text = "F0:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(283, 200)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(27, 16)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "mA"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(523, 200)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 16)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "mA"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(524, 200)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 16)
        Me.Label27.TabIndex = 73
        Me.Label27.Text = "mA"
        '
        'Label_deg1
        '
        Me.Label_deg1.AutoSize = True
        Me.Label_deg1.Location = New System.Drawing.Point(286, 38)
        Me.Label_deg1.Name = "Label_deg1"
        Me.Label_deg1.Size = New System.Drawing.Size(63, 16)
        Me.Label_deg1.TabIndex = 75
        Me.Label_deg1.Text = "°  (-30..30)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(375, 83)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(54, 16)
        Me.Label30.TabIndex = 77
        Me.Label30.Text = "°  (+/-45)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(286, 61)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(100, 16)
        Me.Label31.TabIndex = 78
        Me.Label31.Text = "°  (60..90, 91=off)"
        '
        'ComboBoxDERotation
        '
        Me.ComboBoxDERotation.FormattingEnabled = True
        Me.ComboBoxDERotation.Location = New System.Drawing.Point(374, 47)
        Me.ComboBoxDERotation.Name = "ComboBoxDERotation"
        Me.ComboBoxDERotation.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxDERotation.TabIndex = 4
        '
        'ComboBoxRARotation
        '
        Me.ComboBoxRARotation.FormattingEnabled = True
        Me.ComboBoxRARotation.Location = New System.Drawing.Point(134, 47)
        Me.ComboBoxRARotation.Name = "ComboBoxRARotation"
        Me.ComboBoxRARotation.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxRARotation.TabIndex = 3
        '
        'ComboBoxDEMicroSteps
        '
        Me.ComboBoxDEMicroSteps.FormattingEnabled = True
        Me.ComboBoxDEMicroSteps.Location = New System.Drawing.Point(374, 120)
        Me.ComboBoxDEMicroSteps.Name = "ComboBoxDEMicroSteps"
        Me.ComboBoxDEMicroSteps.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxDEMicroSteps.TabIndex = 14
        '
        'ComboBoxRAMicroSteps
        '
        Me.ComboBoxRAMicroSteps.FormattingEnabled = True
        Me.ComboBoxRAMicroSteps.Location = New System.Drawing.Point(134, 120)
        Me.ComboBoxRAMicroSteps.Name = "ComboBoxRAMicroSteps"
        Me.ComboBoxRAMicroSteps.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxRAMicroSteps.TabIndex = 13
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(284, 148)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(12, 16)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = """"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(526, 150)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 16)
        Me.Label34.TabIndex = 21
        Me.Label34.Text = """ (0..999)"
        '
        'TextBoxRASpeedBacklash
        '
        Me.TextBoxRASpeedBacklash.Location = New System.Drawing.Point(135, 173)
        Me.TextBoxRASpeedBacklash.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRASpeedBacklash.Name = "TextBoxRASpeedBacklash"
        Me.TextBoxRASpeedBacklash.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxRASpeedBacklash.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.TextBoxRASpeedBacklash, "need TeenAstro >=1.4.17")
        '
        'TextBoxDESpeedBacklash
        '
        Me.TextBoxDESpeedBacklash.Location = New System.Drawing.Point(375, 173)
        Me.TextBoxDESpeedBacklash.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxDESpeedBacklash.Name = "TextBoxDESpeedBacklash"
        Me.TextBoxDESpeedBacklash.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxDESpeedBacklash.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.TextBoxDESpeedBacklash, "need TeenAstro >=1.4.17")
        '
        'ButtonSyncTime
        '
        Me.ButtonSyncTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSyncTime.Location = New System.Drawing.Point(533, 48)
        Me.ButtonSyncTime.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSyncTime.Name = "ButtonSyncTime"
        Me.ButtonSyncTime.Size = New System.Drawing.Size(68, 22)
        Me.ButtonSyncTime.TabIndex = 19
        Me.ButtonSyncTime.Text = "Sync Time"
        Me.ToolTip1.SetToolTip(Me.ButtonSyncTime, "sync TeenAstro with PC time")
        Me.ButtonSyncTime.UseVisualStyleBackColor = True
        '
        'TimerStart
        '
        Me.TimerStart.Interval = 200
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(7, 222)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(123, 22)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Frequencies:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxLimitUnderPol
        '
        Me.TextBoxLimitUnderPol.Location = New System.Drawing.Point(199, 106)
        Me.TextBoxLimitUnderPol.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxLimitUnderPol.Name = "TextBoxLimitUnderPol"
        Me.TextBoxLimitUnderPol.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxLimitUnderPol.TabIndex = 45
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(79, 104)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(119, 24)
        Me.Label35.TabIndex = 97
        Me.Label35.Text = "Under Pol:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(286, 108)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(96, 16)
        Me.Label36.TabIndex = 98
        Me.Label36.Text = "h  (+/-9 to +/-12)"
        '
        'TabLimits
        '
        Me.TabLimits.BackColor = System.Drawing.SystemColors.Control
        Me.TabLimits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLimits.Controls.Add(Me.Label28)
        Me.TabLimits.Controls.Add(Me.Label49)
        Me.TabLimits.Controls.Add(Me.Label50)
        Me.TabLimits.Controls.Add(Me.Label51)
        Me.TabLimits.Controls.Add(Me.TextBoxMaxAXIS2)
        Me.TabLimits.Controls.Add(Me.TextBoxMinAXIS2)
        Me.TabLimits.Controls.Add(Me.Label_deg3)
        Me.TabLimits.Controls.Add(Me.Labeldeg2)
        Me.TabLimits.Controls.Add(Me.Label48)
        Me.TabLimits.Controls.Add(Me.Label47)
        Me.TabLimits.Controls.Add(Me.TextBoxMaxAXIS1)
        Me.TabLimits.Controls.Add(Me.TextBoxMinAXIS1)
        Me.TabLimits.Controls.Add(Me.TextBoxLimitHorizon)
        Me.TabLimits.Controls.Add(Me.Label_deg1)
        Me.TabLimits.Controls.Add(Me.TextBoxLimitUnderPol)
        Me.TabLimits.Controls.Add(Me.Label35)
        Me.TabLimits.Controls.Add(Me.Label30)
        Me.TabLimits.Controls.Add(Me.Label11)
        Me.TabLimits.Controls.Add(Me.Label17)
        Me.TabLimits.Controls.Add(Me.TextBoxPastMeridianWest)
        Me.TabLimits.Controls.Add(Me.Label23)
        Me.TabLimits.Controls.Add(Me.TextBoxPastMeridianEast)
        Me.TabLimits.Controls.Add(Me.TextBoxLimitOverhead)
        Me.TabLimits.Controls.Add(Me.Label36)
        Me.TabLimits.Controls.Add(Me.Label31)
        Me.TabLimits.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabLimits.Location = New System.Drawing.Point(4, 29)
        Me.TabLimits.Name = "TabLimits"
        Me.TabLimits.Size = New System.Drawing.Size(594, 255)
        Me.TabLimits.TabIndex = 2
        Me.TabLimits.Text = "  Limits  "
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(285, 222)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 16)
        Me.Label28.TabIndex = 110
        Me.Label28.Text = "°  (-90..270)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(286, 196)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(70, 16)
        Me.Label49.TabIndex = 109
        Me.Label49.Text = "°  (-90..270)"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(141, 219)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(58, 22)
        Me.Label50.TabIndex = 108
        Me.Label50.Text = "max:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(10, 196)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(187, 22)
        Me.Label51.TabIndex = 107
        Me.Label51.Text = "Axis2      min:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxMaxAXIS2
        '
        Me.TextBoxMaxAXIS2.Location = New System.Drawing.Point(199, 219)
        Me.TextBoxMaxAXIS2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMaxAXIS2.Name = "TextBoxMaxAXIS2"
        Me.TextBoxMaxAXIS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxMaxAXIS2.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxMaxAXIS2.TabIndex = 106
        '
        'TextBoxMinAXIS2
        '
        Me.TextBoxMinAXIS2.Location = New System.Drawing.Point(199, 196)
        Me.TextBoxMinAXIS2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMinAXIS2.Name = "TextBoxMinAXIS2"
        Me.TextBoxMinAXIS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxMinAXIS2.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxMinAXIS2.TabIndex = 105
        '
        'Label_deg3
        '
        Me.Label_deg3.AutoSize = True
        Me.Label_deg3.Location = New System.Drawing.Point(285, 167)
        Me.Label_deg3.Name = "Label_deg3"
        Me.Label_deg3.Size = New System.Drawing.Size(77, 16)
        Me.Label_deg3.TabIndex = 104
        Me.Label_deg3.Text = "°  (-180..180)"
        '
        'Labeldeg2
        '
        Me.Labeldeg2.AutoSize = True
        Me.Labeldeg2.Location = New System.Drawing.Point(286, 140)
        Me.Labeldeg2.Name = "Labeldeg2"
        Me.Labeldeg2.Size = New System.Drawing.Size(77, 16)
        Me.Labeldeg2.TabIndex = 103
        Me.Labeldeg2.Text = "°  (-180..180)"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(141, 164)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(58, 22)
        Me.Label48.TabIndex = 102
        Me.Label48.Text = "max:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(10, 140)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(187, 22)
        Me.Label47.TabIndex = 101
        Me.Label47.Text = "Axis1      min:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxMaxAXIS1
        '
        Me.TextBoxMaxAXIS1.Location = New System.Drawing.Point(199, 164)
        Me.TextBoxMaxAXIS1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMaxAXIS1.Name = "TextBoxMaxAXIS1"
        Me.TextBoxMaxAXIS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxMaxAXIS1.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxMaxAXIS1.TabIndex = 100
        '
        'TextBoxMinAXIS1
        '
        Me.TextBoxMinAXIS1.Location = New System.Drawing.Point(199, 140)
        Me.TextBoxMinAXIS1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMinAXIS1.Name = "TextBoxMinAXIS1"
        Me.TextBoxMinAXIS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBoxMinAXIS1.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxMinAXIS1.TabIndex = 99
        '
        'TabMotors
        '
        Me.TabMotors.BackColor = System.Drawing.SystemColors.Control
        Me.TabMotors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabMotors.Controls.Add(Me.ButtonImportMotors)
        Me.TabMotors.Controls.Add(Me.Label59)
        Me.TabMotors.Controls.Add(Me.Label58)
        Me.TabMotors.Controls.Add(Me.TextBoxSettleTime)
        Me.TabMotors.Controls.Add(Me.Label52)
        Me.TabMotors.Controls.Add(Me.Label53)
        Me.TabMotors.Controls.Add(Me.TextBoxRASpeedBacklash)
        Me.TabMotors.Controls.Add(Me.TextBoxDESpeedBacklash)
        Me.TabMotors.Controls.Add(Me.Label54)
        Me.TabMotors.Controls.Add(Me.Label3)
        Me.TabMotors.Controls.Add(Me.Label18)
        Me.TabMotors.Controls.Add(Me.LabelF0)
        Me.TabMotors.Controls.Add(Me.Label34)
        Me.TabMotors.Controls.Add(Me.TextBoxRALowCurrent)
        Me.TabMotors.Controls.Add(Me.Label26)
        Me.TabMotors.Controls.Add(Me.TextBoxRAHighCurrent)
        Me.TabMotors.Controls.Add(Me.Label33)
        Me.TabMotors.Controls.Add(Me.ComboBoxRAMicroSteps)
        Me.TabMotors.Controls.Add(Me.TextBoxRAGear)
        Me.TabMotors.Controls.Add(Me.ComboBoxDEMicroSteps)
        Me.TabMotors.Controls.Add(Me.TextBoxDEGear)
        Me.TabMotors.Controls.Add(Me.ComboBoxRARotation)
        Me.TabMotors.Controls.Add(Me.Label2)
        Me.TabMotors.Controls.Add(Me.ComboBoxDERotation)
        Me.TabMotors.Controls.Add(Me.Label4)
        Me.TabMotors.Controls.Add(Me.TextBoxRAStepsRot)
        Me.TabMotors.Controls.Add(Me.TextBoxDEStepsRot)
        Me.TabMotors.Controls.Add(Me.Label5)
        Me.TabMotors.Controls.Add(Me.Label7)
        Me.TabMotors.Controls.Add(Me.Label16)
        Me.TabMotors.Controls.Add(Me.ButtonCopyDec2RA)
        Me.TabMotors.Controls.Add(Me.TextBoxDEHighCurrent)
        Me.TabMotors.Controls.Add(Me.ButtonRA2DEC)
        Me.TabMotors.Controls.Add(Me.TextBoxDELowCurrent)
        Me.TabMotors.Controls.Add(Me.Label14)
        Me.TabMotors.Controls.Add(Me.TextBoxRABacklash)
        Me.TabMotors.Controls.Add(Me.TextBoxDEBacklash)
        Me.TabMotors.Controls.Add(Me.Label13)
        Me.TabMotors.Controls.Add(Me.Label27)
        Me.TabMotors.Controls.Add(Me.Label25)
        Me.TabMotors.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabMotors.Location = New System.Drawing.Point(4, 29)
        Me.TabMotors.Name = "TabMotors"
        Me.TabMotors.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMotors.Size = New System.Drawing.Size(594, 255)
        Me.TabMotors.TabIndex = 1
        Me.TabMotors.Text = "  Motors  "
        '
        'ButtonImportMotors
        '
        Me.ButtonImportMotors.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonImportMotors.Location = New System.Drawing.Point(465, 6)
        Me.ButtonImportMotors.Name = "ButtonImportMotors"
        Me.ButtonImportMotors.Size = New System.Drawing.Size(121, 31)
        Me.ButtonImportMotors.TabIndex = 74
        Me.ButtonImportMotors.Text = "Import Motor"
        Me.ButtonImportMotors.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(524, 223)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(59, 16)
        Me.Label59.TabIndex = 38
        Me.Label59.Text = "0..20 sec"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(326, 221)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(118, 22)
        Me.Label58.TabIndex = 36
        Me.Label58.Text = "Settle Time::"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSettleTime
        '
        Me.TextBoxSettleTime.Location = New System.Drawing.Point(447, 223)
        Me.TextBoxSettleTime.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSettleTime.Name = "TextBoxSettleTime"
        Me.TextBoxSettleTime.Size = New System.Drawing.Size(73, 22)
        Me.TextBoxSettleTime.TabIndex = 37
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(527, 176)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(58, 16)
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "x (16..64)"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(285, 174)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 16)
        Me.Label53.TabIndex = 24
        Me.Label53.Text = "x"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(7, 171)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(123, 22)
        Me.Label54.TabIndex = 22
        Me.Label54.Text = "Speed Backlash:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabSpeed_Acceleration
        '
        Me.TabSpeed_Acceleration.BackColor = System.Drawing.SystemColors.Control
        Me.TabSpeed_Acceleration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSpeed_Acceleration.Controls.Add(Me.TextBoxMountName)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label57)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label56)
        Me.TabSpeed_Acceleration.Controls.Add(Me.ComboBoxMountID)
        Me.TabSpeed_Acceleration.Controls.Add(Me.LabelEnableEncoders)
        Me.TabSpeed_Acceleration.Controls.Add(Me.ComboBoxEnableEncoders)
        Me.TabSpeed_Acceleration.Controls.Add(Me.LabelEnableMotors)
        Me.TabSpeed_Acceleration.Controls.Add(Me.ComboBoxEnableMotors)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label19)
        Me.TabSpeed_Acceleration.Controls.Add(Me.ComboBoxCorrectTracking)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label12)
        Me.TabSpeed_Acceleration.Controls.Add(Me.ComboBoxPolarAlign)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label10)
        Me.TabSpeed_Acceleration.Controls.Add(Me.ComboBoxSpeedDefault)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label9)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label8)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label6)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label39)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label41)
        Me.TabSpeed_Acceleration.Controls.Add(Me.LabelSpeedMin)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label42)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label37)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label29)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label38)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label24)
        Me.TabSpeed_Acceleration.Controls.Add(Me.TextBoxSpeedMedium)
        Me.TabSpeed_Acceleration.Controls.Add(Me.TextBoxSpeedMax)
        Me.TabSpeed_Acceleration.Controls.Add(Me.TextBoxMaxSlewing)
        Me.TabSpeed_Acceleration.Controls.Add(Me.TextBoxGuidingSpeed)
        Me.TabSpeed_Acceleration.Controls.Add(Me.TextBoxAcceleration)
        Me.TabSpeed_Acceleration.Controls.Add(Me.TextBoxSpeedMin)
        Me.TabSpeed_Acceleration.Controls.Add(Me.ComboBoxMountType)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label15)
        Me.TabSpeed_Acceleration.Controls.Add(Me.Label40)
        Me.TabSpeed_Acceleration.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSpeed_Acceleration.Location = New System.Drawing.Point(4, 29)
        Me.TabSpeed_Acceleration.Name = "TabSpeed_Acceleration"
        Me.TabSpeed_Acceleration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSpeed_Acceleration.Size = New System.Drawing.Size(594, 255)
        Me.TabSpeed_Acceleration.TabIndex = 0
        Me.TabSpeed_Acceleration.Text = "  Mount+Speed  "
        '
        'TextBoxMountName
        '
        Me.TextBoxMountName.Location = New System.Drawing.Point(234, 17)
        Me.TextBoxMountName.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMountName.Name = "TextBoxMountName"
        Me.TextBoxMountName.Size = New System.Drawing.Size(137, 22)
        Me.TextBoxMountName.TabIndex = 3
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(13, 20)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(25, 22)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "ID:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(173, 19)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(58, 22)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "Name:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxMountID
        '
        Me.ComboBoxMountID.FormattingEnabled = True
        Me.ComboBoxMountID.Location = New System.Drawing.Point(38, 17)
        Me.ComboBoxMountID.Name = "ComboBoxMountID"
        Me.ComboBoxMountID.Size = New System.Drawing.Size(137, 24)
        Me.ComboBoxMountID.TabIndex = 1
        '
        'LabelEnableEncoders
        '
        Me.LabelEnableEncoders.Location = New System.Drawing.Point(235, 209)
        Me.LabelEnableEncoders.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEnableEncoders.Name = "LabelEnableEncoders"
        Me.LabelEnableEncoders.Size = New System.Drawing.Size(146, 24)
        Me.LabelEnableEncoders.TabIndex = 32
        Me.LabelEnableEncoders.Text = "Enable Encoders:"
        Me.LabelEnableEncoders.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxEnableEncoders
        '
        Me.ComboBoxEnableEncoders.AutoCompleteCustomSource.AddRange(New String() {"On", "Off"})
        Me.ComboBoxEnableEncoders.FormattingEnabled = True
        Me.ComboBoxEnableEncoders.Items.AddRange(New Object() {"Off", "On"})
        Me.ComboBoxEnableEncoders.Location = New System.Drawing.Point(382, 209)
        Me.ComboBoxEnableEncoders.Name = "ComboBoxEnableEncoders"
        Me.ComboBoxEnableEncoders.Size = New System.Drawing.Size(86, 24)
        Me.ComboBoxEnableEncoders.TabIndex = 33
        '
        'LabelEnableMotors
        '
        Me.LabelEnableMotors.Location = New System.Drawing.Point(19, 209)
        Me.LabelEnableMotors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEnableMotors.Name = "LabelEnableMotors"
        Me.LabelEnableMotors.Size = New System.Drawing.Size(119, 24)
        Me.LabelEnableMotors.TabIndex = 30
        Me.LabelEnableMotors.Text = "Enable Motors:"
        Me.LabelEnableMotors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxEnableMotors
        '
        Me.ComboBoxEnableMotors.AutoCompleteCustomSource.AddRange(New String() {"On", "Off"})
        Me.ComboBoxEnableMotors.FormattingEnabled = True
        Me.ComboBoxEnableMotors.Items.AddRange(New Object() {"Off", "On"})
        Me.ComboBoxEnableMotors.Location = New System.Drawing.Point(139, 209)
        Me.ComboBoxEnableMotors.Name = "ComboBoxEnableMotors"
        Me.ComboBoxEnableMotors.Size = New System.Drawing.Size(86, 24)
        Me.ComboBoxEnableMotors.TabIndex = 31
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(232, 166)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(149, 22)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Corrected Tracking:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxCorrectTracking
        '
        Me.ComboBoxCorrectTracking.AutoCompleteCustomSource.AddRange(New String() {"Apparent", "True"})
        Me.ComboBoxCorrectTracking.FormattingEnabled = True
        Me.ComboBoxCorrectTracking.Items.AddRange(New Object() {"Off", "On"})
        Me.ComboBoxCorrectTracking.Location = New System.Drawing.Point(382, 166)
        Me.ComboBoxCorrectTracking.Name = "ComboBoxCorrectTracking"
        Me.ComboBoxCorrectTracking.Size = New System.Drawing.Size(86, 24)
        Me.ComboBoxCorrectTracking.TabIndex = 29
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(262, 140)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 22)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Polar Alignment:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxPolarAlign
        '
        Me.ComboBoxPolarAlign.FormattingEnabled = True
        Me.ComboBoxPolarAlign.Items.AddRange(New Object() {"Apparent", "True"})
        Me.ComboBoxPolarAlign.Location = New System.Drawing.Point(382, 139)
        Me.ComboBoxPolarAlign.Name = "ComboBoxPolarAlign"
        Me.ComboBoxPolarAlign.Size = New System.Drawing.Size(86, 24)
        Me.ComboBoxPolarAlign.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(19, 166)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 24)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Default:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxSpeedDefault
        '
        Me.ComboBoxSpeedDefault.AutoCompleteCustomSource.AddRange(New String() {"Guiding", "Slow", "Medium", "Fast", "Max"})
        Me.ComboBoxSpeedDefault.FormattingEnabled = True
        Me.ComboBoxSpeedDefault.Items.AddRange(New Object() {"Guiding", "Slow", "Medium", "Fast", "Max"})
        Me.ComboBoxSpeedDefault.Location = New System.Drawing.Point(139, 166)
        Me.ComboBoxSpeedDefault.Name = "ComboBoxSpeedDefault"
        Me.ComboBoxSpeedDefault.Size = New System.Drawing.Size(86, 24)
        Me.ComboBoxSpeedDefault.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(226, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 16)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "x"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(226, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 16)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "x"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(226, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "x"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(468, 93)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(76, 19)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "(0.1..25)"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(262, 67)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(119, 27)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "Guiding speed:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSpeedMin
        '
        Me.LabelSpeedMin.Location = New System.Drawing.Point(19, 139)
        Me.LabelSpeedMin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSpeedMin.Name = "LabelSpeedMin"
        Me.LabelSpeedMin.Size = New System.Drawing.Size(119, 24)
        Me.LabelSpeedMin.TabIndex = 21
        Me.LabelSpeedMin.Text = "Slow:"
        Me.LabelSpeedMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(262, 90)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(119, 22)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "Acceleration:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(6, 68)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(132, 22)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "Max Slewing speed:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(28, 112)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 24)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "Medium:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(226, 71)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 16)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "x"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(19, 90)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(119, 21)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Fast:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSpeedMedium
        '
        Me.TextBoxSpeedMedium.Location = New System.Drawing.Point(139, 116)
        Me.TextBoxSpeedMedium.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSpeedMedium.Name = "TextBoxSpeedMedium"
        Me.TextBoxSpeedMedium.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxSpeedMedium.TabIndex = 19
        '
        'TextBoxSpeedMax
        '
        Me.TextBoxSpeedMax.Location = New System.Drawing.Point(139, 92)
        Me.TextBoxSpeedMax.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSpeedMax.Name = "TextBoxSpeedMax"
        Me.TextBoxSpeedMax.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxSpeedMax.TabIndex = 13
        '
        'TextBoxMaxSlewing
        '
        Me.TextBoxMaxSlewing.Location = New System.Drawing.Point(139, 68)
        Me.TextBoxMaxSlewing.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMaxSlewing.Name = "TextBoxMaxSlewing"
        Me.TextBoxMaxSlewing.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxMaxSlewing.TabIndex = 7
        '
        'TextBoxGuidingSpeed
        '
        Me.TextBoxGuidingSpeed.Location = New System.Drawing.Point(382, 66)
        Me.TextBoxGuidingSpeed.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxGuidingSpeed.Name = "TextBoxGuidingSpeed"
        Me.TextBoxGuidingSpeed.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxGuidingSpeed.TabIndex = 10
        '
        'TextBoxAcceleration
        '
        Me.TextBoxAcceleration.Location = New System.Drawing.Point(382, 90)
        Me.TextBoxAcceleration.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxAcceleration.Name = "TextBoxAcceleration"
        Me.TextBoxAcceleration.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxAcceleration.TabIndex = 16
        '
        'TextBoxSpeedMin
        '
        Me.TextBoxSpeedMin.Location = New System.Drawing.Point(139, 141)
        Me.TextBoxSpeedMin.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSpeedMin.Name = "TextBoxSpeedMin"
        Me.TextBoxSpeedMin.Size = New System.Drawing.Size(86, 22)
        Me.TextBoxSpeedMin.TabIndex = 22
        '
        'ComboBoxMountType
        '
        Me.ComboBoxMountType.FormattingEnabled = True
        Me.ComboBoxMountType.Location = New System.Drawing.Point(420, 17)
        Me.ComboBoxMountType.Name = "ComboBoxMountType"
        Me.ComboBoxMountType.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxMountType.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(361, 19)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 22)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Type:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(468, 70)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(78, 19)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = "(0.01..1.0)"
        '
        'TabControl_Pages
        '
        Me.TabControl_Pages.Controls.Add(Me.TabSpeed_Acceleration)
        Me.TabControl_Pages.Controls.Add(Me.TabMotors)
        Me.TabControl_Pages.Controls.Add(Me.TabEncoder)
        Me.TabControl_Pages.Controls.Add(Me.TabLimits)
        Me.TabControl_Pages.Controls.Add(Me.TabSite)
        Me.TabControl_Pages.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl_Pages.Location = New System.Drawing.Point(6, 173)
        Me.TabControl_Pages.Name = "TabControl_Pages"
        Me.TabControl_Pages.SelectedIndex = 0
        Me.TabControl_Pages.Size = New System.Drawing.Size(602, 288)
        Me.TabControl_Pages.TabIndex = 17
        '
        'TabEncoder
        '
        Me.TabEncoder.BackColor = System.Drawing.SystemColors.Control
        Me.TabEncoder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabEncoder.Controls.Add(Me.LabelNoEncoder)
        Me.TabEncoder.Controls.Add(Me.Label65)
        Me.TabEncoder.Controls.Add(Me.Label64)
        Me.TabEncoder.Controls.Add(Me.Label63)
        Me.TabEncoder.Controls.Add(Me.ComboBoxEncoderSyncMode)
        Me.TabEncoder.Controls.Add(Me.Label62)
        Me.TabEncoder.Controls.Add(Me.ComboBoxEncoderRARotation)
        Me.TabEncoder.Controls.Add(Me.ComboBoxEncoderDERotation)
        Me.TabEncoder.Controls.Add(Me.Label61)
        Me.TabEncoder.Controls.Add(Me.TextBoxEncoderDEPulse)
        Me.TabEncoder.Controls.Add(Me.TextBoxEncoderRAPulse)
        Me.TabEncoder.Controls.Add(Me.Label60)
        Me.TabEncoder.Controls.Add(Me.Label55)
        Me.TabEncoder.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabEncoder.Location = New System.Drawing.Point(4, 29)
        Me.TabEncoder.Name = "TabEncoder"
        Me.TabEncoder.Size = New System.Drawing.Size(594, 255)
        Me.TabEncoder.TabIndex = 4
        Me.TabEncoder.Text = "Encoder"
        '
        'LabelNoEncoder
        '
        Me.LabelNoEncoder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNoEncoder.ForeColor = System.Drawing.Color.Red
        Me.LabelNoEncoder.Location = New System.Drawing.Point(4, 193)
        Me.LabelNoEncoder.Name = "LabelNoEncoder"
        Me.LabelNoEncoder.Size = New System.Drawing.Size(585, 25)
        Me.LabelNoEncoder.TabIndex = 46
        Me.LabelNoEncoder.Text = "Encoder not available!"
        Me.LabelNoEncoder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(397, 139)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 16)
        Me.Label65.TabIndex = 11
        Me.Label65.Text = "sec"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(524, 49)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(56, 16)
        Me.Label64.TabIndex = 5
        Me.Label64.Text = "(0..3600)"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(143, 135)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(100, 22)
        Me.Label63.TabIndex = 9
        Me.Label63.Text = "Sync Mode:"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxEncoderSyncMode
        '
        Me.ComboBoxEncoderSyncMode.FormattingEnabled = True
        Me.ComboBoxEncoderSyncMode.Location = New System.Drawing.Point(246, 135)
        Me.ComboBoxEncoderSyncMode.Name = "ComboBoxEncoderSyncMode"
        Me.ComboBoxEncoderSyncMode.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxEncoderSyncMode.TabIndex = 10
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(24, 80)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(107, 22)
        Me.Label62.TabIndex = 6
        Me.Label62.Text = "Rotation:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxEncoderRARotation
        '
        Me.ComboBoxEncoderRARotation.FormattingEnabled = True
        Me.ComboBoxEncoderRARotation.Location = New System.Drawing.Point(134, 80)
        Me.ComboBoxEncoderRARotation.Name = "ComboBoxEncoderRARotation"
        Me.ComboBoxEncoderRARotation.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxEncoderRARotation.TabIndex = 7
        '
        'ComboBoxEncoderDERotation
        '
        Me.ComboBoxEncoderDERotation.FormattingEnabled = True
        Me.ComboBoxEncoderDERotation.Location = New System.Drawing.Point(374, 80)
        Me.ComboBoxEncoderDERotation.Name = "ComboBoxEncoderDERotation"
        Me.ComboBoxEncoderDERotation.Size = New System.Drawing.Size(148, 24)
        Me.ComboBoxEncoderDERotation.TabIndex = 8
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(4, 44)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(127, 22)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "Pulse per Deg:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxEncoderDEPulse
        '
        Me.TextBoxEncoderDEPulse.Location = New System.Drawing.Point(374, 47)
        Me.TextBoxEncoderDEPulse.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxEncoderDEPulse.Name = "TextBoxEncoderDEPulse"
        Me.TextBoxEncoderDEPulse.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxEncoderDEPulse.TabIndex = 4
        '
        'TextBoxEncoderRAPulse
        '
        Me.TextBoxEncoderRAPulse.Location = New System.Drawing.Point(134, 47)
        Me.TextBoxEncoderRAPulse.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxEncoderRAPulse.Name = "TextBoxEncoderRAPulse"
        Me.TextBoxEncoderRAPulse.Size = New System.Drawing.Size(148, 22)
        Me.TextBoxEncoderRAPulse.TabIndex = 3
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(410, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(48, 20)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = "DEC"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(182, 16)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(44, 20)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "R.A."
        '
        'TabSite
        '
        Me.TabSite.BackColor = System.Drawing.SystemColors.Control
        Me.TabSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSite.Controls.Add(Me.LabelOnlyAtHome)
        Me.TabSite.Controls.Add(Me.ButtonExportLLH)
        Me.TabSite.Controls.Add(Me.ButtonImportSites)
        Me.TabSite.Controls.Add(Me.Label45)
        Me.TabSite.Controls.Add(Me.Label44)
        Me.TabSite.Controls.Add(Me.Label43)
        Me.TabSite.Controls.Add(Me.Label32)
        Me.TabSite.Controls.Add(Me.Label21)
        Me.TabSite.Controls.Add(Me.Label20)
        Me.TabSite.Controls.Add(Me.TextBoxSite4Elev)
        Me.TabSite.Controls.Add(Me.TextBoxSite3Elev)
        Me.TabSite.Controls.Add(Me.TextBoxSite2Elev)
        Me.TabSite.Controls.Add(Me.TextBoxSite1Elev)
        Me.TabSite.Controls.Add(Me.TextBoxSite4LonMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite4LonDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite4Lon)
        Me.TabSite.Controls.Add(Me.TextBoxSite4LatMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite4LatDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite4Lat)
        Me.TabSite.Controls.Add(Me.TextBoxSite4Zone)
        Me.TabSite.Controls.Add(Me.TextBoxSite4Name)
        Me.TabSite.Controls.Add(Me.TextBoxSite3LonMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite3LonDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite3Lon)
        Me.TabSite.Controls.Add(Me.TextBoxSite3LatMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite3LatDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite3Lat)
        Me.TabSite.Controls.Add(Me.TextBoxSite3Zone)
        Me.TabSite.Controls.Add(Me.TextBoxSite3Name)
        Me.TabSite.Controls.Add(Me.TextBoxSite2LonMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite2LonDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite2Lon)
        Me.TabSite.Controls.Add(Me.TextBoxSite2LatMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite2LatDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite2Lat)
        Me.TabSite.Controls.Add(Me.TextBoxSite2Zone)
        Me.TabSite.Controls.Add(Me.TextBoxSite2Name)
        Me.TabSite.Controls.Add(Me.TextBoxSite1LonMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite1LonDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite1Lon)
        Me.TabSite.Controls.Add(Me.TextBoxSite1LatMin)
        Me.TabSite.Controls.Add(Me.TextBoxSite1LatDeg)
        Me.TabSite.Controls.Add(Me.ComboBoxSite1Lat)
        Me.TabSite.Controls.Add(Me.TextBoxSite1Zone)
        Me.TabSite.Controls.Add(Me.TextBoxSite1Name)
        Me.TabSite.Controls.Add(Me.ComboBoxActivSite)
        Me.TabSite.Location = New System.Drawing.Point(4, 29)
        Me.TabSite.Name = "TabSite"
        Me.TabSite.Size = New System.Drawing.Size(594, 255)
        Me.TabSite.TabIndex = 3
        Me.TabSite.Text = "  Sites  "
        '
        'LabelOnlyAtHome
        '
        Me.LabelOnlyAtHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOnlyAtHome.ForeColor = System.Drawing.Color.Red
        Me.LabelOnlyAtHome.Location = New System.Drawing.Point(3, 192)
        Me.LabelOnlyAtHome.Name = "LabelOnlyAtHome"
        Me.LabelOnlyAtHome.Size = New System.Drawing.Size(587, 25)
        Me.LabelOnlyAtHome.TabIndex = 45
        Me.LabelOnlyAtHome.Text = "Site definition can only be change at home-position!"
        Me.LabelOnlyAtHome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonExportLLH
        '
        Me.ButtonExportLLH.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExportLLH.Location = New System.Drawing.Point(359, 15)
        Me.ButtonExportLLH.Name = "ButtonExportLLH"
        Me.ButtonExportLLH.Size = New System.Drawing.Size(100, 31)
        Me.ButtonExportLLH.TabIndex = 44
        Me.ButtonExportLLH.Text = "Export LLH"
        Me.ButtonExportLLH.UseVisualStyleBackColor = True
        '
        'ButtonImportSites
        '
        Me.ButtonImportSites.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonImportSites.Location = New System.Drawing.Point(469, 15)
        Me.ButtonImportSites.Name = "ButtonImportSites"
        Me.ButtonImportSites.Size = New System.Drawing.Size(100, 31)
        Me.ButtonImportSites.TabIndex = 43
        Me.ButtonImportSites.Text = "Import Sites"
        Me.ButtonImportSites.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(36, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 16)
        Me.Label45.TabIndex = 42
        Me.Label45.Text = "Selected Site:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(515, 65)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(51, 16)
        Me.Label44.TabIndex = 41
        Me.Label44.Text = "Elev. m"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(385, 65)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 16)
        Me.Label43.TabIndex = 40
        Me.Label43.Text = "Longitude  °   '"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(231, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 16)
        Me.Label32.TabIndex = 39
        Me.Label32.Text = "Latitude  °   '"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(130, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 16)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Zone=UT-"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 16)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Name"
        '
        'TextBoxSite4Elev
        '
        Me.TextBoxSite4Elev.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite4Elev.Location = New System.Drawing.Point(516, 170)
        Me.TextBoxSite4Elev.Name = "TextBoxSite4Elev"
        Me.TextBoxSite4Elev.Size = New System.Drawing.Size(53, 22)
        Me.TextBoxSite4Elev.TabIndex = 36
        '
        'TextBoxSite3Elev
        '
        Me.TextBoxSite3Elev.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite3Elev.Location = New System.Drawing.Point(516, 142)
        Me.TextBoxSite3Elev.Name = "TextBoxSite3Elev"
        Me.TextBoxSite3Elev.Size = New System.Drawing.Size(53, 22)
        Me.TextBoxSite3Elev.TabIndex = 35
        '
        'TextBoxSite2Elev
        '
        Me.TextBoxSite2Elev.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite2Elev.Location = New System.Drawing.Point(516, 114)
        Me.TextBoxSite2Elev.Name = "TextBoxSite2Elev"
        Me.TextBoxSite2Elev.Size = New System.Drawing.Size(53, 22)
        Me.TextBoxSite2Elev.TabIndex = 34
        '
        'TextBoxSite1Elev
        '
        Me.TextBoxSite1Elev.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite1Elev.Location = New System.Drawing.Point(516, 86)
        Me.TextBoxSite1Elev.Name = "TextBoxSite1Elev"
        Me.TextBoxSite1Elev.Size = New System.Drawing.Size(53, 22)
        Me.TextBoxSite1Elev.TabIndex = 33
        '
        'TextBoxSite4LonMin
        '
        Me.TextBoxSite4LonMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite4LonMin.Location = New System.Drawing.Point(454, 171)
        Me.TextBoxSite4LonMin.Name = "TextBoxSite4LonMin"
        Me.TextBoxSite4LonMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite4LonMin.TabIndex = 32
        '
        'TextBoxSite4LonDeg
        '
        Me.TextBoxSite4LonDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite4LonDeg.Location = New System.Drawing.Point(407, 171)
        Me.TextBoxSite4LonDeg.Name = "TextBoxSite4LonDeg"
        Me.TextBoxSite4LonDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite4LonDeg.TabIndex = 31
        '
        'ComboBoxSite4Lon
        '
        Me.ComboBoxSite4Lon.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite4Lon.FormattingEnabled = True
        Me.ComboBoxSite4Lon.Items.AddRange(New Object() {"W", "E"})
        Me.ComboBoxSite4Lon.Location = New System.Drawing.Point(359, 170)
        Me.ComboBoxSite4Lon.Name = "ComboBoxSite4Lon"
        Me.ComboBoxSite4Lon.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite4Lon.TabIndex = 30
        '
        'TextBoxSite4LatMin
        '
        Me.TextBoxSite4LatMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite4LatMin.Location = New System.Drawing.Point(297, 171)
        Me.TextBoxSite4LatMin.Name = "TextBoxSite4LatMin"
        Me.TextBoxSite4LatMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite4LatMin.TabIndex = 29
        '
        'TextBoxSite4LatDeg
        '
        Me.TextBoxSite4LatDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite4LatDeg.Location = New System.Drawing.Point(250, 171)
        Me.TextBoxSite4LatDeg.Name = "TextBoxSite4LatDeg"
        Me.TextBoxSite4LatDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite4LatDeg.TabIndex = 28
        '
        'ComboBoxSite4Lat
        '
        Me.ComboBoxSite4Lat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite4Lat.FormattingEnabled = True
        Me.ComboBoxSite4Lat.Items.AddRange(New Object() {"N", "S"})
        Me.ComboBoxSite4Lat.Location = New System.Drawing.Point(202, 170)
        Me.ComboBoxSite4Lat.Name = "ComboBoxSite4Lat"
        Me.ComboBoxSite4Lat.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite4Lat.TabIndex = 27
        '
        'TextBoxSite4Zone
        '
        Me.TextBoxSite4Zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite4Zone.Location = New System.Drawing.Point(135, 171)
        Me.TextBoxSite4Zone.Name = "TextBoxSite4Zone"
        Me.TextBoxSite4Zone.Size = New System.Drawing.Size(55, 22)
        Me.TextBoxSite4Zone.TabIndex = 26
        '
        'TextBoxSite4Name
        '
        Me.TextBoxSite4Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite4Name.Location = New System.Drawing.Point(6, 171)
        Me.TextBoxSite4Name.MaxLength = 14
        Me.TextBoxSite4Name.Name = "TextBoxSite4Name"
        Me.TextBoxSite4Name.Size = New System.Drawing.Size(119, 22)
        Me.TextBoxSite4Name.TabIndex = 25
        '
        'TextBoxSite3LonMin
        '
        Me.TextBoxSite3LonMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite3LonMin.Location = New System.Drawing.Point(454, 143)
        Me.TextBoxSite3LonMin.Name = "TextBoxSite3LonMin"
        Me.TextBoxSite3LonMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite3LonMin.TabIndex = 24
        '
        'TextBoxSite3LonDeg
        '
        Me.TextBoxSite3LonDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite3LonDeg.Location = New System.Drawing.Point(407, 143)
        Me.TextBoxSite3LonDeg.Name = "TextBoxSite3LonDeg"
        Me.TextBoxSite3LonDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite3LonDeg.TabIndex = 23
        '
        'ComboBoxSite3Lon
        '
        Me.ComboBoxSite3Lon.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite3Lon.FormattingEnabled = True
        Me.ComboBoxSite3Lon.Items.AddRange(New Object() {"W", "E"})
        Me.ComboBoxSite3Lon.Location = New System.Drawing.Point(359, 142)
        Me.ComboBoxSite3Lon.Name = "ComboBoxSite3Lon"
        Me.ComboBoxSite3Lon.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite3Lon.TabIndex = 22
        '
        'TextBoxSite3LatMin
        '
        Me.TextBoxSite3LatMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite3LatMin.Location = New System.Drawing.Point(297, 143)
        Me.TextBoxSite3LatMin.Name = "TextBoxSite3LatMin"
        Me.TextBoxSite3LatMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite3LatMin.TabIndex = 21
        '
        'TextBoxSite3LatDeg
        '
        Me.TextBoxSite3LatDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite3LatDeg.Location = New System.Drawing.Point(250, 143)
        Me.TextBoxSite3LatDeg.Name = "TextBoxSite3LatDeg"
        Me.TextBoxSite3LatDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite3LatDeg.TabIndex = 20
        '
        'ComboBoxSite3Lat
        '
        Me.ComboBoxSite3Lat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite3Lat.FormattingEnabled = True
        Me.ComboBoxSite3Lat.Items.AddRange(New Object() {"N", "S"})
        Me.ComboBoxSite3Lat.Location = New System.Drawing.Point(202, 142)
        Me.ComboBoxSite3Lat.Name = "ComboBoxSite3Lat"
        Me.ComboBoxSite3Lat.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite3Lat.TabIndex = 19
        '
        'TextBoxSite3Zone
        '
        Me.TextBoxSite3Zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite3Zone.Location = New System.Drawing.Point(135, 143)
        Me.TextBoxSite3Zone.Name = "TextBoxSite3Zone"
        Me.TextBoxSite3Zone.Size = New System.Drawing.Size(55, 22)
        Me.TextBoxSite3Zone.TabIndex = 18
        '
        'TextBoxSite3Name
        '
        Me.TextBoxSite3Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite3Name.Location = New System.Drawing.Point(6, 143)
        Me.TextBoxSite3Name.MaxLength = 14
        Me.TextBoxSite3Name.Name = "TextBoxSite3Name"
        Me.TextBoxSite3Name.Size = New System.Drawing.Size(119, 22)
        Me.TextBoxSite3Name.TabIndex = 17
        '
        'TextBoxSite2LonMin
        '
        Me.TextBoxSite2LonMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite2LonMin.Location = New System.Drawing.Point(454, 115)
        Me.TextBoxSite2LonMin.Name = "TextBoxSite2LonMin"
        Me.TextBoxSite2LonMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite2LonMin.TabIndex = 16
        '
        'TextBoxSite2LonDeg
        '
        Me.TextBoxSite2LonDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite2LonDeg.Location = New System.Drawing.Point(407, 115)
        Me.TextBoxSite2LonDeg.Name = "TextBoxSite2LonDeg"
        Me.TextBoxSite2LonDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite2LonDeg.TabIndex = 15
        '
        'ComboBoxSite2Lon
        '
        Me.ComboBoxSite2Lon.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite2Lon.FormattingEnabled = True
        Me.ComboBoxSite2Lon.Items.AddRange(New Object() {"W", "E"})
        Me.ComboBoxSite2Lon.Location = New System.Drawing.Point(359, 114)
        Me.ComboBoxSite2Lon.Name = "ComboBoxSite2Lon"
        Me.ComboBoxSite2Lon.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite2Lon.TabIndex = 14
        '
        'TextBoxSite2LatMin
        '
        Me.TextBoxSite2LatMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite2LatMin.Location = New System.Drawing.Point(297, 115)
        Me.TextBoxSite2LatMin.Name = "TextBoxSite2LatMin"
        Me.TextBoxSite2LatMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite2LatMin.TabIndex = 13
        '
        'TextBoxSite2LatDeg
        '
        Me.TextBoxSite2LatDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite2LatDeg.Location = New System.Drawing.Point(250, 115)
        Me.TextBoxSite2LatDeg.Name = "TextBoxSite2LatDeg"
        Me.TextBoxSite2LatDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite2LatDeg.TabIndex = 12
        '
        'ComboBoxSite2Lat
        '
        Me.ComboBoxSite2Lat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite2Lat.FormattingEnabled = True
        Me.ComboBoxSite2Lat.Items.AddRange(New Object() {"N", "S"})
        Me.ComboBoxSite2Lat.Location = New System.Drawing.Point(202, 114)
        Me.ComboBoxSite2Lat.Name = "ComboBoxSite2Lat"
        Me.ComboBoxSite2Lat.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite2Lat.TabIndex = 11
        '
        'TextBoxSite2Zone
        '
        Me.TextBoxSite2Zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite2Zone.Location = New System.Drawing.Point(135, 115)
        Me.TextBoxSite2Zone.Name = "TextBoxSite2Zone"
        Me.TextBoxSite2Zone.Size = New System.Drawing.Size(55, 22)
        Me.TextBoxSite2Zone.TabIndex = 10
        '
        'TextBoxSite2Name
        '
        Me.TextBoxSite2Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite2Name.Location = New System.Drawing.Point(6, 115)
        Me.TextBoxSite2Name.MaxLength = 14
        Me.TextBoxSite2Name.Name = "TextBoxSite2Name"
        Me.TextBoxSite2Name.Size = New System.Drawing.Size(119, 22)
        Me.TextBoxSite2Name.TabIndex = 9
        '
        'TextBoxSite1LonMin
        '
        Me.TextBoxSite1LonMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite1LonMin.Location = New System.Drawing.Point(454, 87)
        Me.TextBoxSite1LonMin.Name = "TextBoxSite1LonMin"
        Me.TextBoxSite1LonMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite1LonMin.TabIndex = 8
        '
        'TextBoxSite1LonDeg
        '
        Me.TextBoxSite1LonDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite1LonDeg.Location = New System.Drawing.Point(407, 87)
        Me.TextBoxSite1LonDeg.Name = "TextBoxSite1LonDeg"
        Me.TextBoxSite1LonDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite1LonDeg.TabIndex = 7
        '
        'ComboBoxSite1Lon
        '
        Me.ComboBoxSite1Lon.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite1Lon.FormattingEnabled = True
        Me.ComboBoxSite1Lon.Items.AddRange(New Object() {"W", "E"})
        Me.ComboBoxSite1Lon.Location = New System.Drawing.Point(359, 86)
        Me.ComboBoxSite1Lon.Name = "ComboBoxSite1Lon"
        Me.ComboBoxSite1Lon.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite1Lon.TabIndex = 6
        '
        'TextBoxSite1LatMin
        '
        Me.TextBoxSite1LatMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite1LatMin.Location = New System.Drawing.Point(297, 87)
        Me.TextBoxSite1LatMin.Name = "TextBoxSite1LatMin"
        Me.TextBoxSite1LatMin.Size = New System.Drawing.Size(49, 22)
        Me.TextBoxSite1LatMin.TabIndex = 5
        '
        'TextBoxSite1LatDeg
        '
        Me.TextBoxSite1LatDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite1LatDeg.Location = New System.Drawing.Point(250, 87)
        Me.TextBoxSite1LatDeg.Name = "TextBoxSite1LatDeg"
        Me.TextBoxSite1LatDeg.Size = New System.Drawing.Size(41, 22)
        Me.TextBoxSite1LatDeg.TabIndex = 4
        '
        'ComboBoxSite1Lat
        '
        Me.ComboBoxSite1Lat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSite1Lat.FormattingEnabled = True
        Me.ComboBoxSite1Lat.Items.AddRange(New Object() {"N", "S"})
        Me.ComboBoxSite1Lat.Location = New System.Drawing.Point(202, 86)
        Me.ComboBoxSite1Lat.Name = "ComboBoxSite1Lat"
        Me.ComboBoxSite1Lat.Size = New System.Drawing.Size(42, 24)
        Me.ComboBoxSite1Lat.TabIndex = 3
        '
        'TextBoxSite1Zone
        '
        Me.TextBoxSite1Zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite1Zone.Location = New System.Drawing.Point(135, 87)
        Me.TextBoxSite1Zone.Name = "TextBoxSite1Zone"
        Me.TextBoxSite1Zone.Size = New System.Drawing.Size(55, 22)
        Me.TextBoxSite1Zone.TabIndex = 2
        '
        'TextBoxSite1Name
        '
        Me.TextBoxSite1Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSite1Name.Location = New System.Drawing.Point(6, 87)
        Me.TextBoxSite1Name.MaxLength = 14
        Me.TextBoxSite1Name.Name = "TextBoxSite1Name"
        Me.TextBoxSite1Name.Size = New System.Drawing.Size(119, 22)
        Me.TextBoxSite1Name.TabIndex = 1
        '
        'ComboBoxActivSite
        '
        Me.ComboBoxActivSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxActivSite.FormattingEnabled = True
        Me.ComboBoxActivSite.Items.AddRange(New Object() {"Site_0", "Site_1", "Site_2", "Site_3"})
        Me.ComboBoxActivSite.Location = New System.Drawing.Point(135, 19)
        Me.ComboBoxActivSite.Name = "ComboBoxActivSite"
        Me.ComboBoxActivSite.Size = New System.Drawing.Size(155, 24)
        Me.ComboBoxActivSite.TabIndex = 0
        '
        'TextBoxIP
        '
        Me.TextBoxIP.Location = New System.Drawing.Point(92, 45)
        Me.TextBoxIP.Name = "TextBoxIP"
        Me.TextBoxIP.Size = New System.Drawing.Size(165, 22)
        Me.TextBoxIP.TabIndex = 6
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(33, 41)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(51, 26)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = "IP"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonConnectIP
        '
        Me.ButtonConnectIP.BackColor = System.Drawing.Color.LawnGreen
        Me.ButtonConnectIP.Location = New System.Drawing.Point(268, 41)
        Me.ButtonConnectIP.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonConnectIP.Name = "ButtonConnectIP"
        Me.ButtonConnectIP.Size = New System.Drawing.Size(113, 31)
        Me.ButtonConnectIP.TabIndex = 7
        Me.ButtonConnectIP.Text = "Connect IP"
        Me.ButtonConnectIP.UseVisualStyleBackColor = False
        '
        'ProgressBarLoad
        '
        Me.ProgressBarLoad.Location = New System.Drawing.Point(92, 103)
        Me.ProgressBarLoad.Name = "ProgressBarLoad"
        Me.ProgressBarLoad.Size = New System.Drawing.Size(512, 12)
        Me.ProgressBarLoad.Step = 1
        Me.ProgressBarLoad.TabIndex = 11
        '
        'LabelWhat2Do
        '
        Me.LabelWhat2Do.Location = New System.Drawing.Point(12, 99)
        Me.LabelWhat2Do.Name = "LabelWhat2Do"
        Me.LabelWhat2Do.Size = New System.Drawing.Size(74, 20)
        Me.LabelWhat2Do.TabIndex = 10
        Me.LabelWhat2Do.Text = "What2Do"
        Me.LabelWhat2Do.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelWhat2Do.Visible = False
        '
        'TimerComPort
        '
        Me.TimerComPort.Interval = 4000
        '
        'DialogTeenAstro
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 538)
        Me.Controls.Add(Me.ButtonSyncTime)
        Me.Controls.Add(Me.LabelWhat2Do)
        Me.Controls.Add(Me.ProgressBarLoad)
        Me.Controls.Add(Me.ButtonConnectIP)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.TextBoxIP)
        Me.Controls.Add(Me.TabControl_Pages)
        Me.Controls.Add(Me.LabelFirmware)
        Me.Controls.Add(Me.ButtonCOMRefresh)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ButtonCOMWriteData)
        Me.Controls.Add(Me.ButtonFileSave)
        Me.Controls.Add(Me.ButtonFileLoad)
        Me.Controls.Add(Me.ButtonCOMGetData)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonConnectCom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxPort)
        Me.Controls.Add(Me.TextBoxKommentar)
        Me.Controls.Add(Me.Label22)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(631, 585)
        Me.MinimumSize = New System.Drawing.Size(631, 585)
        Me.Name = "DialogTeenAstro"
        Me.Text = "TeenAstroConfig"
        Me.TabLimits.ResumeLayout(False)
        Me.TabLimits.PerformLayout()
        Me.TabMotors.ResumeLayout(False)
        Me.TabMotors.PerformLayout()
        Me.TabSpeed_Acceleration.ResumeLayout(False)
        Me.TabSpeed_Acceleration.PerformLayout()
        Me.TabControl_Pages.ResumeLayout(False)
        Me.TabEncoder.ResumeLayout(False)
        Me.TabEncoder.PerformLayout()
        Me.TabSite.ResumeLayout(False)
        Me.TabSite.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ComboBoxPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonConnectCom As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents MSComm As System.IO.Ports.SerialPort
    Friend WithEvents ButtonCOMGetData As System.Windows.Forms.Button
    Friend WithEvents TextBoxRAGear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDEGear As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDEStepsRot As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRAStepsRot As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLimitOverhead As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonFileLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonFileSave As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonCOMWriteData As System.Windows.Forms.Button
    Friend WithEvents LabelFirmware As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDEBacklash As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRABacklash As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDELowCurrent As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRALowCurrent As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDEHighCurrent As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRAHighCurrent As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPastMeridianWest As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPastMeridianEast As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKommentar As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLimitHorizon As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ButtonRA2DEC As System.Windows.Forms.Button
    Friend WithEvents ButtonCopyDec2RA As System.Windows.Forms.Button
    Friend WithEvents ButtonCOMRefresh As System.Windows.Forms.Button
    Friend WithEvents LabelF0 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label_deg1 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDERotation As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxRARotation As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxDEMicroSteps As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxRAMicroSteps As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TimerStart As System.Windows.Forms.Timer
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLimitUnderPol As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents TabLimits As TabPage
    Friend WithEvents TabMotors As TabPage
    Friend WithEvents TabSpeed_Acceleration As TabPage
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents LabelSpeedMin As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents TextBoxSpeedMedium As TextBox
    Friend WithEvents TextBoxSpeedMax As TextBox
    Friend WithEvents TextBoxMaxSlewing As TextBox
    Friend WithEvents TextBoxGuidingSpeed As TextBox
    Friend WithEvents TextBoxAcceleration As TextBox
    Friend WithEvents TextBoxSpeedMin As TextBox
    Friend WithEvents ComboBoxMountType As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TabControl_Pages As TabControl
    Friend WithEvents TabSite As TabPage
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents ComboBoxSpeedDefault As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents ComboBoxCorrectTracking As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ComboBoxPolarAlign As ComboBox
    Friend WithEvents TextBoxSite1LatMin As TextBox
    Friend WithEvents TextBoxSite1LatDeg As TextBox
    Friend WithEvents ComboBoxSite1Lat As ComboBox
    Friend WithEvents TextBoxSite1Zone As TextBox
    Friend WithEvents TextBoxSite1Name As TextBox
    Friend WithEvents ComboBoxActivSite As ComboBox
    Friend WithEvents TextBoxSite1LonMin As TextBox
    Friend WithEvents TextBoxSite1LonDeg As TextBox
    Friend WithEvents ComboBoxSite1Lon As ComboBox
    Friend WithEvents TextBoxSite4LonMin As TextBox
    Friend WithEvents TextBoxSite4LonDeg As TextBox
    Friend WithEvents ComboBoxSite4Lon As ComboBox
    Friend WithEvents TextBoxSite4LatMin As TextBox
    Friend WithEvents TextBoxSite4LatDeg As TextBox
    Friend WithEvents ComboBoxSite4Lat As ComboBox
    Friend WithEvents TextBoxSite4Zone As TextBox
    Friend WithEvents TextBoxSite4Name As TextBox
    Friend WithEvents TextBoxSite3LonMin As TextBox
    Friend WithEvents TextBoxSite3LonDeg As TextBox
    Friend WithEvents ComboBoxSite3Lon As ComboBox
    Friend WithEvents TextBoxSite3LatMin As TextBox
    Friend WithEvents TextBoxSite3LatDeg As TextBox
    Friend WithEvents ComboBoxSite3Lat As ComboBox
    Friend WithEvents TextBoxSite3Zone As TextBox
    Friend WithEvents TextBoxSite3Name As TextBox
    Friend WithEvents TextBoxSite2LonMin As TextBox
    Friend WithEvents TextBoxSite2LonDeg As TextBox
    Friend WithEvents ComboBoxSite2Lon As ComboBox
    Friend WithEvents TextBoxSite2LatMin As TextBox
    Friend WithEvents TextBoxSite2LatDeg As TextBox
    Friend WithEvents ComboBoxSite2Lat As ComboBox
    Friend WithEvents TextBoxSite2Zone As TextBox
    Friend WithEvents TextBoxSite2Name As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSite4Elev As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSite3Elev As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSite2Elev As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSite1Elev As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ButtonImportSites As System.Windows.Forms.Button
    Friend WithEvents ButtonExportLLH As System.Windows.Forms.Button
    Friend WithEvents TextBoxIP As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ButtonConnectIP As System.Windows.Forms.Button
    Friend WithEvents ProgressBarLoad As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelWhat2Do As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMaxAXIS1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMinAXIS1 As System.Windows.Forms.TextBox
    Friend WithEvents Labeldeg2 As System.Windows.Forms.Label
    Friend WithEvents Label_deg3 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMaxAXIS2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMinAXIS2 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRASpeedBacklash As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDESpeedBacklash As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents LabelEnableMotors As System.Windows.Forms.Label
    Friend WithEvents ComboBoxEnableMotors As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEnableEncoders As System.Windows.Forms.Label
    Friend WithEvents ComboBoxEnableEncoders As System.Windows.Forms.ComboBox
    Friend WithEvents LabelOnlyAtHome As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMountID As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSettleTime As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents TextBoxMountName As TextBox
    Friend WithEvents ButtonImportMotors As Button
    Friend WithEvents ButtonSyncTime As Button
    Friend WithEvents TimerComPort As Timer
    Friend WithEvents TabEncoder As TabPage
    Friend WithEvents TextBoxEncoderDEPulse As TextBox
    Friend WithEvents TextBoxEncoderRAPulse As TextBox
    Friend WithEvents Label60 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents ComboBoxEncoderDERotation As ComboBox
    Friend WithEvents Label62 As Label
    Friend WithEvents ComboBoxEncoderRARotation As ComboBox
    Friend WithEvents Label63 As Label
    Friend WithEvents ComboBoxEncoderSyncMode As ComboBox
    Friend WithEvents Label64 As Label
End Class
