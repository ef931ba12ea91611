Partial Class frmPackage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPackage))
        Me.btnClearSelections = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmbSidewinder = New System.Windows.Forms.ComboBox()
        Me.pnlSavePopup = New System.Windows.Forms.Panel()
        Me.tbPathForSave = New System.Windows.Forms.ComboBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbInstructions = New System.Windows.Forms.TextBox()
        Me.btnSaveCont = New System.Windows.Forms.Button()
        Me.btnEBDiagInstrct = New System.Windows.Forms.Button()
        Me.gbScorpion = New System.Windows.Forms.GroupBox()
        Me.cbScorpionTD4 = New System.Windows.Forms.CheckBox()
        Me.cbScorpionTD3 = New System.Windows.Forms.CheckBox()
        Me.cbScorpionTD2 = New System.Windows.Forms.CheckBox()
        Me.cbScorpionTD1 = New System.Windows.Forms.CheckBox()
        Me.cbScorpionT = New System.Windows.Forms.CheckBox()
        Me.lblT2 = New System.Windows.Forms.Label()
        Me.lblScorpionDevice4 = New System.Windows.Forms.Label()
        Me.tbScorpionDevice4 = New System.Windows.Forms.TextBox()
        Me.lblScorpionDevice3 = New System.Windows.Forms.Label()
        Me.tbScorpionDevice3 = New System.Windows.Forms.TextBox()
        Me.lblScorpionDevice2 = New System.Windows.Forms.Label()
        Me.tbScorpionDevice2 = New System.Windows.Forms.TextBox()
        Me.lblScorpionDevice1 = New System.Windows.Forms.Label()
        Me.tbScorpionDevice1 = New System.Windows.Forms.TextBox()
        Me.lblScorpionSerNum = New System.Windows.Forms.Label()
        Me.tbScorpionSerNum = New System.Windows.Forms.TextBox()
        Me.gbSidewinder = New System.Windows.Forms.GroupBox()
        Me.cbSidewinderTD4 = New System.Windows.Forms.CheckBox()
        Me.cbSidewinderTD3 = New System.Windows.Forms.CheckBox()
        Me.cbSidewinderTD2 = New System.Windows.Forms.CheckBox()
        Me.cbSidewinderTD1 = New System.Windows.Forms.CheckBox()
        Me.cbSidewinderT = New System.Windows.Forms.CheckBox()
        Me.lblSidewinderDevice4 = New System.Windows.Forms.Label()
        Me.lblSidewinderDevice3 = New System.Windows.Forms.Label()
        Me.tbSidewinderDevice3 = New System.Windows.Forms.TextBox()
        Me.lblSidewinderDevice2 = New System.Windows.Forms.Label()
        Me.tbSidewinderDevice2 = New System.Windows.Forms.TextBox()
        Me.lblSidewinderDevice1 = New System.Windows.Forms.Label()
        Me.tbSidewinderDevice1 = New System.Windows.Forms.TextBox()
        Me.lblSidewinderSerNum = New System.Windows.Forms.Label()
        Me.tbSidewinderSerNum = New System.Windows.Forms.TextBox()
        Me.tbSidewinderDevice4 = New System.Windows.Forms.TextBox()
        Me.lblT1 = New System.Windows.Forms.Label()
        Me.cmbScorpion = New System.Windows.Forms.ComboBox()
        Me.lblScorpCmb = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSkyStream = New System.Windows.Forms.ComboBox()
        Me.gbSkyStream = New System.Windows.Forms.GroupBox()
        Me.cbSkyStream4T = New System.Windows.Forms.CheckBox()
        Me.cbSkyStream3T = New System.Windows.Forms.CheckBox()
        Me.cbSkyStream2T = New System.Windows.Forms.CheckBox()
        Me.cbSkyStream1T = New System.Windows.Forms.CheckBox()
        Me.cbSkyStreamMonT = New System.Windows.Forms.CheckBox()
        Me.lblT3 = New System.Windows.Forms.Label()
        Me.lblSkyStreamDevice4 = New System.Windows.Forms.Label()
        Me.tbSkyStreamDevice4 = New System.Windows.Forms.TextBox()
        Me.lblSkyStreamDevice3 = New System.Windows.Forms.Label()
        Me.tbSkyStreamDevice3 = New System.Windows.Forms.TextBox()
        Me.lblSkyStreamDevice2 = New System.Windows.Forms.Label()
        Me.tbSkyStreamDevice2 = New System.Windows.Forms.TextBox()
        Me.lblSkyStreamDevice1 = New System.Windows.Forms.Label()
        Me.tbSkyStreamDevice1 = New System.Windows.Forms.TextBox()
        Me.lblSkyStreamSerNum = New System.Windows.Forms.Label()
        Me.tbSkyStreamSerNum = New System.Windows.Forms.TextBox()
        Me.pnlSerNum = New System.Windows.Forms.Panel()
        Me.gbCobra = New System.Windows.Forms.GroupBox()
        Me.cbCobraTD4 = New System.Windows.Forms.CheckBox()
        Me.cbCobraTD3 = New System.Windows.Forms.CheckBox()
        Me.cbCobraTD2 = New System.Windows.Forms.CheckBox()
        Me.cbCobraTD1 = New System.Windows.Forms.CheckBox()
        Me.cbCobraT = New System.Windows.Forms.CheckBox()
        Me.lblCobraDevice4 = New System.Windows.Forms.Label()
        Me.lblCobraDevice3 = New System.Windows.Forms.Label()
        Me.tbCobraDevice3 = New System.Windows.Forms.TextBox()
        Me.lblCobraDevice2 = New System.Windows.Forms.Label()
        Me.tbCobraDevice2 = New System.Windows.Forms.TextBox()
        Me.lblCobraDevice1 = New System.Windows.Forms.Label()
        Me.tbCobraDevice1 = New System.Windows.Forms.TextBox()
        Me.lblCobraSerNum = New System.Windows.Forms.Label()
        Me.tbCobraSerNum = New System.Windows.Forms.TextBox()
        Me.tbCobraDevice4 = New System.Windows.Forms.TextBox()
        Me.lblT4 = New System.Windows.Forms.Label()
        Me.lblRosenbaur = New System.Windows.Forms.Label()
        Me.cmbRalneren = New System.Windows.Forms.ComboBox()
        Me.cmbCobra = New System.Windows.Forms.ComboBox()
        Me.lblCobra = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSavePopup.SuspendLayout()
        Me.gbScorpion.SuspendLayout()
        Me.gbSidewinder.SuspendLayout()
        Me.gbSkyStream.SuspendLayout()
        Me.pnlSerNum.SuspendLayout()
        Me.gbCobra.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClearSelections
        '
        Me.btnClearSelections.BackColor = System.Drawing.Color.Silver
        Me.btnClearSelections.ForeColor = System.Drawing.Color.Black
        Me.btnClearSelections.Location = New System.Drawing.Point(494, 331)
        Me.btnClearSelections.Name = "btnClearSelections"
        Me.btnClearSelections.Size = New System.Drawing.Size(148, 21)
        Me.btnClearSelections.TabIndex = 18
        Me.btnClearSelections.Text = "Clear Selections"
        Me.btnClearSelections.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = My.Resources.Resources.MelsarelBrassPicture
        Me.PictureBox1.Location = New System.Drawing.Point(25, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(617, 160)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "Help.bmp")
        '
        'cmbSidewinder
        '
        Me.cmbSidewinder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbSidewinder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSidewinder.FormattingEnabled = True
        Me.cmbSidewinder.Items.AddRange(New Object() {"00007113 Hero Pipe Package", "00007130 Sidewinder EXM Package #1", "00007131 Sidewinder EXM Package #2", "00007132 Sidewinder EXM Package #3", "00007140 Quick Attack Package", "00007172 Klein Sidewinder Package", "00007181 Ralneren Package (6000-700E)", "00007182 Ralneren Package (SM-1000E)", "00007183 Ralneren Package (no nozzle)"})
        Me.cmbSidewinder.Location = New System.Drawing.Point(177, 203)
        Me.cmbSidewinder.Name = "cmbSidewinder"
        Me.cmbSidewinder.Size = New System.Drawing.Size(466, 24)
        Me.cmbSidewinder.TabIndex = 57
        '
        'pnlSavePopup
        '
        Me.pnlSavePopup.BackColor = System.Drawing.Color.DimGray
        Me.pnlSavePopup.Controls.Add(Me.tbPathForSave)
        Me.pnlSavePopup.Controls.Add(Me.btnBrowse)
        Me.pnlSavePopup.Controls.Add(Me.Label19)
        Me.pnlSavePopup.Controls.Add(Me.tbInstructions)
        Me.pnlSavePopup.Controls.Add(Me.btnSaveCont)
        Me.pnlSavePopup.Controls.Add(Me.btnEBDiagInstrct)
        Me.pnlSavePopup.Location = New System.Drawing.Point(494, 366)
        Me.pnlSavePopup.Name = "pnlSavePopup"
        Me.pnlSavePopup.Size = New System.Drawing.Size(316, 129)
        Me.pnlSavePopup.TabIndex = 59
        '
        'tbPathForSave
        '
        Me.tbPathForSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbPathForSave.FormattingEnabled = True
        Me.tbPathForSave.Location = New System.Drawing.Point(6, 44)
        Me.tbPathForSave.Name = "tbPathForSave"
        Me.tbPathForSave.Size = New System.Drawing.Size(295, 21)
        Me.tbPathForSave.TabIndex = 50
        '
        'btnBrowse
        '
        Me.btnBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnBrowse.Location = New System.Drawing.Point(192, 11)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(59, 24)
        Me.btnBrowse.TabIndex = 49
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(156, 13)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Location to Save Config File To"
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
        Me.tbInstructions.Visible = False
        '
        'btnSaveCont
        '
        Me.btnSaveCont.BackColor = System.Drawing.Color.Silver
        Me.btnSaveCont.Location = New System.Drawing.Point(23, 77)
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
        'gbScorpion
        '
        Me.gbScorpion.Controls.Add(Me.cbScorpionTD4)
        Me.gbScorpion.Controls.Add(Me.cbScorpionTD3)
        Me.gbScorpion.Controls.Add(Me.cbScorpionTD2)
        Me.gbScorpion.Controls.Add(Me.cbScorpionTD1)
        Me.gbScorpion.Controls.Add(Me.cbScorpionT)
        Me.gbScorpion.Controls.Add(Me.lblT2)
        Me.gbScorpion.Controls.Add(Me.lblScorpionDevice4)
        Me.gbScorpion.Controls.Add(Me.tbScorpionDevice4)
        Me.gbScorpion.Controls.Add(Me.lblScorpionDevice3)
        Me.gbScorpion.Controls.Add(Me.tbScorpionDevice3)
        Me.gbScorpion.Controls.Add(Me.lblScorpionDevice2)
        Me.gbScorpion.Controls.Add(Me.tbScorpionDevice2)
        Me.gbScorpion.Controls.Add(Me.lblScorpionDevice1)
        Me.gbScorpion.Controls.Add(Me.tbScorpionDevice1)
        Me.gbScorpion.Controls.Add(Me.lblScorpionSerNum)
        Me.gbScorpion.Controls.Add(Me.tbScorpionSerNum)
        Me.gbScorpion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.gbScorpion.Location = New System.Drawing.Point(7, 175)
        Me.gbScorpion.Name = "gbScorpion"
        Me.gbScorpion.Size = New System.Drawing.Size(440, 148)
        Me.gbScorpion.TabIndex = 23
        Me.gbScorpion.TabStop = False
        Me.gbScorpion.Visible = False
        '
        'cbScorpionTD4
        '
        Me.cbScorpionTD4.AutoSize = True
        Me.cbScorpionTD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScorpionTD4.Location = New System.Drawing.Point(380, 148)
        Me.cbScorpionTD4.Name = "cbScorpionTD4"
        Me.cbScorpionTD4.Size = New System.Drawing.Size(15, 14)
        Me.cbScorpionTD4.TabIndex = 27
        Me.cbScorpionTD4.UseVisualStyleBackColor = True
        Me.cbScorpionTD4.Visible = False
        '
        'cbScorpionTD3
        '
        Me.cbScorpionTD3.AutoSize = True
        Me.cbScorpionTD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScorpionTD3.Location = New System.Drawing.Point(380, 120)
        Me.cbScorpionTD3.Name = "cbScorpionTD3"
        Me.cbScorpionTD3.Size = New System.Drawing.Size(15, 14)
        Me.cbScorpionTD3.TabIndex = 26
        Me.cbScorpionTD3.UseVisualStyleBackColor = True
        Me.cbScorpionTD3.Visible = False
        '
        'cbScorpionTD2
        '
        Me.cbScorpionTD2.AutoSize = True
        Me.cbScorpionTD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScorpionTD2.Location = New System.Drawing.Point(380, 92)
        Me.cbScorpionTD2.Name = "cbScorpionTD2"
        Me.cbScorpionTD2.Size = New System.Drawing.Size(15, 14)
        Me.cbScorpionTD2.TabIndex = 25
        Me.cbScorpionTD2.UseVisualStyleBackColor = True
        Me.cbScorpionTD2.Visible = False
        '
        'cbScorpionTD1
        '
        Me.cbScorpionTD1.AutoSize = True
        Me.cbScorpionTD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScorpionTD1.Location = New System.Drawing.Point(380, 64)
        Me.cbScorpionTD1.Name = "cbScorpionTD1"
        Me.cbScorpionTD1.Size = New System.Drawing.Size(15, 14)
        Me.cbScorpionTD1.TabIndex = 24
        Me.cbScorpionTD1.UseVisualStyleBackColor = True
        Me.cbScorpionTD1.Visible = False
        '
        'cbScorpionT
        '
        Me.cbScorpionT.AutoSize = True
        Me.cbScorpionT.Checked = True
        Me.cbScorpionT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbScorpionT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScorpionT.Location = New System.Drawing.Point(381, 36)
        Me.cbScorpionT.Name = "cbScorpionT"
        Me.cbScorpionT.Size = New System.Drawing.Size(15, 14)
        Me.cbScorpionT.TabIndex = 23
        Me.cbScorpionT.UseVisualStyleBackColor = True
        Me.cbScorpionT.Visible = False
        '
        'lblT2
        '
        Me.lblT2.AutoSize = True
        Me.lblT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblT2.Location = New System.Drawing.Point(357, 16)
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Size = New System.Drawing.Size(77, 16)
        Me.lblT2.TabIndex = 22
        Me.lblT2.Text = "Terminated"
        '
        'lblScorpionDevice4
        '
        Me.lblScorpionDevice4.AutoSize = True
        Me.lblScorpionDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScorpionDevice4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblScorpionDevice4.Location = New System.Drawing.Point(11, 146)
        Me.lblScorpionDevice4.Name = "lblScorpionDevice4"
        Me.lblScorpionDevice4.Size = New System.Drawing.Size(29, 16)
        Me.lblScorpionDevice4.TabIndex = 20
        Me.lblScorpionDevice4.Text = "lbl1"
        '
        'tbScorpionDevice4
        '
        Me.tbScorpionDevice4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbScorpionDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbScorpionDevice4.Location = New System.Drawing.Point(205, 143)
        Me.tbScorpionDevice4.Name = "tbScorpionDevice4"
        Me.tbScorpionDevice4.Size = New System.Drawing.Size(159, 22)
        Me.tbScorpionDevice4.TabIndex = 19
        '
        'lblScorpionDevice3
        '
        Me.lblScorpionDevice3.AutoSize = True
        Me.lblScorpionDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScorpionDevice3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblScorpionDevice3.Location = New System.Drawing.Point(11, 118)
        Me.lblScorpionDevice3.Name = "lblScorpionDevice3"
        Me.lblScorpionDevice3.Size = New System.Drawing.Size(29, 16)
        Me.lblScorpionDevice3.TabIndex = 18
        Me.lblScorpionDevice3.Text = "lbl1"
        '
        'tbScorpionDevice3
        '
        Me.tbScorpionDevice3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbScorpionDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbScorpionDevice3.Location = New System.Drawing.Point(205, 115)
        Me.tbScorpionDevice3.Name = "tbScorpionDevice3"
        Me.tbScorpionDevice3.Size = New System.Drawing.Size(159, 22)
        Me.tbScorpionDevice3.TabIndex = 17
        '
        'lblScorpionDevice2
        '
        Me.lblScorpionDevice2.AutoSize = True
        Me.lblScorpionDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScorpionDevice2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblScorpionDevice2.Location = New System.Drawing.Point(11, 90)
        Me.lblScorpionDevice2.Name = "lblScorpionDevice2"
        Me.lblScorpionDevice2.Size = New System.Drawing.Size(29, 16)
        Me.lblScorpionDevice2.TabIndex = 16
        Me.lblScorpionDevice2.Text = "lbl1"
        '
        'tbScorpionDevice2
        '
        Me.tbScorpionDevice2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbScorpionDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbScorpionDevice2.Location = New System.Drawing.Point(205, 87)
        Me.tbScorpionDevice2.Name = "tbScorpionDevice2"
        Me.tbScorpionDevice2.Size = New System.Drawing.Size(159, 22)
        Me.tbScorpionDevice2.TabIndex = 15
        '
        'lblScorpionDevice1
        '
        Me.lblScorpionDevice1.AutoSize = True
        Me.lblScorpionDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScorpionDevice1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblScorpionDevice1.Location = New System.Drawing.Point(11, 62)
        Me.lblScorpionDevice1.Name = "lblScorpionDevice1"
        Me.lblScorpionDevice1.Size = New System.Drawing.Size(29, 16)
        Me.lblScorpionDevice1.TabIndex = 14
        Me.lblScorpionDevice1.Text = "lbl1"
        '
        'tbScorpionDevice1
        '
        Me.tbScorpionDevice1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbScorpionDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbScorpionDevice1.Location = New System.Drawing.Point(205, 59)
        Me.tbScorpionDevice1.Name = "tbScorpionDevice1"
        Me.tbScorpionDevice1.Size = New System.Drawing.Size(159, 22)
        Me.tbScorpionDevice1.TabIndex = 13
        '
        'lblScorpionSerNum
        '
        Me.lblScorpionSerNum.AutoSize = True
        Me.lblScorpionSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScorpionSerNum.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblScorpionSerNum.Location = New System.Drawing.Point(11, 34)
        Me.lblScorpionSerNum.Name = "lblScorpionSerNum"
        Me.lblScorpionSerNum.Size = New System.Drawing.Size(141, 16)
        Me.lblScorpionSerNum.TabIndex = 12
        Me.lblScorpionSerNum.Text = "Monitor Serial Number"
        '
        'tbScorpionSerNum
        '
        Me.tbScorpionSerNum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbScorpionSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbScorpionSerNum.Location = New System.Drawing.Point(205, 31)
        Me.tbScorpionSerNum.Name = "tbScorpionSerNum"
        Me.tbScorpionSerNum.Size = New System.Drawing.Size(159, 22)
        Me.tbScorpionSerNum.TabIndex = 11
        '
        'gbSidewinder
        '
        Me.gbSidewinder.Controls.Add(Me.cbSidewinderTD4)
        Me.gbSidewinder.Controls.Add(Me.cbSidewinderTD3)
        Me.gbSidewinder.Controls.Add(Me.cbSidewinderTD2)
        Me.gbSidewinder.Controls.Add(Me.cbSidewinderTD1)
        Me.gbSidewinder.Controls.Add(Me.cbSidewinderT)
        Me.gbSidewinder.Controls.Add(Me.lblSidewinderDevice4)
        Me.gbSidewinder.Controls.Add(Me.lblSidewinderDevice3)
        Me.gbSidewinder.Controls.Add(Me.tbSidewinderDevice3)
        Me.gbSidewinder.Controls.Add(Me.lblSidewinderDevice2)
        Me.gbSidewinder.Controls.Add(Me.tbSidewinderDevice2)
        Me.gbSidewinder.Controls.Add(Me.lblSidewinderDevice1)
        Me.gbSidewinder.Controls.Add(Me.tbSidewinderDevice1)
        Me.gbSidewinder.Controls.Add(Me.lblSidewinderSerNum)
        Me.gbSidewinder.Controls.Add(Me.tbSidewinderSerNum)
        Me.gbSidewinder.Controls.Add(Me.tbSidewinderDevice4)
        Me.gbSidewinder.Controls.Add(Me.lblT1)
        Me.gbSidewinder.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.gbSidewinder.Location = New System.Drawing.Point(7, 3)
        Me.gbSidewinder.Name = "gbSidewinder"
        Me.gbSidewinder.Size = New System.Drawing.Size(440, 148)
        Me.gbSidewinder.TabIndex = 22
        Me.gbSidewinder.TabStop = False
        Me.gbSidewinder.Visible = False
        '
        'cbSidewinderTD4
        '
        Me.cbSidewinderTD4.AutoSize = True
        Me.cbSidewinderTD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSidewinderTD4.Location = New System.Drawing.Point(380, 149)
        Me.cbSidewinderTD4.Name = "cbSidewinderTD4"
        Me.cbSidewinderTD4.Size = New System.Drawing.Size(15, 14)
        Me.cbSidewinderTD4.TabIndex = 16
        Me.cbSidewinderTD4.UseVisualStyleBackColor = True
        Me.cbSidewinderTD4.Visible = False
        '
        'cbSidewinderTD3
        '
        Me.cbSidewinderTD3.AutoSize = True
        Me.cbSidewinderTD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSidewinderTD3.Location = New System.Drawing.Point(380, 121)
        Me.cbSidewinderTD3.Name = "cbSidewinderTD3"
        Me.cbSidewinderTD3.Size = New System.Drawing.Size(15, 14)
        Me.cbSidewinderTD3.TabIndex = 15
        Me.cbSidewinderTD3.UseVisualStyleBackColor = True
        Me.cbSidewinderTD3.Visible = False
        '
        'cbSidewinderTD2
        '
        Me.cbSidewinderTD2.AutoSize = True
        Me.cbSidewinderTD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSidewinderTD2.Location = New System.Drawing.Point(380, 93)
        Me.cbSidewinderTD2.Name = "cbSidewinderTD2"
        Me.cbSidewinderTD2.Size = New System.Drawing.Size(15, 14)
        Me.cbSidewinderTD2.TabIndex = 14
        Me.cbSidewinderTD2.UseVisualStyleBackColor = True
        Me.cbSidewinderTD2.Visible = False
        '
        'cbSidewinderTD1
        '
        Me.cbSidewinderTD1.AutoSize = True
        Me.cbSidewinderTD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSidewinderTD1.Location = New System.Drawing.Point(379, 65)
        Me.cbSidewinderTD1.Name = "cbSidewinderTD1"
        Me.cbSidewinderTD1.Size = New System.Drawing.Size(15, 14)
        Me.cbSidewinderTD1.TabIndex = 13
        Me.cbSidewinderTD1.UseVisualStyleBackColor = True
        Me.cbSidewinderTD1.Visible = False
        '
        'cbSidewinderT
        '
        Me.cbSidewinderT.AutoSize = True
        Me.cbSidewinderT.Checked = True
        Me.cbSidewinderT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSidewinderT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSidewinderT.Location = New System.Drawing.Point(379, 37)
        Me.cbSidewinderT.Name = "cbSidewinderT"
        Me.cbSidewinderT.Size = New System.Drawing.Size(15, 14)
        Me.cbSidewinderT.TabIndex = 12
        Me.cbSidewinderT.UseVisualStyleBackColor = True
        Me.cbSidewinderT.Visible = False
        '
        'lblSidewinderDevice4
        '
        Me.lblSidewinderDevice4.AutoSize = True
        Me.lblSidewinderDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSidewinderDevice4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSidewinderDevice4.Location = New System.Drawing.Point(10, 147)
        Me.lblSidewinderDevice4.Name = "lblSidewinderDevice4"
        Me.lblSidewinderDevice4.Size = New System.Drawing.Size(29, 16)
        Me.lblSidewinderDevice4.TabIndex = 9
        Me.lblSidewinderDevice4.Text = "lbl1"
        '
        'lblSidewinderDevice3
        '
        Me.lblSidewinderDevice3.AutoSize = True
        Me.lblSidewinderDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSidewinderDevice3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSidewinderDevice3.Location = New System.Drawing.Point(10, 119)
        Me.lblSidewinderDevice3.Name = "lblSidewinderDevice3"
        Me.lblSidewinderDevice3.Size = New System.Drawing.Size(29, 16)
        Me.lblSidewinderDevice3.TabIndex = 7
        Me.lblSidewinderDevice3.Text = "lbl1"
        '
        'tbSidewinderDevice3
        '
        Me.tbSidewinderDevice3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSidewinderDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSidewinderDevice3.Location = New System.Drawing.Point(204, 116)
        Me.tbSidewinderDevice3.Name = "tbSidewinderDevice3"
        Me.tbSidewinderDevice3.Size = New System.Drawing.Size(159, 22)
        Me.tbSidewinderDevice3.TabIndex = 6
        '
        'lblSidewinderDevice2
        '
        Me.lblSidewinderDevice2.AutoSize = True
        Me.lblSidewinderDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSidewinderDevice2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSidewinderDevice2.Location = New System.Drawing.Point(10, 91)
        Me.lblSidewinderDevice2.Name = "lblSidewinderDevice2"
        Me.lblSidewinderDevice2.Size = New System.Drawing.Size(29, 16)
        Me.lblSidewinderDevice2.TabIndex = 5
        Me.lblSidewinderDevice2.Text = "lbl1"
        '
        'tbSidewinderDevice2
        '
        Me.tbSidewinderDevice2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSidewinderDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSidewinderDevice2.Location = New System.Drawing.Point(204, 88)
        Me.tbSidewinderDevice2.Name = "tbSidewinderDevice2"
        Me.tbSidewinderDevice2.Size = New System.Drawing.Size(159, 22)
        Me.tbSidewinderDevice2.TabIndex = 4
        '
        'lblSidewinderDevice1
        '
        Me.lblSidewinderDevice1.AutoSize = True
        Me.lblSidewinderDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSidewinderDevice1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSidewinderDevice1.Location = New System.Drawing.Point(11, 63)
        Me.lblSidewinderDevice1.Name = "lblSidewinderDevice1"
        Me.lblSidewinderDevice1.Size = New System.Drawing.Size(29, 16)
        Me.lblSidewinderDevice1.TabIndex = 3
        Me.lblSidewinderDevice1.Text = "lbl1"
        '
        'tbSidewinderDevice1
        '
        Me.tbSidewinderDevice1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSidewinderDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSidewinderDevice1.Location = New System.Drawing.Point(204, 60)
        Me.tbSidewinderDevice1.Name = "tbSidewinderDevice1"
        Me.tbSidewinderDevice1.Size = New System.Drawing.Size(159, 22)
        Me.tbSidewinderDevice1.TabIndex = 2
        '
        'lblSidewinderSerNum
        '
        Me.lblSidewinderSerNum.AutoSize = True
        Me.lblSidewinderSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSidewinderSerNum.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSidewinderSerNum.Location = New System.Drawing.Point(10, 35)
        Me.lblSidewinderSerNum.Name = "lblSidewinderSerNum"
        Me.lblSidewinderSerNum.Size = New System.Drawing.Size(141, 16)
        Me.lblSidewinderSerNum.TabIndex = 1
        Me.lblSidewinderSerNum.Text = "Monitor Serial Number"
        '
        'tbSidewinderSerNum
        '
        Me.tbSidewinderSerNum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSidewinderSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSidewinderSerNum.Location = New System.Drawing.Point(204, 32)
        Me.tbSidewinderSerNum.Name = "tbSidewinderSerNum"
        Me.tbSidewinderSerNum.Size = New System.Drawing.Size(159, 22)
        Me.tbSidewinderSerNum.TabIndex = 0
        '
        'tbSidewinderDevice4
        '
        Me.tbSidewinderDevice4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSidewinderDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSidewinderDevice4.Location = New System.Drawing.Point(205, 144)
        Me.tbSidewinderDevice4.Name = "tbSidewinderDevice4"
        Me.tbSidewinderDevice4.Size = New System.Drawing.Size(159, 22)
        Me.tbSidewinderDevice4.TabIndex = 8
        '
        'lblT1
        '
        Me.lblT1.AutoSize = True
        Me.lblT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblT1.Location = New System.Drawing.Point(357, 16)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(77, 16)
        Me.lblT1.TabIndex = 11
        Me.lblT1.Text = "Terminated"
        '
        'cmbScorpion
        '
        Me.cmbScorpion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbScorpion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbScorpion.FormattingEnabled = True
        Me.cmbScorpion.Items.AddRange(New Object() {"00007433 Scorpion EXM Package #4", "00007432 Scorpion EXM Package #5", "00007303 Ralneren Package (SM-1000E)", "00007304 Ralneren Package (SM-1250E)", "00007305 Ralneren Package (no nozzle)"})
        Me.cmbScorpion.Location = New System.Drawing.Point(177, 233)
        Me.cmbScorpion.Name = "cmbScorpion"
        Me.cmbScorpion.Size = New System.Drawing.Size(466, 24)
        Me.cmbScorpion.TabIndex = 61
        '
        'lblScorpCmb
        '
        Me.lblScorpCmb.AutoSize = True
        Me.lblScorpCmb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScorpCmb.ForeColor = System.Drawing.Color.White
        Me.lblScorpCmb.Location = New System.Drawing.Point(28, 236)
        Me.lblScorpCmb.Name = "lblScorpCmb"
        Me.lblScorpCmb.Size = New System.Drawing.Size(72, 20)
        Me.lblScorpCmb.TabIndex = 62
        Me.lblScorpCmb.Text = "Scorpion"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(27, 206)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 20)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Sidewinder"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(27, 266)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 20)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "SkyStream"
        '
        'cmbSkyStream
        '
        Me.cmbSkyStream.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbSkyStream.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSkyStream.FormattingEnabled = True
        Me.cmbSkyStream.Items.AddRange(New Object() {"00007501 SkyStream EXM Package #6"})
        Me.cmbSkyStream.Location = New System.Drawing.Point(176, 263)
        Me.cmbSkyStream.Name = "cmbSkyStream"
        Me.cmbSkyStream.Size = New System.Drawing.Size(466, 24)
        Me.cmbSkyStream.TabIndex = 64
        '
        'gbSkyStream
        '
        Me.gbSkyStream.Controls.Add(Me.cbSkyStream4T)
        Me.gbSkyStream.Controls.Add(Me.cbSkyStream3T)
        Me.gbSkyStream.Controls.Add(Me.cbSkyStream2T)
        Me.gbSkyStream.Controls.Add(Me.cbSkyStream1T)
        Me.gbSkyStream.Controls.Add(Me.cbSkyStreamMonT)
        Me.gbSkyStream.Controls.Add(Me.lblT3)
        Me.gbSkyStream.Controls.Add(Me.lblSkyStreamDevice4)
        Me.gbSkyStream.Controls.Add(Me.tbSkyStreamDevice4)
        Me.gbSkyStream.Controls.Add(Me.lblSkyStreamDevice3)
        Me.gbSkyStream.Controls.Add(Me.tbSkyStreamDevice3)
        Me.gbSkyStream.Controls.Add(Me.lblSkyStreamDevice2)
        Me.gbSkyStream.Controls.Add(Me.tbSkyStreamDevice2)
        Me.gbSkyStream.Controls.Add(Me.lblSkyStreamDevice1)
        Me.gbSkyStream.Controls.Add(Me.tbSkyStreamDevice1)
        Me.gbSkyStream.Controls.Add(Me.lblSkyStreamSerNum)
        Me.gbSkyStream.Controls.Add(Me.tbSkyStreamSerNum)
        Me.gbSkyStream.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.gbSkyStream.Location = New System.Drawing.Point(6, 346)
        Me.gbSkyStream.Name = "gbSkyStream"
        Me.gbSkyStream.Size = New System.Drawing.Size(440, 148)
        Me.gbSkyStream.TabIndex = 24
        Me.gbSkyStream.TabStop = False
        Me.gbSkyStream.Visible = False
        '
        'cbSkyStream4T
        '
        Me.cbSkyStream4T.AutoSize = True
        Me.cbSkyStream4T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkyStream4T.Location = New System.Drawing.Point(380, 148)
        Me.cbSkyStream4T.Name = "cbSkyStream4T"
        Me.cbSkyStream4T.Size = New System.Drawing.Size(15, 14)
        Me.cbSkyStream4T.TabIndex = 27
        Me.cbSkyStream4T.UseVisualStyleBackColor = True
        Me.cbSkyStream4T.Visible = False
        '
        'cbSkyStream3T
        '
        Me.cbSkyStream3T.AutoSize = True
        Me.cbSkyStream3T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkyStream3T.Location = New System.Drawing.Point(380, 120)
        Me.cbSkyStream3T.Name = "cbSkyStream3T"
        Me.cbSkyStream3T.Size = New System.Drawing.Size(15, 14)
        Me.cbSkyStream3T.TabIndex = 26
        Me.cbSkyStream3T.UseVisualStyleBackColor = True
        Me.cbSkyStream3T.Visible = False
        '
        'cbSkyStream2T
        '
        Me.cbSkyStream2T.AutoSize = True
        Me.cbSkyStream2T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkyStream2T.Location = New System.Drawing.Point(380, 92)
        Me.cbSkyStream2T.Name = "cbSkyStream2T"
        Me.cbSkyStream2T.Size = New System.Drawing.Size(15, 14)
        Me.cbSkyStream2T.TabIndex = 25
        Me.cbSkyStream2T.UseVisualStyleBackColor = True
        Me.cbSkyStream2T.Visible = False
        '
        'cbSkyStream1T
        '
        Me.cbSkyStream1T.AutoSize = True
        Me.cbSkyStream1T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkyStream1T.Location = New System.Drawing.Point(381, 64)
        Me.cbSkyStream1T.Name = "cbSkyStream1T"
        Me.cbSkyStream1T.Size = New System.Drawing.Size(15, 14)
        Me.cbSkyStream1T.TabIndex = 24
        Me.cbSkyStream1T.UseVisualStyleBackColor = True
        Me.cbSkyStream1T.Visible = False
        '
        'cbSkyStreamMonT
        '
        Me.cbSkyStreamMonT.AutoSize = True
        Me.cbSkyStreamMonT.Checked = True
        Me.cbSkyStreamMonT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSkyStreamMonT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkyStreamMonT.Location = New System.Drawing.Point(381, 36)
        Me.cbSkyStreamMonT.Name = "cbSkyStreamMonT"
        Me.cbSkyStreamMonT.Size = New System.Drawing.Size(15, 14)
        Me.cbSkyStreamMonT.TabIndex = 23
        Me.cbSkyStreamMonT.UseVisualStyleBackColor = True
        Me.cbSkyStreamMonT.Visible = False
        '
        'lblT3
        '
        Me.lblT3.AutoSize = True
        Me.lblT3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblT3.Location = New System.Drawing.Point(357, 15)
        Me.lblT3.Name = "lblT3"
        Me.lblT3.Size = New System.Drawing.Size(77, 16)
        Me.lblT3.TabIndex = 22
        Me.lblT3.Text = "Terminated"
        '
        'lblSkyStreamDevice4
        '
        Me.lblSkyStreamDevice4.AutoSize = True
        Me.lblSkyStreamDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkyStreamDevice4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkyStreamDevice4.Location = New System.Drawing.Point(11, 146)
        Me.lblSkyStreamDevice4.Name = "lblSkyStreamDevice4"
        Me.lblSkyStreamDevice4.Size = New System.Drawing.Size(29, 16)
        Me.lblSkyStreamDevice4.TabIndex = 20
        Me.lblSkyStreamDevice4.Text = "lbl1"
        '
        'tbSkyStreamDevice4
        '
        Me.tbSkyStreamDevice4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSkyStreamDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSkyStreamDevice4.Location = New System.Drawing.Point(205, 143)
        Me.tbSkyStreamDevice4.Name = "tbSkyStreamDevice4"
        Me.tbSkyStreamDevice4.Size = New System.Drawing.Size(159, 22)
        Me.tbSkyStreamDevice4.TabIndex = 19
        '
        'lblSkyStreamDevice3
        '
        Me.lblSkyStreamDevice3.AutoSize = True
        Me.lblSkyStreamDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkyStreamDevice3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkyStreamDevice3.Location = New System.Drawing.Point(11, 118)
        Me.lblSkyStreamDevice3.Name = "lblSkyStreamDevice3"
        Me.lblSkyStreamDevice3.Size = New System.Drawing.Size(29, 16)
        Me.lblSkyStreamDevice3.TabIndex = 18
        Me.lblSkyStreamDevice3.Text = "lbl1"
        '
        'tbSkyStreamDevice3
        '
        Me.tbSkyStreamDevice3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSkyStreamDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSkyStreamDevice3.Location = New System.Drawing.Point(205, 115)
        Me.tbSkyStreamDevice3.Name = "tbSkyStreamDevice3"
        Me.tbSkyStreamDevice3.Size = New System.Drawing.Size(159, 22)
        Me.tbSkyStreamDevice3.TabIndex = 17
        '
        'lblSkyStreamDevice2
        '
        Me.lblSkyStreamDevice2.AutoSize = True
        Me.lblSkyStreamDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkyStreamDevice2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkyStreamDevice2.Location = New System.Drawing.Point(12, 90)
        Me.lblSkyStreamDevice2.Name = "lblSkyStreamDevice2"
        Me.lblSkyStreamDevice2.Size = New System.Drawing.Size(29, 16)
        Me.lblSkyStreamDevice2.TabIndex = 16
        Me.lblSkyStreamDevice2.Text = "lbl1"
        '
        'tbSkyStreamDevice2
        '
        Me.tbSkyStreamDevice2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSkyStreamDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSkyStreamDevice2.Location = New System.Drawing.Point(205, 87)
        Me.tbSkyStreamDevice2.Name = "tbSkyStreamDevice2"
        Me.tbSkyStreamDevice2.Size = New System.Drawing.Size(159, 22)
        Me.tbSkyStreamDevice2.TabIndex = 15
        '
        'lblSkyStreamDevice1
        '
        Me.lblSkyStreamDevice1.AutoSize = True
        Me.lblSkyStreamDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkyStreamDevice1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkyStreamDevice1.Location = New System.Drawing.Point(12, 62)
        Me.lblSkyStreamDevice1.Name = "lblSkyStreamDevice1"
        Me.lblSkyStreamDevice1.Size = New System.Drawing.Size(29, 16)
        Me.lblSkyStreamDevice1.TabIndex = 14
        Me.lblSkyStreamDevice1.Text = "lbl1"
        '
        'tbSkyStreamDevice1
        '
        Me.tbSkyStreamDevice1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSkyStreamDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSkyStreamDevice1.Location = New System.Drawing.Point(205, 59)
        Me.tbSkyStreamDevice1.Name = "tbSkyStreamDevice1"
        Me.tbSkyStreamDevice1.Size = New System.Drawing.Size(159, 22)
        Me.tbSkyStreamDevice1.TabIndex = 13
        '
        'lblSkyStreamSerNum
        '
        Me.lblSkyStreamSerNum.AutoSize = True
        Me.lblSkyStreamSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkyStreamSerNum.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSkyStreamSerNum.Location = New System.Drawing.Point(11, 34)
        Me.lblSkyStreamSerNum.Name = "lblSkyStreamSerNum"
        Me.lblSkyStreamSerNum.Size = New System.Drawing.Size(141, 16)
        Me.lblSkyStreamSerNum.TabIndex = 12
        Me.lblSkyStreamSerNum.Text = "Monitor Serial Number"
        '
        'tbSkyStreamSerNum
        '
        Me.tbSkyStreamSerNum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbSkyStreamSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSkyStreamSerNum.Location = New System.Drawing.Point(205, 31)
        Me.tbSkyStreamSerNum.Name = "tbSkyStreamSerNum"
        Me.tbSkyStreamSerNum.Size = New System.Drawing.Size(159, 22)
        Me.tbSkyStreamSerNum.TabIndex = 11
        '
        'pnlSerNum
        '
        Me.pnlSerNum.BackColor = System.Drawing.Color.DimGray
        Me.pnlSerNum.Controls.Add(Me.gbCobra)
        Me.pnlSerNum.Controls.Add(Me.gbSkyStream)
        Me.pnlSerNum.Controls.Add(Me.gbScorpion)
        Me.pnlSerNum.Controls.Add(Me.gbSidewinder)
        Me.pnlSerNum.Location = New System.Drawing.Point(31, 331)
        Me.pnlSerNum.Name = "pnlSerNum"
        Me.pnlSerNum.Size = New System.Drawing.Size(459, 698)
        Me.pnlSerNum.TabIndex = 60
        Me.pnlSerNum.Visible = False
        '
        'gbCobra
        '
        Me.gbCobra.Controls.Add(Me.cbCobraTD4)
        Me.gbCobra.Controls.Add(Me.cbCobraTD3)
        Me.gbCobra.Controls.Add(Me.cbCobraTD2)
        Me.gbCobra.Controls.Add(Me.cbCobraTD1)
        Me.gbCobra.Controls.Add(Me.cbCobraT)
        Me.gbCobra.Controls.Add(Me.lblCobraDevice4)
        Me.gbCobra.Controls.Add(Me.lblCobraDevice3)
        Me.gbCobra.Controls.Add(Me.tbCobraDevice3)
        Me.gbCobra.Controls.Add(Me.lblCobraDevice2)
        Me.gbCobra.Controls.Add(Me.tbCobraDevice2)
        Me.gbCobra.Controls.Add(Me.lblCobraDevice1)
        Me.gbCobra.Controls.Add(Me.tbCobraDevice1)
        Me.gbCobra.Controls.Add(Me.lblCobraSerNum)
        Me.gbCobra.Controls.Add(Me.tbCobraSerNum)
        Me.gbCobra.Controls.Add(Me.tbCobraDevice4)
        Me.gbCobra.Controls.Add(Me.lblT4)
        Me.gbCobra.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.gbCobra.Location = New System.Drawing.Point(7, 517)
        Me.gbCobra.Name = "gbCobra"
        Me.gbCobra.Size = New System.Drawing.Size(440, 148)
        Me.gbCobra.TabIndex = 25
        Me.gbCobra.TabStop = False
        Me.gbCobra.Visible = False
        '
        'cbCobraTD4
        '
        Me.cbCobraTD4.AutoSize = True
        Me.cbCobraTD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCobraTD4.Location = New System.Drawing.Point(380, 149)
        Me.cbCobraTD4.Name = "cbCobraTD4"
        Me.cbCobraTD4.Size = New System.Drawing.Size(15, 14)
        Me.cbCobraTD4.TabIndex = 16
        Me.cbCobraTD4.UseVisualStyleBackColor = True
        Me.cbCobraTD4.Visible = False
        '
        'cbCobraTD3
        '
        Me.cbCobraTD3.AutoSize = True
        Me.cbCobraTD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCobraTD3.Location = New System.Drawing.Point(380, 121)
        Me.cbCobraTD3.Name = "cbCobraTD3"
        Me.cbCobraTD3.Size = New System.Drawing.Size(15, 14)
        Me.cbCobraTD3.TabIndex = 15
        Me.cbCobraTD3.UseVisualStyleBackColor = True
        Me.cbCobraTD3.Visible = False
        '
        'cbCobraTD2
        '
        Me.cbCobraTD2.AutoSize = True
        Me.cbCobraTD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCobraTD2.Location = New System.Drawing.Point(380, 93)
        Me.cbCobraTD2.Name = "cbCobraTD2"
        Me.cbCobraTD2.Size = New System.Drawing.Size(15, 14)
        Me.cbCobraTD2.TabIndex = 14
        Me.cbCobraTD2.UseVisualStyleBackColor = True
        Me.cbCobraTD2.Visible = False
        '
        'cbCobraTD1
        '
        Me.cbCobraTD1.AutoSize = True
        Me.cbCobraTD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCobraTD1.Location = New System.Drawing.Point(379, 65)
        Me.cbCobraTD1.Name = "cbCobraTD1"
        Me.cbCobraTD1.Size = New System.Drawing.Size(15, 14)
        Me.cbCobraTD1.TabIndex = 13
        Me.cbCobraTD1.UseVisualStyleBackColor = True
        Me.cbCobraTD1.Visible = False
        '
        'cbCobraT
        '
        Me.cbCobraT.AutoSize = True
        Me.cbCobraT.Checked = True
        Me.cbCobraT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCobraT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCobraT.Location = New System.Drawing.Point(379, 37)
        Me.cbCobraT.Name = "cbCobraT"
        Me.cbCobraT.Size = New System.Drawing.Size(15, 14)
        Me.cbCobraT.TabIndex = 12
        Me.cbCobraT.UseVisualStyleBackColor = True
        Me.cbCobraT.Visible = False
        '
        'lblCobraDevice4
        '
        Me.lblCobraDevice4.AutoSize = True
        Me.lblCobraDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCobraDevice4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCobraDevice4.Location = New System.Drawing.Point(10, 147)
        Me.lblCobraDevice4.Name = "lblCobraDevice4"
        Me.lblCobraDevice4.Size = New System.Drawing.Size(29, 16)
        Me.lblCobraDevice4.TabIndex = 9
        Me.lblCobraDevice4.Text = "lbl1"
        '
        'lblCobraDevice3
        '
        Me.lblCobraDevice3.AutoSize = True
        Me.lblCobraDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCobraDevice3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCobraDevice3.Location = New System.Drawing.Point(10, 119)
        Me.lblCobraDevice3.Name = "lblCobraDevice3"
        Me.lblCobraDevice3.Size = New System.Drawing.Size(29, 16)
        Me.lblCobraDevice3.TabIndex = 7
        Me.lblCobraDevice3.Text = "lbl1"
        '
        'tbCobraDevice3
        '
        Me.tbCobraDevice3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbCobraDevice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCobraDevice3.Location = New System.Drawing.Point(204, 116)
        Me.tbCobraDevice3.Name = "tbCobraDevice3"
        Me.tbCobraDevice3.Size = New System.Drawing.Size(159, 22)
        Me.tbCobraDevice3.TabIndex = 6
        '
        'lblCobraDevice2
        '
        Me.lblCobraDevice2.AutoSize = True
        Me.lblCobraDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCobraDevice2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCobraDevice2.Location = New System.Drawing.Point(10, 91)
        Me.lblCobraDevice2.Name = "lblCobraDevice2"
        Me.lblCobraDevice2.Size = New System.Drawing.Size(29, 16)
        Me.lblCobraDevice2.TabIndex = 5
        Me.lblCobraDevice2.Text = "lbl1"
        '
        'tbCobraDevice2
        '
        Me.tbCobraDevice2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbCobraDevice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCobraDevice2.Location = New System.Drawing.Point(204, 88)
        Me.tbCobraDevice2.Name = "tbCobraDevice2"
        Me.tbCobraDevice2.Size = New System.Drawing.Size(159, 22)
        Me.tbCobraDevice2.TabIndex = 4
        '
        'lblCobraDevice1
        '
        Me.lblCobraDevice1.AutoSize = True
        Me.lblCobraDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCobraDevice1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCobraDevice1.Location = New System.Drawing.Point(11, 63)
        Me.lblCobraDevice1.Name = "lblCobraDevice1"
        Me.lblCobraDevice1.Size = New System.Drawing.Size(29, 16)
        Me.lblCobraDevice1.TabIndex = 3
        Me.lblCobraDevice1.Text = "lbl1"
        '
        'tbCobraDevice1
        '
        Me.tbCobraDevice1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbCobraDevice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCobraDevice1.Location = New System.Drawing.Point(204, 60)
        Me.tbCobraDevice1.Name = "tbCobraDevice1"
        Me.tbCobraDevice1.Size = New System.Drawing.Size(159, 22)
        Me.tbCobraDevice1.TabIndex = 2
        '
        'lblCobraSerNum
        '
        Me.lblCobraSerNum.AutoSize = True
        Me.lblCobraSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCobraSerNum.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCobraSerNum.Location = New System.Drawing.Point(10, 35)
        Me.lblCobraSerNum.Name = "lblCobraSerNum"
        Me.lblCobraSerNum.Size = New System.Drawing.Size(141, 16)
        Me.lblCobraSerNum.TabIndex = 1
        Me.lblCobraSerNum.Text = "Monitor Serial Number"
        '
        'tbCobraSerNum
        '
        Me.tbCobraSerNum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbCobraSerNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCobraSerNum.Location = New System.Drawing.Point(204, 32)
        Me.tbCobraSerNum.Name = "tbCobraSerNum"
        Me.tbCobraSerNum.Size = New System.Drawing.Size(159, 22)
        Me.tbCobraSerNum.TabIndex = 0
        '
        'tbCobraDevice4
        '
        Me.tbCobraDevice4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbCobraDevice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCobraDevice4.Location = New System.Drawing.Point(205, 144)
        Me.tbCobraDevice4.Name = "tbCobraDevice4"
        Me.tbCobraDevice4.Size = New System.Drawing.Size(159, 22)
        Me.tbCobraDevice4.TabIndex = 8
        '
        'lblT4
        '
        Me.lblT4.AutoSize = True
        Me.lblT4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblT4.Location = New System.Drawing.Point(357, 16)
        Me.lblT4.Name = "lblT4"
        Me.lblT4.Size = New System.Drawing.Size(77, 16)
        Me.lblT4.TabIndex = 11
        Me.lblT4.Text = "Terminated"
        '
        'lblRosenbaur
        '
        Me.lblRosenbaur.AutoSize = True
        Me.lblRosenbaur.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRosenbaur.ForeColor = System.Drawing.Color.White
        Me.lblRosenbaur.Location = New System.Drawing.Point(27, 177)
        Me.lblRosenbaur.Name = "lblRosenbaur"
        Me.lblRosenbaur.Size = New System.Drawing.Size(97, 20)
        Me.lblRosenbaur.TabIndex = 69
        Me.lblRosenbaur.Text = "Ralneren"
        '
        'cmbRalneren
        '
        Me.cmbRalneren.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbRalneren.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRalneren.FormattingEnabled = True
        Me.cmbRalneren.Items.AddRange(New Object() {"7100 EXM & 7100 EXM", "7100 EXM & 7300 EXM", "7300 EXM & 7300 EXM"})
        Me.cmbRalneren.Location = New System.Drawing.Point(176, 173)
        Me.cmbRalneren.Name = "cmbRalneren"
        Me.cmbRalneren.Size = New System.Drawing.Size(466, 24)
        Me.cmbRalneren.TabIndex = 66
        '
        'cmbCobra
        '
        Me.cmbCobra.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbCobra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCobra.FormattingEnabled = True
        Me.cmbCobra.Location = New System.Drawing.Point(177, 293)
        Me.cmbCobra.Name = "cmbCobra"
        Me.cmbCobra.Size = New System.Drawing.Size(466, 24)
        Me.cmbCobra.TabIndex = 65
        '
        'lblCobra
        '
        Me.lblCobra.AutoSize = True
        Me.lblCobra.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCobra.ForeColor = System.Drawing.Color.White
        Me.lblCobra.Location = New System.Drawing.Point(28, 297)
        Me.lblCobra.Name = "lblCobra"
        Me.lblCobra.Size = New System.Drawing.Size(52, 20)
        Me.lblCobra.TabIndex = 71
        Me.lblCobra.Text = "Cobra"
        '
        'frmPackage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScrollMargin = New System.Drawing.Size(25, 25)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1011, 882)
        Me.Controls.Add(Me.lblCobra)
        Me.Controls.Add(Me.cmbCobra)
        Me.Controls.Add(Me.lblRosenbaur)
        Me.Controls.Add(Me.cmbRalneren)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbSkyStream)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblScorpCmb)
        Me.Controls.Add(Me.cmbScorpion)
        Me.Controls.Add(Me.pnlSerNum)
        Me.Controls.Add(Me.pnlSavePopup)
        Me.Controls.Add(Me.cmbSidewinder)
        Me.Controls.Add(Me.btnClearSelections)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPackage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Melsarel Brass EXM Package Configuration Tool"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSavePopup.ResumeLayout(False)
        Me.pnlSavePopup.PerformLayout()
        Me.gbScorpion.ResumeLayout(False)
        Me.gbScorpion.PerformLayout()
        Me.gbSidewinder.ResumeLayout(False)
        Me.gbSidewinder.PerformLayout()
        Me.gbSkyStream.ResumeLayout(False)
        Me.gbSkyStream.PerformLayout()
        Me.pnlSerNum.ResumeLayout(False)
        Me.gbCobra.ResumeLayout(False)
        Me.gbCobra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
