Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnInputPriConfig = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnMonitorConfig = New System.Windows.Forms.Button
        Me.pnlMonConfig = New System.Windows.Forms.Panel
        Me.chkNoLEDs = New System.Windows.Forms.CheckBox
        Me.chkSupervised = New System.Windows.Forms.CheckBox
        Me.chkMonAndPosSrceAdvanced = New System.Windows.Forms.CheckBox
        Me.chkMonitorAdvanced = New System.Windows.Forms.CheckBox
        Me.lblPosDisplaySource = New System.Windows.Forms.Label
        Me.tbPosDSourceAddress = New System.Windows.Forms.TextBox
        Me.lblMonSource2 = New System.Windows.Forms.Label
        Me.lblMonSource1 = New System.Windows.Forms.Label
        Me.tbMonitorSourceAddress = New System.Windows.Forms.TextBox
        Me.tbVerTravel = New System.Windows.Forms.MaskedTextBox
        Me.lblHorzTvl = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkMonTerminated = New System.Windows.Forms.CheckBox
        Me.tbCE = New System.Windows.Forms.CheckBox
        Me.tbCurrPDSN = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbCurrMonSN = New System.Windows.Forms.TextBox
        Me.lblCurrMonSN = New System.Windows.Forms.Label
        Me.tbHorTvl = New System.Windows.Forms.MaskedTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbMonHSpeed = New System.Windows.Forms.ComboBox
        Me.lblMotorSpeedH = New System.Windows.Forms.Label
        Me.cmbStowLogic = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbMonType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbMonMotorSpeed = New System.Windows.Forms.ComboBox
        Me.lblMotorSpeedV = New System.Windows.Forms.Label
        Me.cmbMonComm = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnStartOver = New System.Windows.Forms.Button
        Me.pnlPrimaryInput = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkShowAdvancedWebVer = New System.Windows.Forms.CheckBox
        Me.chkShowAdvanced = New System.Windows.Forms.CheckBox
        Me.tbSI4SourceAddress = New System.Windows.Forms.TextBox
        Me.tbPISourceAddress = New System.Windows.Forms.TextBox
        Me.tbSI3SourceAddress = New System.Windows.Forms.TextBox
        Me.lbSourceAddress = New System.Windows.Forms.Label
        Me.tbSI2SourceAddress = New System.Windows.Forms.TextBox
        Me.tbSI1SourceAddress = New System.Windows.Forms.TextBox
        Me.lblReversH = New System.Windows.Forms.Label
        Me.lblReversV = New System.Windows.Forms.Label
        Me.lblRevers = New System.Windows.Forms.Label
        Me.chkS4ReverseH = New System.Windows.Forms.CheckBox
        Me.chkS4ReverseV = New System.Windows.Forms.CheckBox
        Me.chkS3ReverseH = New System.Windows.Forms.CheckBox
        Me.chkS3ReverseV = New System.Windows.Forms.CheckBox
        Me.chkS2ReverseH = New System.Windows.Forms.CheckBox
        Me.chkS2ReverseV = New System.Windows.Forms.CheckBox
        Me.chkS1ReverseH = New System.Windows.Forms.CheckBox
        Me.chkS1ReverseV = New System.Windows.Forms.CheckBox
        Me.chkPIReverseH = New System.Windows.Forms.CheckBox
        Me.chkPIReverseV = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkSI4Terminated = New System.Windows.Forms.CheckBox
        Me.chkSI4RF = New System.Windows.Forms.CheckBox
        Me.chkSI4CAN = New System.Windows.Forms.CheckBox
        Me.chkSI3Terminated = New System.Windows.Forms.CheckBox
        Me.chkSI3RF = New System.Windows.Forms.CheckBox
        Me.chkSI3CAN = New System.Windows.Forms.CheckBox
        Me.chkSI2Terminated = New System.Windows.Forms.CheckBox
        Me.chkSI2RF = New System.Windows.Forms.CheckBox
        Me.chkSI2CAN = New System.Windows.Forms.CheckBox
        Me.chkSI1Terminated = New System.Windows.Forms.CheckBox
        Me.chkSI1RF = New System.Windows.Forms.CheckBox
        Me.chkSI1CAN = New System.Windows.Forms.CheckBox
        Me.chkPIterminated = New System.Windows.Forms.CheckBox
        Me.chkPIRF = New System.Windows.Forms.CheckBox
        Me.chkPICAN = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbCurrSC4SN = New System.Windows.Forms.TextBox
        Me.tbCurrPCSN = New System.Windows.Forms.TextBox
        Me.tbCurrSC3SN = New System.Windows.Forms.TextBox
        Me.lblCurrPCSN = New System.Windows.Forms.Label
        Me.tbCurrSC2SN = New System.Windows.Forms.TextBox
        Me.cmbSI4Type = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbSI4Comm = New System.Windows.Forms.ComboBox
        Me.cmbSI3Type = New System.Windows.Forms.ComboBox
        Me.cmbSI3Comm = New System.Windows.Forms.ComboBox
        Me.cmbSI2Type = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbSI2Comm = New System.Windows.Forms.ComboBox
        Me.cmbSI1Type = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbPIComm = New System.Windows.Forms.ComboBox
        Me.cmbSI1Comm = New System.Windows.Forms.ComboBox
        Me.cmbPIType = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbCurrSC1SN = New System.Windows.Forms.TextBox
        Me.chkUseValvePriorities = New System.Windows.Forms.CheckBox
        Me.btnPositionDisplay = New System.Windows.Forms.Button
        Me.btnSecondaryInput = New System.Windows.Forms.Button
        Me.btnFirmwareUpdates = New System.Windows.Forms.Button
        Me.btnClearSelections = New System.Windows.Forms.Button
        Me.pnlPosition = New System.Windows.Forms.Panel
        Me.tbCurrMDSN = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cmbPosComm = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlFirmwareUpdates = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.pnlSavePopup = New System.Windows.Forms.Panel
        Me.tbPathForSave = New System.Windows.Forms.ComboBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.chkSecureSetup = New System.Windows.Forms.CheckBox
        Me.lblGN3 = New System.Windows.Forms.Label
        Me.lblGN = New System.Windows.Forms.Label
        Me.lblGN2 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbGN = New System.Windows.Forms.TextBox
        Me.tbInstructions = New System.Windows.Forms.TextBox
        Me.chkFirmwareOut = New System.Windows.Forms.CheckBox
        Me.chkPIOut = New System.Windows.Forms.CheckBox
        Me.chkPDOut = New System.Windows.Forms.CheckBox
        Me.chkMonOut = New System.Windows.Forms.CheckBox
        Me.btnSaveCont = New System.Windows.Forms.Button
        Me.btnEBDiagInstrct = New System.Windows.Forms.Button
        Me.tbVerCal = New System.Windows.Forms.TextBox
        Me.lblVerCal = New System.Windows.Forms.Label
        Me.tbRightCal = New System.Windows.Forms.TextBox
        Me.tbLeftCal = New System.Windows.Forms.TextBox
        Me.lblHorCal = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnValveConfig = New System.Windows.Forms.Button
        Me.pnlValve = New System.Windows.Forms.Panel
        Me.lblValvePriority2 = New System.Windows.Forms.Label
        Me.lblValvePriority1 = New System.Windows.Forms.Label
        Me.cmbSI4ValvePriority = New System.Windows.Forms.ComboBox
        Me.cmbPIValvePriority = New System.Windows.Forms.ComboBox
        Me.cmbSI3ValvePriority = New System.Windows.Forms.ComboBox
        Me.cmbSI1ValvePriority = New System.Windows.Forms.ComboBox
        Me.cmbSI2ValvePriority = New System.Windows.Forms.ComboBox
        Me.lblSI2Valve = New System.Windows.Forms.Label
        Me.tbCurrSC4SNValveSet = New System.Windows.Forms.TextBox
        Me.lblOptionalValveFunction = New System.Windows.Forms.Label
        Me.tbCurrPCSNValveSet = New System.Windows.Forms.TextBox
        Me.tbCurrSC3SNValveSet = New System.Windows.Forms.TextBox
        Me.chkValveACAO = New System.Windows.Forms.CheckBox
        Me.lblUbecPriority = New System.Windows.Forms.Label
        Me.lblICSNValve = New System.Windows.Forms.Label
        Me.tbCurrSC2SNValveSet = New System.Windows.Forms.TextBox
        Me.tbValveID = New System.Windows.Forms.TextBox
        Me.lblValveID = New System.Windows.Forms.Label
        Me.chkValveTerminated = New System.Windows.Forms.CheckBox
        Me.chkValveClose = New System.Windows.Forms.CheckBox
        Me.lblSI4Valve = New System.Windows.Forms.Label
        Me.lblPIValve = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbValveModel = New System.Windows.Forms.ComboBox
        Me.tbCurrSC1SNValveSet = New System.Windows.Forms.TextBox
        Me.lblSI1Valve = New System.Windows.Forms.Label
        Me.lblSI3Valve = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.gbByDevice = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.oToolStrip = New System.Windows.Forms.ToolStrip
        Me.tsSave = New System.Windows.Forms.ToolStripButton
        Me.tsOpen = New System.Windows.Forms.ToolStripButton
        Me.mnuHelp = New System.Windows.Forms.ToolStripButton
        Me.btnEncode = New System.Windows.Forms.ToolStripButton
        Me.btnDecode = New System.Windows.Forms.ToolStripButton
        Me.pnlMonConfig.SuspendLayout()
        Me.pnlPrimaryInput.SuspendLayout()
        Me.pnlPosition.SuspendLayout()
        Me.pnlFirmwareUpdates.SuspendLayout()
        Me.pnlSavePopup.SuspendLayout()
        Me.pnlValve.SuspendLayout()
        Me.gbByDevice.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.oToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnInputPriConfig
        '
        Me.btnInputPriConfig.BackColor = System.Drawing.Color.DimGray
        Me.btnInputPriConfig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnInputPriConfig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInputPriConfig.ForeColor = System.Drawing.Color.White
        Me.btnInputPriConfig.Location = New System.Drawing.Point(92, 14)
        Me.btnInputPriConfig.Name = "btnInputPriConfig"
        Me.btnInputPriConfig.Size = New System.Drawing.Size(78, 44)
        Me.btnInputPriConfig.TabIndex = 1
        Me.btnInputPriConfig.Text = "Input Controls"
        Me.btnInputPriConfig.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.DimGray
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(592, 116)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(78, 44)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnMonitorConfig
        '
        Me.btnMonitorConfig.BackColor = System.Drawing.Color.DimGray
        Me.btnMonitorConfig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMonitorConfig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMonitorConfig.ForeColor = System.Drawing.Color.White
        Me.btnMonitorConfig.Location = New System.Drawing.Point(8, 14)
        Me.btnMonitorConfig.Name = "btnMonitorConfig"
        Me.btnMonitorConfig.Size = New System.Drawing.Size(78, 44)
        Me.btnMonitorConfig.TabIndex = 0
        Me.btnMonitorConfig.Text = "Monitor Settings"
        Me.btnMonitorConfig.UseVisualStyleBackColor = False
        '
        'pnlMonConfig
        '
        Me.pnlMonConfig.BackColor = System.Drawing.Color.DimGray
        Me.pnlMonConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMonConfig.Controls.Add(Me.chkNoLEDs)
        Me.pnlMonConfig.Controls.Add(Me.chkSupervised)
        Me.pnlMonConfig.Controls.Add(Me.chkMonAndPosSrceAdvanced)
        Me.pnlMonConfig.Controls.Add(Me.chkMonitorAdvanced)
        Me.pnlMonConfig.Controls.Add(Me.lblPosDisplaySource)
        Me.pnlMonConfig.Controls.Add(Me.tbPosDSourceAddress)
        Me.pnlMonConfig.Controls.Add(Me.lblMonSource2)
        Me.pnlMonConfig.Controls.Add(Me.lblMonSource1)
        Me.pnlMonConfig.Controls.Add(Me.tbMonitorSourceAddress)
        Me.pnlMonConfig.Controls.Add(Me.tbVerTravel)
        Me.pnlMonConfig.Controls.Add(Me.lblHorzTvl)
        Me.pnlMonConfig.Controls.Add(Me.Label11)
        Me.pnlMonConfig.Controls.Add(Me.chkMonTerminated)
        Me.pnlMonConfig.Controls.Add(Me.tbCE)
        Me.pnlMonConfig.Controls.Add(Me.tbCurrPDSN)
        Me.pnlMonConfig.Controls.Add(Me.Label17)
        Me.pnlMonConfig.Controls.Add(Me.tbCurrMonSN)
        Me.pnlMonConfig.Controls.Add(Me.lblCurrMonSN)
        Me.pnlMonConfig.Controls.Add(Me.tbHorTvl)
        Me.pnlMonConfig.Controls.Add(Me.Label22)
        Me.pnlMonConfig.Controls.Add(Me.cmbMonHSpeed)
        Me.pnlMonConfig.Controls.Add(Me.lblMotorSpeedH)
        Me.pnlMonConfig.Controls.Add(Me.cmbStowLogic)
        Me.pnlMonConfig.Controls.Add(Me.Label20)
        Me.pnlMonConfig.Controls.Add(Me.cmbMonType)
        Me.pnlMonConfig.Controls.Add(Me.Label5)
        Me.pnlMonConfig.Controls.Add(Me.cmbMonMotorSpeed)
        Me.pnlMonConfig.Controls.Add(Me.lblMotorSpeedV)
        Me.pnlMonConfig.Controls.Add(Me.cmbMonComm)
        Me.pnlMonConfig.Controls.Add(Me.Label3)
        Me.pnlMonConfig.Location = New System.Drawing.Point(12, 520)
        Me.pnlMonConfig.Name = "pnlMonConfig"
        Me.pnlMonConfig.Size = New System.Drawing.Size(612, 185)
        Me.pnlMonConfig.TabIndex = 7
        Me.pnlMonConfig.Visible = False
        '
        'chkNoLEDs
        '
        Me.chkNoLEDs.AutoSize = True
        Me.chkNoLEDs.BackColor = System.Drawing.Color.DimGray
        Me.chkNoLEDs.ForeColor = System.Drawing.Color.White
        Me.chkNoLEDs.Location = New System.Drawing.Point(386, 110)
        Me.chkNoLEDs.Name = "chkNoLEDs"
        Me.chkNoLEDs.Size = New System.Drawing.Size(116, 17)
        Me.chkNoLEDs.TabIndex = 87
        Me.chkNoLEDs.Text = "LED's off at startup"
        Me.chkNoLEDs.UseVisualStyleBackColor = False
        Me.chkNoLEDs.Visible = False
        '
        'chkSupervised
        '
        Me.chkSupervised.AutoSize = True
        Me.chkSupervised.Checked = True
        Me.chkSupervised.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSupervised.ForeColor = System.Drawing.Color.White
        Me.chkSupervised.Location = New System.Drawing.Point(386, 163)
        Me.chkSupervised.Name = "chkSupervised"
        Me.chkSupervised.Size = New System.Drawing.Size(128, 17)
        Me.chkSupervised.TabIndex = 86
        Me.chkSupervised.Text = "Supervised Operation"
        Me.chkSupervised.UseVisualStyleBackColor = True
        Me.chkSupervised.Visible = False
        '
        'chkMonAndPosSrceAdvanced
        '
        Me.chkMonAndPosSrceAdvanced.AutoSize = True
        Me.chkMonAndPosSrceAdvanced.ForeColor = System.Drawing.Color.White
        Me.chkMonAndPosSrceAdvanced.Location = New System.Drawing.Point(25, 163)
        Me.chkMonAndPosSrceAdvanced.Name = "chkMonAndPosSrceAdvanced"
        Me.chkMonAndPosSrceAdvanced.Size = New System.Drawing.Size(144, 17)
        Me.chkMonAndPosSrceAdvanced.TabIndex = 85
        Me.chkMonAndPosSrceAdvanced.Text = "Show Advanced Options"
        Me.chkMonAndPosSrceAdvanced.UseVisualStyleBackColor = True
        Me.chkMonAndPosSrceAdvanced.Visible = False
        '
        'chkMonitorAdvanced
        '
        Me.chkMonitorAdvanced.AutoSize = True
        Me.chkMonitorAdvanced.ForeColor = System.Drawing.Color.White
        Me.chkMonitorAdvanced.Location = New System.Drawing.Point(19, 163)
        Me.chkMonitorAdvanced.Name = "chkMonitorAdvanced"
        Me.chkMonitorAdvanced.Size = New System.Drawing.Size(144, 17)
        Me.chkMonitorAdvanced.TabIndex = 84
        Me.chkMonitorAdvanced.Text = "Show Advanced Options"
        Me.chkMonitorAdvanced.UseVisualStyleBackColor = True
        Me.chkMonitorAdvanced.Visible = False
        '
        'lblPosDisplaySource
        '
        Me.lblPosDisplaySource.AutoSize = True
        Me.lblPosDisplaySource.ForeColor = System.Drawing.Color.White
        Me.lblPosDisplaySource.Location = New System.Drawing.Point(383, 83)
        Me.lblPosDisplaySource.Name = "lblPosDisplaySource"
        Me.lblPosDisplaySource.Size = New System.Drawing.Size(159, 13)
        Me.lblPosDisplaySource.TabIndex = 81
        Me.lblPosDisplaySource.Text = "Position Display Source Address"
        '
        'tbPosDSourceAddress
        '
        Me.tbPosDSourceAddress.Location = New System.Drawing.Point(548, 80)
        Me.tbPosDSourceAddress.Name = "tbPosDSourceAddress"
        Me.tbPosDSourceAddress.Size = New System.Drawing.Size(35, 20)
        Me.tbPosDSourceAddress.TabIndex = 46
        Me.tbPosDSourceAddress.Text = "C0"
        '
        'lblMonSource2
        '
        Me.lblMonSource2.AutoSize = True
        Me.lblMonSource2.ForeColor = System.Drawing.Color.White
        Me.lblMonSource2.Location = New System.Drawing.Point(383, 33)
        Me.lblMonSource2.Name = "lblMonSource2"
        Me.lblMonSource2.Size = New System.Drawing.Size(149, 13)
        Me.lblMonSource2.TabIndex = 49
        Me.lblMonSource2.Text = "(Hexadecimal source address)"
        Me.lblMonSource2.Visible = False
        '
        'lblMonSource1
        '
        Me.lblMonSource1.AutoSize = True
        Me.lblMonSource1.ForeColor = System.Drawing.Color.White
        Me.lblMonSource1.Location = New System.Drawing.Point(382, 13)
        Me.lblMonSource1.Name = "lblMonSource1"
        Me.lblMonSource1.Size = New System.Drawing.Size(120, 13)
        Me.lblMonSource1.TabIndex = 48
        Me.lblMonSource1.Text = "Monitor Source Address"
        Me.lblMonSource1.Visible = False
        '
        'tbMonitorSourceAddress
        '
        Me.tbMonitorSourceAddress.Location = New System.Drawing.Point(515, 10)
        Me.tbMonitorSourceAddress.MaxLength = 2
        Me.tbMonitorSourceAddress.Name = "tbMonitorSourceAddress"
        Me.tbMonitorSourceAddress.Size = New System.Drawing.Size(42, 20)
        Me.tbMonitorSourceAddress.TabIndex = 38
        Me.tbMonitorSourceAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbMonitorSourceAddress.Visible = False
        '
        'tbVerTravel
        '
        Me.tbVerTravel.AllowPromptAsInput = False
        Me.tbVerTravel.Location = New System.Drawing.Point(146, 128)
        Me.tbVerTravel.Mask = "000"
        Me.tbVerTravel.Name = "tbVerTravel"
        Me.tbVerTravel.Size = New System.Drawing.Size(25, 20)
        Me.tbVerTravel.TabIndex = 43
        Me.tbVerTravel.Text = "350"
        Me.tbVerTravel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbVerTravel.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblHorzTvl
        '
        Me.lblHorzTvl.AutoSize = True
        Me.lblHorzTvl.ForeColor = System.Drawing.Color.White
        Me.lblHorzTvl.Location = New System.Drawing.Point(185, 131)
        Me.lblHorzTvl.Name = "lblHorzTvl"
        Me.lblHorzTvl.Size = New System.Drawing.Size(54, 13)
        Me.lblHorzTvl.TabIndex = 46
        Me.lblHorzTvl.Text = "Horizontal"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(16, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(153, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "(RF and CAN always available)"
        '
        'chkMonTerminated
        '
        Me.chkMonTerminated.AutoSize = True
        Me.chkMonTerminated.BackColor = System.Drawing.Color.DimGray
        Me.chkMonTerminated.Checked = True
        Me.chkMonTerminated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonTerminated.ForeColor = System.Drawing.Color.White
        Me.chkMonTerminated.Location = New System.Drawing.Point(188, 66)
        Me.chkMonTerminated.Name = "chkMonTerminated"
        Me.chkMonTerminated.Size = New System.Drawing.Size(104, 17)
        Me.chkMonTerminated.TabIndex = 39
        Me.chkMonTerminated.Text = "CAN Terminated"
        Me.chkMonTerminated.UseVisualStyleBackColor = False
        '
        'tbCE
        '
        Me.tbCE.AutoSize = True
        Me.tbCE.ForeColor = System.Drawing.Color.White
        Me.tbCE.Location = New System.Drawing.Point(468, 118)
        Me.tbCE.Name = "tbCE"
        Me.tbCE.Size = New System.Drawing.Size(40, 17)
        Me.tbCE.TabIndex = 38
        Me.tbCE.Text = "CE"
        Me.tbCE.UseVisualStyleBackColor = True
        Me.tbCE.Visible = False
        '
        'tbCurrPDSN
        '
        Me.tbCurrPDSN.Location = New System.Drawing.Point(533, 57)
        Me.tbCurrPDSN.Name = "tbCurrPDSN"
        Me.tbCurrPDSN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrPDSN.TabIndex = 45
        Me.tbCurrPDSN.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(383, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 13)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Position Display Serial Number"
        Me.Label17.Visible = False
        '
        'tbCurrMonSN
        '
        Me.tbCurrMonSN.Location = New System.Drawing.Point(170, 6)
        Me.tbCurrMonSN.MaxLength = 6
        Me.tbCurrMonSN.Name = "tbCurrMonSN"
        Me.tbCurrMonSN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrMonSN.TabIndex = 36
        '
        'lblCurrMonSN
        '
        Me.lblCurrMonSN.AutoSize = True
        Me.lblCurrMonSN.ForeColor = System.Drawing.Color.White
        Me.lblCurrMonSN.Location = New System.Drawing.Point(16, 9)
        Me.lblCurrMonSN.Name = "lblCurrMonSN"
        Me.lblCurrMonSN.Size = New System.Drawing.Size(73, 13)
        Me.lblCurrMonSN.TabIndex = 37
        Me.lblCurrMonSN.Text = "Serial Number"
        '
        'tbHorTvl
        '
        Me.tbHorTvl.AllowPromptAsInput = False
        Me.tbHorTvl.Location = New System.Drawing.Point(245, 128)
        Me.tbHorTvl.Mask = "000"
        Me.tbHorTvl.Name = "tbHorTvl"
        Me.tbHorTvl.Size = New System.Drawing.Size(25, 20)
        Me.tbHorTvl.TabIndex = 44
        Me.tbHorTvl.Text = "350"
        Me.tbHorTvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbHorTvl.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(16, 131)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(124, 13)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "Travel Degrees - Vertical"
        '
        'cmbMonHSpeed
        '
        Me.cmbMonHSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonHSpeed.FormattingEnabled = True
        Me.cmbMonHSpeed.Items.AddRange(New Object() {"Fast", "Slow"})
        Me.cmbMonHSpeed.Location = New System.Drawing.Point(307, 99)
        Me.cmbMonHSpeed.Name = "cmbMonHSpeed"
        Me.cmbMonHSpeed.Size = New System.Drawing.Size(62, 21)
        Me.cmbMonHSpeed.TabIndex = 42
        '
        'lblMotorSpeedH
        '
        Me.lblMotorSpeedH.AutoSize = True
        Me.lblMotorSpeedH.ForeColor = System.Drawing.Color.White
        Me.lblMotorSpeedH.Location = New System.Drawing.Point(247, 102)
        Me.lblMotorSpeedH.Name = "lblMotorSpeedH"
        Me.lblMotorSpeedH.Size = New System.Drawing.Size(54, 13)
        Me.lblMotorSpeedH.TabIndex = 31
        Me.lblMotorSpeedH.Text = "Horizontal"
        '
        'cmbStowLogic
        '
        Me.cmbStowLogic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStowLogic.FormattingEnabled = True
        Me.cmbStowLogic.Items.AddRange(New Object() {"Blinking Stow Lamp", "On/Off Stow Indication"})
        Me.cmbStowLogic.Location = New System.Drawing.Point(473, 119)
        Me.cmbStowLogic.Name = "cmbStowLogic"
        Me.cmbStowLogic.Size = New System.Drawing.Size(131, 21)
        Me.cmbStowLogic.TabIndex = 6
        Me.cmbStowLogic.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(363, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 13)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Stow Indicator Logic"
        Me.Label20.Visible = False
        '
        'cmbMonType
        '
        Me.cmbMonType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonType.FormattingEnabled = True
        Me.cmbMonType.Items.AddRange(New Object() {"Sidewinder EXM", "Scorpion EXM", "Scorpion FFFP", "SkyStream EXM", "Landatro Sidewinder EXM", "Landatro Scorpion EXM", "Landatro Scorpion FFFP", "Ralneren 7100 EXM", "Ralneren 7300 EXM", "High Pressure Sidewinder", "Hero Pipe Sidewinder", "Auto-Oscillate Sidewnder EXM"})
        Me.cmbMonType.Location = New System.Drawing.Point(170, 36)
        Me.cmbMonType.Name = "cmbMonType"
        Me.cmbMonType.Size = New System.Drawing.Size(199, 21)
        Me.cmbMonType.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(16, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Monitor Type"
        '
        'cmbMonMotorSpeed
        '
        Me.cmbMonMotorSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonMotorSpeed.FormattingEnabled = True
        Me.cmbMonMotorSpeed.Items.AddRange(New Object() {"Fast", "Slow"})
        Me.cmbMonMotorSpeed.Location = New System.Drawing.Point(170, 99)
        Me.cmbMonMotorSpeed.Name = "cmbMonMotorSpeed"
        Me.cmbMonMotorSpeed.Size = New System.Drawing.Size(62, 21)
        Me.cmbMonMotorSpeed.TabIndex = 41
        '
        'lblMotorSpeedV
        '
        Me.lblMotorSpeedV.AutoSize = True
        Me.lblMotorSpeedV.ForeColor = System.Drawing.Color.White
        Me.lblMotorSpeedV.Location = New System.Drawing.Point(16, 102)
        Me.lblMotorSpeedV.Name = "lblMotorSpeedV"
        Me.lblMotorSpeedV.Size = New System.Drawing.Size(112, 13)
        Me.lblMotorSpeedV.TabIndex = 4
        Me.lblMotorSpeedV.Text = "Motor Speed - Vertical"
        '
        'cmbMonComm
        '
        Me.cmbMonComm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonComm.FormattingEnabled = True
        Me.cmbMonComm.Items.AddRange(New Object() {"RF/ CAN - No Termination", "RF/ CAN - Terminated", "RF ONLY"})
        Me.cmbMonComm.Location = New System.Drawing.Point(411, 43)
        Me.cmbMonComm.Name = "cmbMonComm"
        Me.cmbMonComm.Size = New System.Drawing.Size(179, 21)
        Me.cmbMonComm.TabIndex = 38
        Me.cmbMonComm.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Communication"
        '
        'btnStartOver
        '
        Me.btnStartOver.BackColor = System.Drawing.Color.DimGray
        Me.btnStartOver.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStartOver.ForeColor = System.Drawing.Color.White
        Me.btnStartOver.Location = New System.Drawing.Point(592, 66)
        Me.btnStartOver.Name = "btnStartOver"
        Me.btnStartOver.Size = New System.Drawing.Size(78, 44)
        Me.btnStartOver.TabIndex = 3
        Me.btnStartOver.TabStop = False
        Me.btnStartOver.Text = "Start Over"
        Me.btnStartOver.UseVisualStyleBackColor = False
        '
        'pnlPrimaryInput
        '
        Me.pnlPrimaryInput.BackColor = System.Drawing.Color.DimGray
        Me.pnlPrimaryInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrimaryInput.Controls.Add(Me.Label12)
        Me.pnlPrimaryInput.Controls.Add(Me.chkShowAdvancedWebVer)
        Me.pnlPrimaryInput.Controls.Add(Me.chkShowAdvanced)
        Me.pnlPrimaryInput.Controls.Add(Me.tbSI4SourceAddress)
        Me.pnlPrimaryInput.Controls.Add(Me.tbPISourceAddress)
        Me.pnlPrimaryInput.Controls.Add(Me.tbSI3SourceAddress)
        Me.pnlPrimaryInput.Controls.Add(Me.lbSourceAddress)
        Me.pnlPrimaryInput.Controls.Add(Me.tbSI2SourceAddress)
        Me.pnlPrimaryInput.Controls.Add(Me.tbSI1SourceAddress)
        Me.pnlPrimaryInput.Controls.Add(Me.lblReversH)
        Me.pnlPrimaryInput.Controls.Add(Me.lblReversV)
        Me.pnlPrimaryInput.Controls.Add(Me.lblRevers)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS4ReverseH)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS4ReverseV)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS3ReverseH)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS3ReverseV)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS2ReverseH)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS2ReverseV)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS1ReverseH)
        Me.pnlPrimaryInput.Controls.Add(Me.chkS1ReverseV)
        Me.pnlPrimaryInput.Controls.Add(Me.chkPIReverseH)
        Me.pnlPrimaryInput.Controls.Add(Me.chkPIReverseV)
        Me.pnlPrimaryInput.Controls.Add(Me.Label26)
        Me.pnlPrimaryInput.Controls.Add(Me.Label15)
        Me.pnlPrimaryInput.Controls.Add(Me.Label13)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI4Terminated)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI4RF)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI4CAN)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI3Terminated)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI3RF)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI3CAN)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI2Terminated)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI2RF)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI2CAN)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI1Terminated)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI1RF)
        Me.pnlPrimaryInput.Controls.Add(Me.chkSI1CAN)
        Me.pnlPrimaryInput.Controls.Add(Me.chkPIterminated)
        Me.pnlPrimaryInput.Controls.Add(Me.chkPIRF)
        Me.pnlPrimaryInput.Controls.Add(Me.chkPICAN)
        Me.pnlPrimaryInput.Controls.Add(Me.Label2)
        Me.pnlPrimaryInput.Controls.Add(Me.tbCurrSC4SN)
        Me.pnlPrimaryInput.Controls.Add(Me.tbCurrPCSN)
        Me.pnlPrimaryInput.Controls.Add(Me.tbCurrSC3SN)
        Me.pnlPrimaryInput.Controls.Add(Me.lblCurrPCSN)
        Me.pnlPrimaryInput.Controls.Add(Me.tbCurrSC2SN)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI4Type)
        Me.pnlPrimaryInput.Controls.Add(Me.Label16)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI4Comm)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI3Type)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI3Comm)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI2Type)
        Me.pnlPrimaryInput.Controls.Add(Me.Label14)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI2Comm)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI1Type)
        Me.pnlPrimaryInput.Controls.Add(Me.Label6)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbPIComm)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbSI1Comm)
        Me.pnlPrimaryInput.Controls.Add(Me.cmbPIType)
        Me.pnlPrimaryInput.Controls.Add(Me.Label10)
        Me.pnlPrimaryInput.Controls.Add(Me.Label8)
        Me.pnlPrimaryInput.Controls.Add(Me.tbCurrSC1SN)
        Me.pnlPrimaryInput.Location = New System.Drawing.Point(12, 266)
        Me.pnlPrimaryInput.Name = "pnlPrimaryInput"
        Me.pnlPrimaryInput.Size = New System.Drawing.Size(694, 187)
        Me.pnlPrimaryInput.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(16, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Input Control 3"
        '
        'chkShowAdvancedWebVer
        '
        Me.chkShowAdvancedWebVer.AutoSize = True
        Me.chkShowAdvancedWebVer.ForeColor = System.Drawing.Color.White
        Me.chkShowAdvancedWebVer.Location = New System.Drawing.Point(25, 165)
        Me.chkShowAdvancedWebVer.Name = "chkShowAdvancedWebVer"
        Me.chkShowAdvancedWebVer.Size = New System.Drawing.Size(144, 17)
        Me.chkShowAdvancedWebVer.TabIndex = 83
        Me.chkShowAdvancedWebVer.Text = "Show Advanced Options"
        Me.chkShowAdvancedWebVer.UseVisualStyleBackColor = True
        Me.chkShowAdvancedWebVer.Visible = False
        '
        'chkShowAdvanced
        '
        Me.chkShowAdvanced.AutoSize = True
        Me.chkShowAdvanced.ForeColor = System.Drawing.Color.White
        Me.chkShowAdvanced.Location = New System.Drawing.Point(19, 165)
        Me.chkShowAdvanced.Name = "chkShowAdvanced"
        Me.chkShowAdvanced.Size = New System.Drawing.Size(144, 17)
        Me.chkShowAdvanced.TabIndex = 82
        Me.chkShowAdvanced.Text = "Show Advanced Options"
        Me.chkShowAdvanced.UseVisualStyleBackColor = True
        '
        'tbSI4SourceAddress
        '
        Me.tbSI4SourceAddress.Location = New System.Drawing.Point(218, 135)
        Me.tbSI4SourceAddress.Name = "tbSI4SourceAddress"
        Me.tbSI4SourceAddress.Size = New System.Drawing.Size(35, 20)
        Me.tbSI4SourceAddress.TabIndex = 79
        Me.tbSI4SourceAddress.Text = "A4"
        Me.tbSI4SourceAddress.Visible = False
        '
        'tbPISourceAddress
        '
        Me.tbPISourceAddress.Location = New System.Drawing.Point(218, 36)
        Me.tbPISourceAddress.Name = "tbPISourceAddress"
        Me.tbPISourceAddress.Size = New System.Drawing.Size(35, 20)
        Me.tbPISourceAddress.TabIndex = 75
        Me.tbPISourceAddress.Text = "A0"
        Me.tbPISourceAddress.Visible = False
        '
        'tbSI3SourceAddress
        '
        Me.tbSI3SourceAddress.Location = New System.Drawing.Point(218, 111)
        Me.tbSI3SourceAddress.Name = "tbSI3SourceAddress"
        Me.tbSI3SourceAddress.Size = New System.Drawing.Size(35, 20)
        Me.tbSI3SourceAddress.TabIndex = 78
        Me.tbSI3SourceAddress.Text = "A3"
        Me.tbSI3SourceAddress.Visible = False
        '
        'lbSourceAddress
        '
        Me.lbSourceAddress.AutoSize = True
        Me.lbSourceAddress.ForeColor = System.Drawing.Color.White
        Me.lbSourceAddress.Location = New System.Drawing.Point(201, 7)
        Me.lbSourceAddress.Name = "lbSourceAddress"
        Me.lbSourceAddress.Size = New System.Drawing.Size(82, 26)
        Me.lbSourceAddress.TabIndex = 80
        Me.lbSourceAddress.Text = "Source Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Hexadecimal)"
        Me.lbSourceAddress.Visible = False
        '
        'tbSI2SourceAddress
        '
        Me.tbSI2SourceAddress.Location = New System.Drawing.Point(218, 86)
        Me.tbSI2SourceAddress.Name = "tbSI2SourceAddress"
        Me.tbSI2SourceAddress.Size = New System.Drawing.Size(35, 20)
        Me.tbSI2SourceAddress.TabIndex = 77
        Me.tbSI2SourceAddress.Text = "A2"
        Me.tbSI2SourceAddress.Visible = False
        '
        'tbSI1SourceAddress
        '
        Me.tbSI1SourceAddress.Location = New System.Drawing.Point(218, 61)
        Me.tbSI1SourceAddress.Name = "tbSI1SourceAddress"
        Me.tbSI1SourceAddress.Size = New System.Drawing.Size(35, 20)
        Me.tbSI1SourceAddress.TabIndex = 76
        Me.tbSI1SourceAddress.Text = "A1"
        Me.tbSI1SourceAddress.Visible = False
        '
        'lblReversH
        '
        Me.lblReversH.AutoSize = True
        Me.lblReversH.ForeColor = System.Drawing.Color.White
        Me.lblReversH.Location = New System.Drawing.Point(637, 26)
        Me.lblReversH.Name = "lblReversH"
        Me.lblReversH.Size = New System.Drawing.Size(32, 13)
        Me.lblReversH.TabIndex = 74
        Me.lblReversH.Text = "Horz."
        Me.lblReversH.Visible = False
        '
        'lblReversV
        '
        Me.lblReversV.AutoSize = True
        Me.lblReversV.ForeColor = System.Drawing.Color.White
        Me.lblReversV.Location = New System.Drawing.Point(602, 26)
        Me.lblReversV.Name = "lblReversV"
        Me.lblReversV.Size = New System.Drawing.Size(29, 13)
        Me.lblReversV.TabIndex = 73
        Me.lblReversV.Text = "Vert."
        Me.lblReversV.Visible = False
        '
        'lblRevers
        '
        Me.lblRevers.AutoSize = True
        Me.lblRevers.ForeColor = System.Drawing.Color.White
        Me.lblRevers.Location = New System.Drawing.Point(583, 7)
        Me.lblRevers.Name = "lblRevers"
        Me.lblRevers.Size = New System.Drawing.Size(95, 13)
        Me.lblRevers.TabIndex = 72
        Me.lblRevers.Text = "Reverse Btn Logic"
        Me.lblRevers.Visible = False
        '
        'chkS4ReverseH
        '
        Me.chkS4ReverseH.AutoSize = True
        Me.chkS4ReverseH.BackColor = System.Drawing.Color.DimGray
        Me.chkS4ReverseH.ForeColor = System.Drawing.Color.White
        Me.chkS4ReverseH.Location = New System.Drawing.Point(640, 138)
        Me.chkS4ReverseH.Name = "chkS4ReverseH"
        Me.chkS4ReverseH.Size = New System.Drawing.Size(15, 14)
        Me.chkS4ReverseH.TabIndex = 71
        Me.chkS4ReverseH.UseVisualStyleBackColor = False
        Me.chkS4ReverseH.Visible = False
        '
        'chkS4ReverseV
        '
        Me.chkS4ReverseV.AutoSize = True
        Me.chkS4ReverseV.BackColor = System.Drawing.Color.DimGray
        Me.chkS4ReverseV.ForeColor = System.Drawing.Color.White
        Me.chkS4ReverseV.Location = New System.Drawing.Point(613, 138)
        Me.chkS4ReverseV.Name = "chkS4ReverseV"
        Me.chkS4ReverseV.Size = New System.Drawing.Size(15, 14)
        Me.chkS4ReverseV.TabIndex = 70
        Me.chkS4ReverseV.UseVisualStyleBackColor = False
        Me.chkS4ReverseV.Visible = False
        '
        'chkS3ReverseH
        '
        Me.chkS3ReverseH.AutoSize = True
        Me.chkS3ReverseH.BackColor = System.Drawing.Color.DimGray
        Me.chkS3ReverseH.ForeColor = System.Drawing.Color.White
        Me.chkS3ReverseH.Location = New System.Drawing.Point(640, 114)
        Me.chkS3ReverseH.Name = "chkS3ReverseH"
        Me.chkS3ReverseH.Size = New System.Drawing.Size(15, 14)
        Me.chkS3ReverseH.TabIndex = 69
        Me.chkS3ReverseH.UseVisualStyleBackColor = False
        Me.chkS3ReverseH.Visible = False
        '
        'chkS3ReverseV
        '
        Me.chkS3ReverseV.AutoSize = True
        Me.chkS3ReverseV.BackColor = System.Drawing.Color.DimGray
        Me.chkS3ReverseV.ForeColor = System.Drawing.Color.White
        Me.chkS3ReverseV.Location = New System.Drawing.Point(613, 114)
        Me.chkS3ReverseV.Name = "chkS3ReverseV"
        Me.chkS3ReverseV.Size = New System.Drawing.Size(15, 14)
        Me.chkS3ReverseV.TabIndex = 68
        Me.chkS3ReverseV.UseVisualStyleBackColor = False
        Me.chkS3ReverseV.Visible = False
        '
        'chkS2ReverseH
        '
        Me.chkS2ReverseH.AutoSize = True
        Me.chkS2ReverseH.BackColor = System.Drawing.Color.DimGray
        Me.chkS2ReverseH.ForeColor = System.Drawing.Color.White
        Me.chkS2ReverseH.Location = New System.Drawing.Point(640, 89)
        Me.chkS2ReverseH.Name = "chkS2ReverseH"
        Me.chkS2ReverseH.Size = New System.Drawing.Size(15, 14)
        Me.chkS2ReverseH.TabIndex = 67
        Me.chkS2ReverseH.UseVisualStyleBackColor = False
        Me.chkS2ReverseH.Visible = False
        '
        'chkS2ReverseV
        '
        Me.chkS2ReverseV.AutoSize = True
        Me.chkS2ReverseV.BackColor = System.Drawing.Color.DimGray
        Me.chkS2ReverseV.ForeColor = System.Drawing.Color.White
        Me.chkS2ReverseV.Location = New System.Drawing.Point(613, 89)
        Me.chkS2ReverseV.Name = "chkS2ReverseV"
        Me.chkS2ReverseV.Size = New System.Drawing.Size(15, 14)
        Me.chkS2ReverseV.TabIndex = 66
        Me.chkS2ReverseV.UseVisualStyleBackColor = False
        Me.chkS2ReverseV.Visible = False
        '
        'chkS1ReverseH
        '
        Me.chkS1ReverseH.AutoSize = True
        Me.chkS1ReverseH.BackColor = System.Drawing.Color.DimGray
        Me.chkS1ReverseH.ForeColor = System.Drawing.Color.White
        Me.chkS1ReverseH.Location = New System.Drawing.Point(640, 64)
        Me.chkS1ReverseH.Name = "chkS1ReverseH"
        Me.chkS1ReverseH.Size = New System.Drawing.Size(15, 14)
        Me.chkS1ReverseH.TabIndex = 65
        Me.chkS1ReverseH.UseVisualStyleBackColor = False
        Me.chkS1ReverseH.Visible = False
        '
        'chkS1ReverseV
        '
        Me.chkS1ReverseV.AutoSize = True
        Me.chkS1ReverseV.BackColor = System.Drawing.Color.DimGray
        Me.chkS1ReverseV.ForeColor = System.Drawing.Color.White
        Me.chkS1ReverseV.Location = New System.Drawing.Point(613, 64)
        Me.chkS1ReverseV.Name = "chkS1ReverseV"
        Me.chkS1ReverseV.Size = New System.Drawing.Size(15, 14)
        Me.chkS1ReverseV.TabIndex = 64
        Me.chkS1ReverseV.UseVisualStyleBackColor = False
        Me.chkS1ReverseV.Visible = False
        '
        'chkPIReverseH
        '
        Me.chkPIReverseH.AutoSize = True
        Me.chkPIReverseH.BackColor = System.Drawing.Color.DimGray
        Me.chkPIReverseH.ForeColor = System.Drawing.Color.White
        Me.chkPIReverseH.Location = New System.Drawing.Point(640, 39)
        Me.chkPIReverseH.Name = "chkPIReverseH"
        Me.chkPIReverseH.Size = New System.Drawing.Size(15, 14)
        Me.chkPIReverseH.TabIndex = 63
        Me.chkPIReverseH.UseVisualStyleBackColor = False
        Me.chkPIReverseH.Visible = False
        '
        'chkPIReverseV
        '
        Me.chkPIReverseV.AutoSize = True
        Me.chkPIReverseV.BackColor = System.Drawing.Color.DimGray
        Me.chkPIReverseV.ForeColor = System.Drawing.Color.White
        Me.chkPIReverseV.Location = New System.Drawing.Point(613, 39)
        Me.chkPIReverseV.Name = "chkPIReverseV"
        Me.chkPIReverseV.Size = New System.Drawing.Size(15, 14)
        Me.chkPIReverseV.TabIndex = 62
        Me.chkPIReverseV.UseVisualStyleBackColor = False
        Me.chkPIReverseV.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(486, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 61
        Me.Label26.Text = "CAN"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(515, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Terminated"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(446, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "RF"
        '
        'chkSI4Terminated
        '
        Me.chkSI4Terminated.AutoSize = True
        Me.chkSI4Terminated.BackColor = System.Drawing.Color.DimGray
        Me.chkSI4Terminated.Checked = True
        Me.chkSI4Terminated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSI4Terminated.ForeColor = System.Drawing.Color.White
        Me.chkSI4Terminated.Location = New System.Drawing.Point(535, 138)
        Me.chkSI4Terminated.Name = "chkSI4Terminated"
        Me.chkSI4Terminated.Size = New System.Drawing.Size(15, 14)
        Me.chkSI4Terminated.TabIndex = 58
        Me.chkSI4Terminated.UseVisualStyleBackColor = False
        '
        'chkSI4RF
        '
        Me.chkSI4RF.AutoSize = True
        Me.chkSI4RF.BackColor = System.Drawing.Color.DimGray
        Me.chkSI4RF.ForeColor = System.Drawing.Color.White
        Me.chkSI4RF.Location = New System.Drawing.Point(449, 138)
        Me.chkSI4RF.Name = "chkSI4RF"
        Me.chkSI4RF.Size = New System.Drawing.Size(15, 14)
        Me.chkSI4RF.TabIndex = 57
        Me.chkSI4RF.UseVisualStyleBackColor = False
        '
        'chkSI4CAN
        '
        Me.chkSI4CAN.AutoSize = True
        Me.chkSI4CAN.BackColor = System.Drawing.Color.DimGray
        Me.chkSI4CAN.ForeColor = System.Drawing.Color.White
        Me.chkSI4CAN.Location = New System.Drawing.Point(493, 138)
        Me.chkSI4CAN.Name = "chkSI4CAN"
        Me.chkSI4CAN.Size = New System.Drawing.Size(15, 14)
        Me.chkSI4CAN.TabIndex = 56
        Me.chkSI4CAN.UseVisualStyleBackColor = False
        '
        'chkSI3Terminated
        '
        Me.chkSI3Terminated.AutoSize = True
        Me.chkSI3Terminated.BackColor = System.Drawing.Color.DimGray
        Me.chkSI3Terminated.Checked = True
        Me.chkSI3Terminated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSI3Terminated.ForeColor = System.Drawing.Color.White
        Me.chkSI3Terminated.Location = New System.Drawing.Point(535, 114)
        Me.chkSI3Terminated.Name = "chkSI3Terminated"
        Me.chkSI3Terminated.Size = New System.Drawing.Size(15, 14)
        Me.chkSI3Terminated.TabIndex = 55
        Me.chkSI3Terminated.UseVisualStyleBackColor = False
        '
        'chkSI3RF
        '
        Me.chkSI3RF.AutoSize = True
        Me.chkSI3RF.BackColor = System.Drawing.Color.DimGray
        Me.chkSI3RF.ForeColor = System.Drawing.Color.White
        Me.chkSI3RF.Location = New System.Drawing.Point(449, 114)
        Me.chkSI3RF.Name = "chkSI3RF"
        Me.chkSI3RF.Size = New System.Drawing.Size(15, 14)
        Me.chkSI3RF.TabIndex = 54
        Me.chkSI3RF.UseVisualStyleBackColor = False
        '
        'chkSI3CAN
        '
        Me.chkSI3CAN.AutoSize = True
        Me.chkSI3CAN.BackColor = System.Drawing.Color.DimGray
        Me.chkSI3CAN.ForeColor = System.Drawing.Color.White
        Me.chkSI3CAN.Location = New System.Drawing.Point(493, 114)
        Me.chkSI3CAN.Name = "chkSI3CAN"
        Me.chkSI3CAN.Size = New System.Drawing.Size(15, 14)
        Me.chkSI3CAN.TabIndex = 53
        Me.chkSI3CAN.UseVisualStyleBackColor = False
        '
        'chkSI2Terminated
        '
        Me.chkSI2Terminated.AutoSize = True
        Me.chkSI2Terminated.BackColor = System.Drawing.Color.DimGray
        Me.chkSI2Terminated.Checked = True
        Me.chkSI2Terminated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSI2Terminated.ForeColor = System.Drawing.Color.White
        Me.chkSI2Terminated.Location = New System.Drawing.Point(535, 89)
        Me.chkSI2Terminated.Name = "chkSI2Terminated"
        Me.chkSI2Terminated.Size = New System.Drawing.Size(15, 14)
        Me.chkSI2Terminated.TabIndex = 52
        Me.chkSI2Terminated.UseVisualStyleBackColor = False
        '
        'chkSI2RF
        '
        Me.chkSI2RF.AutoSize = True
        Me.chkSI2RF.BackColor = System.Drawing.Color.DimGray
        Me.chkSI2RF.ForeColor = System.Drawing.Color.White
        Me.chkSI2RF.Location = New System.Drawing.Point(449, 89)
        Me.chkSI2RF.Name = "chkSI2RF"
        Me.chkSI2RF.Size = New System.Drawing.Size(15, 14)
        Me.chkSI2RF.TabIndex = 51
        Me.chkSI2RF.UseVisualStyleBackColor = False
        '
        'chkSI2CAN
        '
        Me.chkSI2CAN.AutoSize = True
        Me.chkSI2CAN.BackColor = System.Drawing.Color.DimGray
        Me.chkSI2CAN.ForeColor = System.Drawing.Color.White
        Me.chkSI2CAN.Location = New System.Drawing.Point(493, 89)
        Me.chkSI2CAN.Name = "chkSI2CAN"
        Me.chkSI2CAN.Size = New System.Drawing.Size(15, 14)
        Me.chkSI2CAN.TabIndex = 50
        Me.chkSI2CAN.UseVisualStyleBackColor = False
        '
        'chkSI1Terminated
        '
        Me.chkSI1Terminated.AutoSize = True
        Me.chkSI1Terminated.BackColor = System.Drawing.Color.DimGray
        Me.chkSI1Terminated.Checked = True
        Me.chkSI1Terminated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSI1Terminated.ForeColor = System.Drawing.Color.White
        Me.chkSI1Terminated.Location = New System.Drawing.Point(535, 64)
        Me.chkSI1Terminated.Name = "chkSI1Terminated"
        Me.chkSI1Terminated.Size = New System.Drawing.Size(15, 14)
        Me.chkSI1Terminated.TabIndex = 49
        Me.chkSI1Terminated.UseVisualStyleBackColor = False
        '
        'chkSI1RF
        '
        Me.chkSI1RF.AutoSize = True
        Me.chkSI1RF.BackColor = System.Drawing.Color.DimGray
        Me.chkSI1RF.ForeColor = System.Drawing.Color.White
        Me.chkSI1RF.Location = New System.Drawing.Point(449, 64)
        Me.chkSI1RF.Name = "chkSI1RF"
        Me.chkSI1RF.Size = New System.Drawing.Size(15, 14)
        Me.chkSI1RF.TabIndex = 48
        Me.chkSI1RF.UseVisualStyleBackColor = False
        '
        'chkSI1CAN
        '
        Me.chkSI1CAN.AutoSize = True
        Me.chkSI1CAN.BackColor = System.Drawing.Color.DimGray
        Me.chkSI1CAN.ForeColor = System.Drawing.Color.White
        Me.chkSI1CAN.Location = New System.Drawing.Point(493, 64)
        Me.chkSI1CAN.Name = "chkSI1CAN"
        Me.chkSI1CAN.Size = New System.Drawing.Size(15, 14)
        Me.chkSI1CAN.TabIndex = 47
        Me.chkSI1CAN.UseVisualStyleBackColor = False
        '
        'chkPIterminated
        '
        Me.chkPIterminated.AutoSize = True
        Me.chkPIterminated.BackColor = System.Drawing.Color.DimGray
        Me.chkPIterminated.Checked = True
        Me.chkPIterminated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPIterminated.ForeColor = System.Drawing.Color.White
        Me.chkPIterminated.Location = New System.Drawing.Point(535, 39)
        Me.chkPIterminated.Name = "chkPIterminated"
        Me.chkPIterminated.Size = New System.Drawing.Size(15, 14)
        Me.chkPIterminated.TabIndex = 46
        Me.chkPIterminated.UseVisualStyleBackColor = False
        '
        'chkPIRF
        '
        Me.chkPIRF.AutoSize = True
        Me.chkPIRF.BackColor = System.Drawing.Color.DimGray
        Me.chkPIRF.ForeColor = System.Drawing.Color.White
        Me.chkPIRF.Location = New System.Drawing.Point(448, 39)
        Me.chkPIRF.Name = "chkPIRF"
        Me.chkPIRF.Size = New System.Drawing.Size(15, 14)
        Me.chkPIRF.TabIndex = 45
        Me.chkPIRF.UseVisualStyleBackColor = False
        '
        'chkPICAN
        '
        Me.chkPICAN.AutoSize = True
        Me.chkPICAN.BackColor = System.Drawing.Color.DimGray
        Me.chkPICAN.Checked = True
        Me.chkPICAN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPICAN.ForeColor = System.Drawing.Color.White
        Me.chkPICAN.Location = New System.Drawing.Point(493, 39)
        Me.chkPICAN.Name = "chkPICAN"
        Me.chkPICAN.Size = New System.Drawing.Size(15, 14)
        Me.chkPICAN.TabIndex = 44
        Me.chkPICAN.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(295, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Input Control Type"
        '
        'tbCurrSC4SN
        '
        Me.tbCurrSC4SN.Location = New System.Drawing.Point(124, 135)
        Me.tbCurrSC4SN.MaxLength = 6
        Me.tbCurrSC4SN.Name = "tbCurrSC4SN"
        Me.tbCurrSC4SN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrSC4SN.TabIndex = 16
        '
        'tbCurrPCSN
        '
        Me.tbCurrPCSN.Location = New System.Drawing.Point(124, 36)
        Me.tbCurrPCSN.MaxLength = 6
        Me.tbCurrPCSN.Name = "tbCurrPCSN"
        Me.tbCurrPCSN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrPCSN.TabIndex = 4
        '
        'tbCurrSC3SN
        '
        Me.tbCurrSC3SN.Location = New System.Drawing.Point(124, 111)
        Me.tbCurrSC3SN.MaxLength = 6
        Me.tbCurrSC3SN.Name = "tbCurrSC3SN"
        Me.tbCurrSC3SN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrSC3SN.TabIndex = 13
        '
        'lblCurrPCSN
        '
        Me.lblCurrPCSN.AutoSize = True
        Me.lblCurrPCSN.ForeColor = System.Drawing.Color.White
        Me.lblCurrPCSN.Location = New System.Drawing.Point(122, 14)
        Me.lblCurrPCSN.Name = "lblCurrPCSN"
        Me.lblCurrPCSN.Size = New System.Drawing.Size(73, 13)
        Me.lblCurrPCSN.TabIndex = 41
        Me.lblCurrPCSN.Text = "Serial Number"
        '
        'tbCurrSC2SN
        '
        Me.tbCurrSC2SN.Location = New System.Drawing.Point(124, 86)
        Me.tbCurrSC2SN.MaxLength = 6
        Me.tbCurrSC2SN.Name = "tbCurrSC2SN"
        Me.tbCurrSC2SN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrSC2SN.TabIndex = 10
        '
        'cmbSI4Type
        '
        Me.cmbSI4Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI4Type.FormattingEnabled = True
        Me.cmbSI4Type.Items.AddRange(New Object() {"Panel Mount", "OEM - Switch Ground", "OEM - Switch Power", "OEM - Joystick (7030)", "Handheld (RF ONLY)", "Ralneren Joystick for 7100", "Ralneren Joystick for 7300"})
        Me.cmbSI4Type.Location = New System.Drawing.Point(270, 136)
        Me.cmbSI4Type.Name = "cmbSI4Type"
        Me.cmbSI4Type.Size = New System.Drawing.Size(167, 21)
        Me.cmbSI4Type.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(16, 138)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Input Control 5"
        '
        'cmbSI4Comm
        '
        Me.cmbSI4Comm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI4Comm.FormattingEnabled = True
        Me.cmbSI4Comm.Items.AddRange(New Object() {"RF/ CAN - No Termination", "RF/ CAN - Terminated", "CAN - No Termination", "CAN - Terminated", "RF ONLY", ""})
        Me.cmbSI4Comm.Location = New System.Drawing.Point(523, 134)
        Me.cmbSI4Comm.Name = "cmbSI4Comm"
        Me.cmbSI4Comm.Size = New System.Drawing.Size(156, 21)
        Me.cmbSI4Comm.TabIndex = 18
        Me.cmbSI4Comm.Visible = False
        '
        'cmbSI3Type
        '
        Me.cmbSI3Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI3Type.FormattingEnabled = True
        Me.cmbSI3Type.Items.AddRange(New Object() {"Panel Mount", "OEM - Switch Ground", "OEM - Switch Power", "OEM - Joystick (7030)", "Handheld (RF ONLY)", "Ralneren Joystick for 7100", "Ralneren Joystick for 7300"})
        Me.cmbSI3Type.Location = New System.Drawing.Point(270, 111)
        Me.cmbSI3Type.Name = "cmbSI3Type"
        Me.cmbSI3Type.Size = New System.Drawing.Size(167, 21)
        Me.cmbSI3Type.TabIndex = 14
        '
        'cmbSI3Comm
        '
        Me.cmbSI3Comm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI3Comm.FormattingEnabled = True
        Me.cmbSI3Comm.Items.AddRange(New Object() {"RF/ CAN - No Termination", "RF/ CAN - Terminated", "CAN - No Termination", "CAN - Terminated", "RF ONLY", ""})
        Me.cmbSI3Comm.Location = New System.Drawing.Point(523, 109)
        Me.cmbSI3Comm.Name = "cmbSI3Comm"
        Me.cmbSI3Comm.Size = New System.Drawing.Size(158, 21)
        Me.cmbSI3Comm.TabIndex = 15
        Me.cmbSI3Comm.Visible = False
        '
        'cmbSI2Type
        '
        Me.cmbSI2Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI2Type.FormattingEnabled = True
        Me.cmbSI2Type.Items.AddRange(New Object() {"Panel Mount", "OEM - Switch Ground", "OEM - Switch Power", "OEM - Joystick (7030)", "Handheld (RF ONLY)", "Ralneren Joystick for 7100", "Ralneren Joystick for 7300"})
        Me.cmbSI2Type.Location = New System.Drawing.Point(270, 86)
        Me.cmbSI2Type.Name = "cmbSI2Type"
        Me.cmbSI2Type.Size = New System.Drawing.Size(167, 21)
        Me.cmbSI2Type.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(16, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Input Control 4"
        '
        'cmbSI2Comm
        '
        Me.cmbSI2Comm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI2Comm.FormattingEnabled = True
        Me.cmbSI2Comm.Items.AddRange(New Object() {"RF/ CAN - No Termination", "RF/ CAN - Terminated", "CAN - No Termination", "CAN - Terminated", "RF ONLY", ""})
        Me.cmbSI2Comm.Location = New System.Drawing.Point(523, 84)
        Me.cmbSI2Comm.Name = "cmbSI2Comm"
        Me.cmbSI2Comm.Size = New System.Drawing.Size(158, 21)
        Me.cmbSI2Comm.TabIndex = 12
        Me.cmbSI2Comm.Visible = False
        '
        'cmbSI1Type
        '
        Me.cmbSI1Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI1Type.FormattingEnabled = True
        Me.cmbSI1Type.Items.AddRange(New Object() {"Panel Mount", "OEM - Switch Ground", "OEM - Switch Power", "OEM - Joystick (7030)", "Handheld (RF ONLY)", "Ralneren Joystick for 7100", "Ralneren Joystick for 7300"})
        Me.cmbSI1Type.Location = New System.Drawing.Point(270, 61)
        Me.cmbSI1Type.Name = "cmbSI1Type"
        Me.cmbSI1Type.Size = New System.Drawing.Size(167, 21)
        Me.cmbSI1Type.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(16, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Input Control  2"
        '
        'cmbPIComm
        '
        Me.cmbPIComm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPIComm.FormattingEnabled = True
        Me.cmbPIComm.Items.AddRange(New Object() {"RF/ CAN - No Termination", "RF/ CAN - Terminated", "CAN - No Termination", "CAN - Terminated", "RF ONLY", ""})
        Me.cmbPIComm.Location = New System.Drawing.Point(523, 34)
        Me.cmbPIComm.Name = "cmbPIComm"
        Me.cmbPIComm.Size = New System.Drawing.Size(158, 21)
        Me.cmbPIComm.TabIndex = 6
        Me.cmbPIComm.Visible = False
        '
        'cmbSI1Comm
        '
        Me.cmbSI1Comm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI1Comm.FormattingEnabled = True
        Me.cmbSI1Comm.Items.AddRange(New Object() {"RF/ CAN - No Termination", "RF/ CAN - Terminated", "CAN - No Termination", "CAN - Terminated", "RF ONLY", ""})
        Me.cmbSI1Comm.Location = New System.Drawing.Point(523, 61)
        Me.cmbSI1Comm.Name = "cmbSI1Comm"
        Me.cmbSI1Comm.Size = New System.Drawing.Size(158, 21)
        Me.cmbSI1Comm.TabIndex = 9
        Me.cmbSI1Comm.Visible = False
        '
        'cmbPIType
        '
        Me.cmbPIType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPIType.FormattingEnabled = True
        Me.cmbPIType.Items.AddRange(New Object() {"Panel Mount", "OEM - Switch Ground", "OEM - Switch Power", "OEM - Joystick (7030)", "Handheld (RF ONLY)", "Ralneren Joystick for 7100", "Ralneren Joystick for 7300"})
        Me.cmbPIType.Location = New System.Drawing.Point(270, 36)
        Me.cmbPIType.Name = "cmbPIType"
        Me.cmbPIType.Size = New System.Drawing.Size(167, 21)
        Me.cmbPIType.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(16, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Primary Input Control"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(451, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Communication Type"
        '
        'tbCurrSC1SN
        '
        Me.tbCurrSC1SN.Location = New System.Drawing.Point(124, 61)
        Me.tbCurrSC1SN.MaxLength = 6
        Me.tbCurrSC1SN.Name = "tbCurrSC1SN"
        Me.tbCurrSC1SN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrSC1SN.TabIndex = 7
        '
        'chkUseValvePriorities
        '
        Me.chkUseValvePriorities.AutoSize = True
        Me.chkUseValvePriorities.ForeColor = System.Drawing.Color.White
        Me.chkUseValvePriorities.Location = New System.Drawing.Point(15, 162)
        Me.chkUseValvePriorities.Name = "chkUseValvePriorities"
        Me.chkUseValvePriorities.Size = New System.Drawing.Size(159, 17)
        Me.chkUseValvePriorities.TabIndex = 83
        Me.chkUseValvePriorities.Text = "Prioritize E10F/E11F Control"
        Me.chkUseValvePriorities.UseVisualStyleBackColor = True
        Me.chkUseValvePriorities.Visible = False
        '
        'btnPositionDisplay
        '
        Me.btnPositionDisplay.BackColor = System.Drawing.Color.DimGray
        Me.btnPositionDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPositionDisplay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPositionDisplay.ForeColor = System.Drawing.Color.White
        Me.btnPositionDisplay.Location = New System.Drawing.Point(751, 108)
        Me.btnPositionDisplay.Name = "btnPositionDisplay"
        Me.btnPositionDisplay.Size = New System.Drawing.Size(78, 44)
        Me.btnPositionDisplay.TabIndex = 18
        Me.btnPositionDisplay.Text = "Position Display"
        Me.btnPositionDisplay.UseVisualStyleBackColor = False
        Me.btnPositionDisplay.Visible = False
        '
        'btnSecondaryInput
        '
        Me.btnSecondaryInput.BackColor = System.Drawing.Color.DimGray
        Me.btnSecondaryInput.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSecondaryInput.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSecondaryInput.ForeColor = System.Drawing.Color.White
        Me.btnSecondaryInput.Location = New System.Drawing.Point(761, 228)
        Me.btnSecondaryInput.Name = "btnSecondaryInput"
        Me.btnSecondaryInput.Size = New System.Drawing.Size(78, 44)
        Me.btnSecondaryInput.TabIndex = 11
        Me.btnSecondaryInput.Text = "Secondary Controls"
        Me.btnSecondaryInput.UseVisualStyleBackColor = False
        Me.btnSecondaryInput.Visible = False
        '
        'btnFirmwareUpdates
        '
        Me.btnFirmwareUpdates.BackColor = System.Drawing.Color.DimGray
        Me.btnFirmwareUpdates.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFirmwareUpdates.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirmwareUpdates.ForeColor = System.Drawing.Color.White
        Me.btnFirmwareUpdates.Location = New System.Drawing.Point(691, 178)
        Me.btnFirmwareUpdates.Name = "btnFirmwareUpdates"
        Me.btnFirmwareUpdates.Size = New System.Drawing.Size(76, 44)
        Me.btnFirmwareUpdates.TabIndex = 20
        Me.btnFirmwareUpdates.Text = "Firmware Updates"
        Me.btnFirmwareUpdates.UseVisualStyleBackColor = False
        Me.btnFirmwareUpdates.Visible = False
        '
        'btnClearSelections
        '
        Me.btnClearSelections.BackColor = System.Drawing.Color.Silver
        Me.btnClearSelections.ForeColor = System.Drawing.Color.Black
        Me.btnClearSelections.Location = New System.Drawing.Point(1268, 587)
        Me.btnClearSelections.Name = "btnClearSelections"
        Me.btnClearSelections.Size = New System.Drawing.Size(71, 41)
        Me.btnClearSelections.TabIndex = 18
        Me.btnClearSelections.Text = "Clear Selections"
        Me.btnClearSelections.UseVisualStyleBackColor = False
        Me.btnClearSelections.Visible = False
        '
        'pnlPosition
        '
        Me.pnlPosition.BackColor = System.Drawing.Color.DimGray
        Me.pnlPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPosition.Controls.Add(Me.tbCurrMDSN)
        Me.pnlPosition.Controls.Add(Me.Label25)
        Me.pnlPosition.Controls.Add(Me.cmbPosComm)
        Me.pnlPosition.Controls.Add(Me.Label7)
        Me.pnlPosition.Location = New System.Drawing.Point(652, 429)
        Me.pnlPosition.Name = "pnlPosition"
        Me.pnlPosition.Size = New System.Drawing.Size(283, 69)
        Me.pnlPosition.TabIndex = 13
        Me.pnlPosition.Visible = False
        '
        'tbCurrMDSN
        '
        Me.tbCurrMDSN.Location = New System.Drawing.Point(105, 34)
        Me.tbCurrMDSN.Name = "tbCurrMDSN"
        Me.tbCurrMDSN.Size = New System.Drawing.Size(71, 20)
        Me.tbCurrMDSN.TabIndex = 20
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(26, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 13)
        Me.Label25.TabIndex = 21
        Me.Label25.Text = "Serial Number"
        '
        'cmbPosComm
        '
        Me.cmbPosComm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosComm.FormattingEnabled = True
        Me.cmbPosComm.Items.AddRange(New Object() {"CAN"})
        Me.cmbPosComm.Location = New System.Drawing.Point(108, 7)
        Me.cmbPosComm.Name = "cmbPosComm"
        Me.cmbPosComm.Size = New System.Drawing.Size(121, 21)
        Me.cmbPosComm.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(14, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Communication"
        '
        'pnlFirmwareUpdates
        '
        Me.pnlFirmwareUpdates.BackColor = System.Drawing.Color.DimGray
        Me.pnlFirmwareUpdates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFirmwareUpdates.Controls.Add(Me.Label18)
        Me.pnlFirmwareUpdates.Location = New System.Drawing.Point(941, 432)
        Me.pnlFirmwareUpdates.Name = "pnlFirmwareUpdates"
        Me.pnlFirmwareUpdates.Size = New System.Drawing.Size(388, 38)
        Me.pnlFirmwareUpdates.TabIndex = 14
        Me.pnlFirmwareUpdates.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(30, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(258, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "There are no firmware revisions available  at this time."
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.DimGray
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(260, 14)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(78, 44)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save to USB"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'pnlSavePopup
        '
        Me.pnlSavePopup.BackColor = System.Drawing.Color.DimGray
        Me.pnlSavePopup.Controls.Add(Me.tbPathForSave)
        Me.pnlSavePopup.Controls.Add(Me.btnBrowse)
        Me.pnlSavePopup.Controls.Add(Me.chkSecureSetup)
        Me.pnlSavePopup.Controls.Add(Me.lblGN3)
        Me.pnlSavePopup.Controls.Add(Me.lblGN)
        Me.pnlSavePopup.Controls.Add(Me.lblGN2)
        Me.pnlSavePopup.Controls.Add(Me.Label19)
        Me.pnlSavePopup.Controls.Add(Me.tbGN)
        Me.pnlSavePopup.Controls.Add(Me.tbInstructions)
        Me.pnlSavePopup.Controls.Add(Me.chkFirmwareOut)
        Me.pnlSavePopup.Controls.Add(Me.chkPIOut)
        Me.pnlSavePopup.Controls.Add(Me.chkPDOut)
        Me.pnlSavePopup.Controls.Add(Me.chkMonOut)
        Me.pnlSavePopup.Controls.Add(Me.btnSaveCont)
        Me.pnlSavePopup.Controls.Add(Me.btnEBDiagInstrct)
        Me.pnlSavePopup.Controls.Add(Me.tbVerCal)
        Me.pnlSavePopup.Controls.Add(Me.lblVerCal)
        Me.pnlSavePopup.Controls.Add(Me.tbRightCal)
        Me.pnlSavePopup.Controls.Add(Me.tbLeftCal)
        Me.pnlSavePopup.Controls.Add(Me.lblHorCal)
        Me.pnlSavePopup.Controls.Add(Me.Label23)
        Me.pnlSavePopup.Location = New System.Drawing.Point(857, 13)
        Me.pnlSavePopup.Name = "pnlSavePopup"
        Me.pnlSavePopup.Size = New System.Drawing.Size(642, 418)
        Me.pnlSavePopup.TabIndex = 29
        '
        'tbPathForSave
        '
        Me.tbPathForSave.FormattingEnabled = True
        Me.tbPathForSave.Location = New System.Drawing.Point(291, 31)
        Me.tbPathForSave.Name = "tbPathForSave"
        Me.tbPathForSave.Size = New System.Drawing.Size(247, 21)
        Me.tbPathForSave.TabIndex = 50
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(544, 29)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(59, 24)
        Me.btnBrowse.TabIndex = 49
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'chkSecureSetup
        '
        Me.chkSecureSetup.AutoSize = True
        Me.chkSecureSetup.BackColor = System.Drawing.Color.DimGray
        Me.chkSecureSetup.ForeColor = System.Drawing.Color.White
        Me.chkSecureSetup.Location = New System.Drawing.Point(373, 71)
        Me.chkSecureSetup.Name = "chkSecureSetup"
        Me.chkSecureSetup.Size = New System.Drawing.Size(121, 17)
        Me.chkSecureSetup.TabIndex = 40
        Me.chkSecureSetup.Text = "Secure Setup Mode"
        Me.chkSecureSetup.UseVisualStyleBackColor = False
        Me.chkSecureSetup.Visible = False
        '
        'lblGN3
        '
        Me.lblGN3.AutoSize = True
        Me.lblGN3.ForeColor = System.Drawing.Color.White
        Me.lblGN3.Location = New System.Drawing.Point(370, 115)
        Me.lblGN3.Name = "lblGN3"
        Me.lblGN3.Size = New System.Drawing.Size(186, 13)
        Me.lblGN3.TabIndex = 47
        Me.lblGN3.Text = "(Change this to  2  if this is the second"
        Me.lblGN3.Visible = False
        '
        'lblGN
        '
        Me.lblGN.AutoSize = True
        Me.lblGN.ForeColor = System.Drawing.Color.White
        Me.lblGN.Location = New System.Drawing.Point(370, 130)
        Me.lblGN.Name = "lblGN"
        Me.lblGN.Size = New System.Drawing.Size(125, 13)
        Me.lblGN.TabIndex = 46
        Me.lblGN.Text = "monitor on the CAN bus.)"
        Me.lblGN.Visible = False
        '
        'lblGN2
        '
        Me.lblGN2.AutoSize = True
        Me.lblGN2.ForeColor = System.Drawing.Color.White
        Me.lblGN2.Location = New System.Drawing.Point(370, 97)
        Me.lblGN2.Name = "lblGN2"
        Me.lblGN2.Size = New System.Drawing.Size(76, 13)
        Me.lblGN2.TabIndex = 45
        Me.lblGN2.Text = "Group Number"
        Me.lblGN2.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(290, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(156, 13)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Location to Save Config File To"
        '
        'tbGN
        '
        Me.tbGN.Location = New System.Drawing.Point(468, 94)
        Me.tbGN.MaxLength = 1
        Me.tbGN.Name = "tbGN"
        Me.tbGN.Size = New System.Drawing.Size(29, 20)
        Me.tbGN.TabIndex = 41
        Me.tbGN.Text = "1"
        Me.tbGN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbGN.Visible = False
        '
        'tbInstructions
        '
        Me.tbInstructions.AcceptsReturn = True
        Me.tbInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbInstructions.Location = New System.Drawing.Point(6, 240)
        Me.tbInstructions.Multiline = True
        Me.tbInstructions.Name = "tbInstructions"
        Me.tbInstructions.ReadOnly = True
        Me.tbInstructions.Size = New System.Drawing.Size(659, 155)
        Me.tbInstructions.TabIndex = 11
        Me.tbInstructions.Text = resources.GetString("tbInstructions.Text")
        '
        'chkFirmwareOut
        '
        Me.chkFirmwareOut.AutoSize = True
        Me.chkFirmwareOut.Checked = True
        Me.chkFirmwareOut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFirmwareOut.ForeColor = System.Drawing.Color.White
        Me.chkFirmwareOut.Location = New System.Drawing.Point(528, 145)
        Me.chkFirmwareOut.Name = "chkFirmwareOut"
        Me.chkFirmwareOut.Size = New System.Drawing.Size(68, 17)
        Me.chkFirmwareOut.TabIndex = 36
        Me.chkFirmwareOut.Text = "Firmware"
        Me.chkFirmwareOut.UseVisualStyleBackColor = True
        Me.chkFirmwareOut.Visible = False
        '
        'chkPIOut
        '
        Me.chkPIOut.AutoSize = True
        Me.chkPIOut.Checked = True
        Me.chkPIOut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPIOut.ForeColor = System.Drawing.Color.White
        Me.chkPIOut.Location = New System.Drawing.Point(84, 36)
        Me.chkPIOut.Name = "chkPIOut"
        Me.chkPIOut.Size = New System.Drawing.Size(151, 17)
        Me.chkPIOut.TabIndex = 33
        Me.chkPIOut.Text = "Input Control(s)  and Valve"
        Me.chkPIOut.UseVisualStyleBackColor = True
        '
        'chkPDOut
        '
        Me.chkPDOut.AutoSize = True
        Me.chkPDOut.Checked = True
        Me.chkPDOut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPDOut.ForeColor = System.Drawing.Color.White
        Me.chkPDOut.Location = New System.Drawing.Point(84, 59)
        Me.chkPDOut.Name = "chkPDOut"
        Me.chkPDOut.Size = New System.Drawing.Size(100, 17)
        Me.chkPDOut.TabIndex = 35
        Me.chkPDOut.Text = "Position Display"
        Me.chkPDOut.UseVisualStyleBackColor = True
        Me.chkPDOut.Visible = False
        '
        'chkMonOut
        '
        Me.chkMonOut.AutoSize = True
        Me.chkMonOut.Checked = True
        Me.chkMonOut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonOut.ForeColor = System.Drawing.Color.White
        Me.chkMonOut.Location = New System.Drawing.Point(84, 13)
        Me.chkMonOut.Name = "chkMonOut"
        Me.chkMonOut.Size = New System.Drawing.Size(61, 17)
        Me.chkMonOut.TabIndex = 32
        Me.chkMonOut.Text = "Monitor"
        Me.chkMonOut.UseVisualStyleBackColor = True
        '
        'btnSaveCont
        '
        Me.btnSaveCont.BackColor = System.Drawing.Color.Silver
        Me.btnSaveCont.Location = New System.Drawing.Point(291, 131)
        Me.btnSaveCont.Name = "btnSaveCont"
        Me.btnSaveCont.Size = New System.Drawing.Size(70, 37)
        Me.btnSaveCont.TabIndex = 42
        Me.btnSaveCont.Text = "Save to USB"
        Me.btnSaveCont.UseVisualStyleBackColor = False
        '
        'btnEBDiagInstrct
        '
        Me.btnEBDiagInstrct.Location = New System.Drawing.Point(382, 198)
        Me.btnEBDiagInstrct.Name = "btnEBDiagInstrct"
        Me.btnEBDiagInstrct.Size = New System.Drawing.Size(182, 23)
        Me.btnEBDiagInstrct.TabIndex = 9
        Me.btnEBDiagInstrct.TabStop = False
        Me.btnEBDiagInstrct.Text = "How Do I Get This Information"
        Me.btnEBDiagInstrct.UseVisualStyleBackColor = True
        Me.btnEBDiagInstrct.Visible = False
        '
        'tbVerCal
        '
        Me.tbVerCal.Location = New System.Drawing.Point(569, 66)
        Me.tbVerCal.Name = "tbVerCal"
        Me.tbVerCal.Size = New System.Drawing.Size(71, 20)
        Me.tbVerCal.TabIndex = 4
        Me.tbVerCal.Visible = False
        '
        'lblVerCal
        '
        Me.lblVerCal.AutoSize = True
        Me.lblVerCal.ForeColor = System.Drawing.Color.White
        Me.lblVerCal.Location = New System.Drawing.Point(416, 129)
        Me.lblVerCal.Name = "lblVerCal"
        Me.lblVerCal.Size = New System.Drawing.Size(189, 13)
        Me.lblVerCal.TabIndex = 6
        Me.lblVerCal.Text = "Enter Current Vertical Calibration Value"
        Me.lblVerCal.Visible = False
        '
        'tbRightCal
        '
        Me.tbRightCal.Location = New System.Drawing.Point(591, 40)
        Me.tbRightCal.Name = "tbRightCal"
        Me.tbRightCal.Size = New System.Drawing.Size(71, 20)
        Me.tbRightCal.TabIndex = 4
        Me.tbRightCal.Visible = False
        '
        'tbLeftCal
        '
        Me.tbLeftCal.Location = New System.Drawing.Point(591, 14)
        Me.tbLeftCal.Name = "tbLeftCal"
        Me.tbLeftCal.Size = New System.Drawing.Size(71, 20)
        Me.tbLeftCal.TabIndex = 3
        Me.tbLeftCal.Visible = False
        '
        'lblHorCal
        '
        Me.lblHorCal.AutoSize = True
        Me.lblHorCal.ForeColor = System.Drawing.Color.White
        Me.lblHorCal.Location = New System.Drawing.Point(471, 19)
        Me.lblHorCal.Name = "lblHorCal"
        Me.lblHorCal.Size = New System.Drawing.Size(107, 13)
        Me.lblHorCal.TabIndex = 5
        Me.lblHorCal.Text = "Left Calibration Value"
        Me.lblHorCal.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(489, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(114, 13)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Right Calibration Value"
        Me.Label23.Visible = False
        '
        'btnValveConfig
        '
        Me.btnValveConfig.BackColor = System.Drawing.Color.DimGray
        Me.btnValveConfig.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnValveConfig.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValveConfig.ForeColor = System.Drawing.Color.White
        Me.btnValveConfig.Location = New System.Drawing.Point(176, 14)
        Me.btnValveConfig.Name = "btnValveConfig"
        Me.btnValveConfig.Size = New System.Drawing.Size(78, 44)
        Me.btnValveConfig.TabIndex = 30
        Me.btnValveConfig.Text = "Valve Settings"
        Me.btnValveConfig.UseVisualStyleBackColor = False
        '
        'pnlValve
        '
        Me.pnlValve.BackColor = System.Drawing.Color.DimGray
        Me.pnlValve.Controls.Add(Me.lblValvePriority2)
        Me.pnlValve.Controls.Add(Me.lblValvePriority1)
        Me.pnlValve.Controls.Add(Me.cmbSI4ValvePriority)
        Me.pnlValve.Controls.Add(Me.cmbPIValvePriority)
        Me.pnlValve.Controls.Add(Me.cmbSI3ValvePriority)
        Me.pnlValve.Controls.Add(Me.cmbSI1ValvePriority)
        Me.pnlValve.Controls.Add(Me.cmbSI2ValvePriority)
        Me.pnlValve.Controls.Add(Me.lblSI2Valve)
        Me.pnlValve.Controls.Add(Me.tbCurrSC4SNValveSet)
        Me.pnlValve.Controls.Add(Me.lblOptionalValveFunction)
        Me.pnlValve.Controls.Add(Me.tbCurrPCSNValveSet)
        Me.pnlValve.Controls.Add(Me.tbCurrSC3SNValveSet)
        Me.pnlValve.Controls.Add(Me.chkValveACAO)
        Me.pnlValve.Controls.Add(Me.lblUbecPriority)
        Me.pnlValve.Controls.Add(Me.lblICSNValve)
        Me.pnlValve.Controls.Add(Me.chkUseValvePriorities)
        Me.pnlValve.Controls.Add(Me.tbCurrSC2SNValveSet)
        Me.pnlValve.Controls.Add(Me.tbValveID)
        Me.pnlValve.Controls.Add(Me.lblValveID)
        Me.pnlValve.Controls.Add(Me.chkValveTerminated)
        Me.pnlValve.Controls.Add(Me.chkValveClose)
        Me.pnlValve.Controls.Add(Me.lblSI4Valve)
        Me.pnlValve.Controls.Add(Me.lblPIValve)
        Me.pnlValve.Controls.Add(Me.Label9)
        Me.pnlValve.Controls.Add(Me.cmbValveModel)
        Me.pnlValve.Controls.Add(Me.tbCurrSC1SNValveSet)
        Me.pnlValve.Controls.Add(Me.lblSI1Valve)
        Me.pnlValve.Controls.Add(Me.lblSI3Valve)
        Me.pnlValve.Location = New System.Drawing.Point(676, 522)
        Me.pnlValve.Name = "pnlValve"
        Me.pnlValve.Size = New System.Drawing.Size(694, 187)
        Me.pnlValve.TabIndex = 55
        '
        'lblValvePriority2
        '
        Me.lblValvePriority2.AutoSize = True
        Me.lblValvePriority2.ForeColor = System.Drawing.Color.White
        Me.lblValvePriority2.Location = New System.Drawing.Point(471, 45)
        Me.lblValvePriority2.Name = "lblValvePriority2"
        Me.lblValvePriority2.Size = New System.Drawing.Size(38, 13)
        Me.lblValvePriority2.TabIndex = 84
        Me.lblValvePriority2.Text = "Priority"
        '
        'lblValvePriority1
        '
        Me.lblValvePriority1.AutoSize = True
        Me.lblValvePriority1.ForeColor = System.Drawing.Color.White
        Me.lblValvePriority1.Location = New System.Drawing.Point(458, 32)
        Me.lblValvePriority1.Name = "lblValvePriority1"
        Me.lblValvePriority1.Size = New System.Drawing.Size(84, 13)
        Me.lblValvePriority1.TabIndex = 76
        Me.lblValvePriority1.Text = "Valve Command"
        '
        'cmbSI4ValvePriority
        '
        Me.cmbSI4ValvePriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI4ValvePriority.FormattingEnabled = True
        Me.cmbSI4ValvePriority.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th"})
        Me.cmbSI4ValvePriority.Location = New System.Drawing.Point(472, 160)
        Me.cmbSI4ValvePriority.Name = "cmbSI4ValvePriority"
        Me.cmbSI4ValvePriority.Size = New System.Drawing.Size(54, 21)
        Me.cmbSI4ValvePriority.TabIndex = 70
        '
        'cmbPIValvePriority
        '
        Me.cmbPIValvePriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPIValvePriority.FormattingEnabled = True
        Me.cmbPIValvePriority.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th"})
        Me.cmbPIValvePriority.Location = New System.Drawing.Point(472, 60)
        Me.cmbPIValvePriority.Name = "cmbPIValvePriority"
        Me.cmbPIValvePriority.Size = New System.Drawing.Size(54, 21)
        Me.cmbPIValvePriority.TabIndex = 61
        '
        'cmbSI3ValvePriority
        '
        Me.cmbSI3ValvePriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI3ValvePriority.FormattingEnabled = True
        Me.cmbSI3ValvePriority.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th"})
        Me.cmbSI3ValvePriority.Location = New System.Drawing.Point(472, 135)
        Me.cmbSI3ValvePriority.Name = "cmbSI3ValvePriority"
        Me.cmbSI3ValvePriority.Size = New System.Drawing.Size(54, 21)
        Me.cmbSI3ValvePriority.TabIndex = 68
        '
        'cmbSI1ValvePriority
        '
        Me.cmbSI1ValvePriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI1ValvePriority.FormattingEnabled = True
        Me.cmbSI1ValvePriority.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th"})
        Me.cmbSI1ValvePriority.Location = New System.Drawing.Point(472, 85)
        Me.cmbSI1ValvePriority.Name = "cmbSI1ValvePriority"
        Me.cmbSI1ValvePriority.Size = New System.Drawing.Size(54, 21)
        Me.cmbSI1ValvePriority.TabIndex = 64
        '
        'cmbSI2ValvePriority
        '
        Me.cmbSI2ValvePriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSI2ValvePriority.FormattingEnabled = True
        Me.cmbSI2ValvePriority.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th"})
        Me.cmbSI2ValvePriority.Location = New System.Drawing.Point(472, 110)
        Me.cmbSI2ValvePriority.Name = "cmbSI2ValvePriority"
        Me.cmbSI2ValvePriority.Size = New System.Drawing.Size(54, 21)
        Me.cmbSI2ValvePriority.TabIndex = 66
        '
        'lblSI2Valve
        '
        Me.lblSI2Valve.AutoSize = True
        Me.lblSI2Valve.ForeColor = System.Drawing.Color.White
        Me.lblSI2Valve.Location = New System.Drawing.Point(325, 113)
        Me.lblSI2Valve.Name = "lblSI2Valve"
        Me.lblSI2Valve.Size = New System.Drawing.Size(76, 13)
        Me.lblSI2Valve.TabIndex = 72
        Me.lblSI2Valve.Text = "Input Control 3"
        '
        'tbCurrSC4SNValveSet
        '
        Me.tbCurrSC4SNValveSet.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.tbCurrSC4SNValveSet.Location = New System.Drawing.Point(406, 160)
        Me.tbCurrSC4SNValveSet.MaxLength = 6
        Me.tbCurrSC4SNValveSet.Name = "tbCurrSC4SNValveSet"
        Me.tbCurrSC4SNValveSet.ReadOnly = True
        Me.tbCurrSC4SNValveSet.Size = New System.Drawing.Size(50, 20)
        Me.tbCurrSC4SNValveSet.TabIndex = 69
        '
        'lblOptionalValveFunction
        '
        Me.lblOptionalValveFunction.AutoSize = True
        Me.lblOptionalValveFunction.ForeColor = System.Drawing.Color.White
        Me.lblOptionalValveFunction.Location = New System.Drawing.Point(12, 102)
        Me.lblOptionalValveFunction.Name = "lblOptionalValveFunction"
        Me.lblOptionalValveFunction.Size = New System.Drawing.Size(134, 13)
        Me.lblOptionalValveFunction.TabIndex = 58
        Me.lblOptionalValveFunction.Text = "Optional Valve Functioning"
        '
        'tbCurrPCSNValveSet
        '
        Me.tbCurrPCSNValveSet.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.tbCurrPCSNValveSet.Location = New System.Drawing.Point(406, 61)
        Me.tbCurrPCSNValveSet.MaxLength = 6
        Me.tbCurrPCSNValveSet.Name = "tbCurrPCSNValveSet"
        Me.tbCurrPCSNValveSet.ReadOnly = True
        Me.tbCurrPCSNValveSet.Size = New System.Drawing.Size(50, 20)
        Me.tbCurrPCSNValveSet.TabIndex = 60
        '
        'tbCurrSC3SNValveSet
        '
        Me.tbCurrSC3SNValveSet.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.tbCurrSC3SNValveSet.Location = New System.Drawing.Point(406, 136)
        Me.tbCurrSC3SNValveSet.MaxLength = 6
        Me.tbCurrSC3SNValveSet.Name = "tbCurrSC3SNValveSet"
        Me.tbCurrSC3SNValveSet.ReadOnly = True
        Me.tbCurrSC3SNValveSet.Size = New System.Drawing.Size(50, 20)
        Me.tbCurrSC3SNValveSet.TabIndex = 67
        '
        'chkValveACAO
        '
        Me.chkValveACAO.AutoSize = True
        Me.chkValveACAO.BackColor = System.Drawing.Color.DimGray
        Me.chkValveACAO.ForeColor = System.Drawing.Color.White
        Me.chkValveACAO.Location = New System.Drawing.Point(15, 141)
        Me.chkValveACAO.Name = "chkValveACAO"
        Me.chkValveACAO.Size = New System.Drawing.Size(314, 17)
        Me.chkValveACAO.TabIndex = 40
        Me.chkValveACAO.Text = "Valve Full Open with Open Press/ Full Close with Close Press"
        Me.chkValveACAO.UseVisualStyleBackColor = False
        Me.chkValveACAO.Visible = False
        '
        'lblUbecPriority
        '
        Me.lblUbecPriority.AutoSize = True
        Me.lblUbecPriority.ForeColor = System.Drawing.Color.White
        Me.lblUbecPriority.Location = New System.Drawing.Point(182, 163)
        Me.lblUbecPriority.Name = "lblUbecPriority"
        Me.lblUbecPriority.Size = New System.Drawing.Size(142, 13)
        Me.lblUbecPriority.TabIndex = 75
        Me.lblUbecPriority.Text = "**NOTE: UBEC is 4th Priority"
        '
        'lblICSNValve
        '
        Me.lblICSNValve.AutoSize = True
        Me.lblICSNValve.ForeColor = System.Drawing.Color.White
        Me.lblICSNValve.Location = New System.Drawing.Point(340, 43)
        Me.lblICSNValve.Name = "lblICSNValve"
        Me.lblICSNValve.Size = New System.Drawing.Size(116, 13)
        Me.lblICSNValve.TabIndex = 75
        Me.lblICSNValve.Text = "Input Control Serial No."
        '
        'tbCurrSC2SNValveSet
        '
        Me.tbCurrSC2SNValveSet.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.tbCurrSC2SNValveSet.Location = New System.Drawing.Point(406, 111)
        Me.tbCurrSC2SNValveSet.MaxLength = 6
        Me.tbCurrSC2SNValveSet.Name = "tbCurrSC2SNValveSet"
        Me.tbCurrSC2SNValveSet.ReadOnly = True
        Me.tbCurrSC2SNValveSet.Size = New System.Drawing.Size(50, 20)
        Me.tbCurrSC2SNValveSet.TabIndex = 65
        '
        'tbValveID
        '
        Me.tbValveID.Location = New System.Drawing.Point(76, 39)
        Me.tbValveID.Name = "tbValveID"
        Me.tbValveID.Size = New System.Drawing.Size(39, 20)
        Me.tbValveID.TabIndex = 38
        Me.tbValveID.Text = "0"
        Me.tbValveID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbValveID.Visible = False
        '
        'lblValveID
        '
        Me.lblValveID.AutoSize = True
        Me.lblValveID.ForeColor = System.Drawing.Color.White
        Me.lblValveID.Location = New System.Drawing.Point(12, 39)
        Me.lblValveID.Name = "lblValveID"
        Me.lblValveID.Size = New System.Drawing.Size(48, 13)
        Me.lblValveID.TabIndex = 56
        Me.lblValveID.Text = "Valve ID"
        Me.lblValveID.Visible = False
        '
        'chkValveTerminated
        '
        Me.chkValveTerminated.AutoSize = True
        Me.chkValveTerminated.BackColor = System.Drawing.Color.DimGray
        Me.chkValveTerminated.ForeColor = System.Drawing.Color.White
        Me.chkValveTerminated.Location = New System.Drawing.Point(344, 13)
        Me.chkValveTerminated.Name = "chkValveTerminated"
        Me.chkValveTerminated.Size = New System.Drawing.Size(79, 17)
        Me.chkValveTerminated.TabIndex = 37
        Me.chkValveTerminated.Text = "Terminated"
        Me.chkValveTerminated.UseVisualStyleBackColor = False
        '
        'chkValveClose
        '
        Me.chkValveClose.AutoSize = True
        Me.chkValveClose.BackColor = System.Drawing.Color.DimGray
        Me.chkValveClose.ForeColor = System.Drawing.Color.White
        Me.chkValveClose.Location = New System.Drawing.Point(15, 122)
        Me.chkValveClose.Name = "chkValveClose"
        Me.chkValveClose.Size = New System.Drawing.Size(181, 17)
        Me.chkValveClose.TabIndex = 39
        Me.chkValveClose.Text = "Auto Close Valve before Stowing"
        Me.chkValveClose.UseVisualStyleBackColor = False
        Me.chkValveClose.Visible = False
        '
        'lblSI4Valve
        '
        Me.lblSI4Valve.AutoSize = True
        Me.lblSI4Valve.ForeColor = System.Drawing.Color.White
        Me.lblSI4Valve.Location = New System.Drawing.Point(325, 163)
        Me.lblSI4Valve.Name = "lblSI4Valve"
        Me.lblSI4Valve.Size = New System.Drawing.Size(76, 13)
        Me.lblSI4Valve.TabIndex = 74
        Me.lblSI4Valve.Text = "Input Control 5"
        '
        'lblPIValve
        '
        Me.lblPIValve.AutoSize = True
        Me.lblPIValve.ForeColor = System.Drawing.Color.White
        Me.lblPIValve.Location = New System.Drawing.Point(298, 63)
        Me.lblPIValve.Name = "lblPIValve"
        Me.lblPIValve.Size = New System.Drawing.Size(104, 13)
        Me.lblPIValve.TabIndex = 63
        Me.lblPIValve.Text = "Primary Input Control"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(12, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Valve Model"
        '
        'cmbValveModel
        '
        Me.cmbValveModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValveModel.FormattingEnabled = True
        Me.cmbValveModel.Items.AddRange(New Object() {"No Valve", "E3F and E4F Electric Valves"})
        Me.cmbValveModel.Location = New System.Drawing.Point(94, 11)
        Me.cmbValveModel.Name = "cmbValveModel"
        Me.cmbValveModel.Size = New System.Drawing.Size(233, 21)
        Me.cmbValveModel.TabIndex = 36
        '
        'tbCurrSC1SNValveSet
        '
        Me.tbCurrSC1SNValveSet.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.tbCurrSC1SNValveSet.Location = New System.Drawing.Point(406, 86)
        Me.tbCurrSC1SNValveSet.MaxLength = 6
        Me.tbCurrSC1SNValveSet.Name = "tbCurrSC1SNValveSet"
        Me.tbCurrSC1SNValveSet.ReadOnly = True
        Me.tbCurrSC1SNValveSet.Size = New System.Drawing.Size(50, 20)
        Me.tbCurrSC1SNValveSet.TabIndex = 62
        '
        'lblSI1Valve
        '
        Me.lblSI1Valve.AutoSize = True
        Me.lblSI1Valve.ForeColor = System.Drawing.Color.White
        Me.lblSI1Valve.Location = New System.Drawing.Point(325, 88)
        Me.lblSI1Valve.Name = "lblSI1Valve"
        Me.lblSI1Valve.Size = New System.Drawing.Size(79, 13)
        Me.lblSI1Valve.TabIndex = 71
        Me.lblSI1Valve.Text = "Input Control  2"
        '
        'lblSI3Valve
        '
        Me.lblSI3Valve.AutoSize = True
        Me.lblSI3Valve.ForeColor = System.Drawing.Color.White
        Me.lblSI3Valve.Location = New System.Drawing.Point(325, 138)
        Me.lblSI3Valve.Name = "lblSI3Valve"
        Me.lblSI3Valve.Size = New System.Drawing.Size(76, 13)
        Me.lblSI3Valve.TabIndex = 73
        Me.lblSI3Valve.Text = "Input Control 4"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "Help.bmp")
        '
        'gbByDevice
        '
        Me.gbByDevice.Controls.Add(Me.btnValveConfig)
        Me.gbByDevice.Controls.Add(Me.btnSave)
        Me.gbByDevice.Controls.Add(Me.btnMonitorConfig)
        Me.gbByDevice.Controls.Add(Me.btnInputPriConfig)
        Me.gbByDevice.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.gbByDevice.Location = New System.Drawing.Point(232, 193)
        Me.gbByDevice.Name = "gbByDevice"
        Me.gbByDevice.Size = New System.Drawing.Size(344, 64)
        Me.gbByDevice.TabIndex = 57
        Me.gbByDevice.TabStop = False
        Me.gbByDevice.Text = "Custom Configure by Device"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Location = New System.Drawing.Point(32, 193)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 64)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Quick Configure by Package"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(16, 14)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 44)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Specify Package and Save to USB"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = My.Resources.Resources.MelsarelBrassPicture
        Me.PictureBox1.Location = New System.Drawing.Point(32, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(522, 160)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'MnuFileOpen
        '
        Me.MnuFileOpen.Name = "MnuFileOpen"
        Me.MnuFileOpen.Size = New System.Drawing.Size(193, 22)
        Me.MnuFileOpen.Text = "Open Custom Settings"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(193, 22)
        Me.mnuFileSave.Text = "Save Custom Settings"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(193, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'oToolStrip
        '
        Me.oToolStrip.BackColor = System.Drawing.Color.Transparent
        Me.oToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.oToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSave, Me.tsOpen, Me.mnuHelp, Me.btnEncode, Me.btnDecode})
        Me.oToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.oToolStrip.Name = "oToolStrip"
        Me.oToolStrip.Size = New System.Drawing.Size(1499, 31)
        Me.oToolStrip.TabIndex = 59
        '
        'tsSave
        '
        Me.tsSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSave.Image = CType(resources.GetObject("tsSave.Image"), System.Drawing.Image)
        Me.tsSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSave.Name = "tsSave"
        Me.tsSave.Size = New System.Drawing.Size(28, 28)
        Me.tsSave.ToolTipText = "Save Custom Settings"
        Me.tsSave.Visible = False
        '
        'tsOpen
        '
        Me.tsOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsOpen.Image = CType(resources.GetObject("tsOpen.Image"), System.Drawing.Image)
        Me.tsOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsOpen.Name = "tsOpen"
        Me.tsOpen.Size = New System.Drawing.Size(28, 28)
        Me.tsOpen.ToolTipText = "Open Custom Settings"
        Me.tsOpen.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuHelp.Image = My.Resources.Resources.Help
        Me.mnuHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(28, 28)
        Me.mnuHelp.ToolTipText = "Help About"
        '
        'btnEncode
        '
        Me.btnEncode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnEncode.ForeColor = System.Drawing.Color.LightGray
        Me.btnEncode.Image = CType(resources.GetObject("btnEncode.Image"), System.Drawing.Image)
        Me.btnEncode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEncode.Name = "btnEncode"
        Me.btnEncode.Size = New System.Drawing.Size(50, 28)
        Me.btnEncode.Text = "Encode"
        Me.btnEncode.ToolTipText = "Encode Startup File"
        '
        'btnDecode
        '
        Me.btnDecode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnDecode.ForeColor = System.Drawing.Color.LightGray
        Me.btnDecode.Image = CType(resources.GetObject("btnDecode.Image"), System.Drawing.Image)
        Me.btnDecode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDecode.Name = "btnDecode"
        Me.btnDecode.Size = New System.Drawing.Size(51, 28)
        Me.btnDecode.Text = "Decode"
        Me.btnDecode.ToolTipText = "Decode Startup File"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1370, 743)
        Me.Controls.Add(Me.oToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbByDevice)
        Me.Controls.Add(Me.pnlValve)
        Me.Controls.Add(Me.pnlSavePopup)
        Me.Controls.Add(Me.btnStartOver)
        Me.Controls.Add(Me.btnClearSelections)
        Me.Controls.Add(Me.btnFirmwareUpdates)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSecondaryInput)
        Me.Controls.Add(Me.btnPositionDisplay)
        Me.Controls.Add(Me.pnlFirmwareUpdates)
        Me.Controls.Add(Me.pnlPosition)
        Me.Controls.Add(Me.pnlPrimaryInput)
        Me.Controls.Add(Me.pnlMonConfig)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Melsarel Brass EXM Configuration Tool"
        Me.pnlMonConfig.ResumeLayout(False)
        Me.pnlMonConfig.PerformLayout()
        Me.pnlPrimaryInput.ResumeLayout(False)
        Me.pnlPrimaryInput.PerformLayout()
        Me.pnlPosition.ResumeLayout(False)
        Me.pnlPosition.PerformLayout()
        Me.pnlFirmwareUpdates.ResumeLayout(False)
        Me.pnlFirmwareUpdates.PerformLayout()
        Me.pnlSavePopup.ResumeLayout(False)
        Me.pnlSavePopup.PerformLayout()
        Me.pnlValve.ResumeLayout(False)
        Me.pnlValve.PerformLayout()
        Me.gbByDevice.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.oToolStrip.ResumeLayout(False)
        Me.oToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
