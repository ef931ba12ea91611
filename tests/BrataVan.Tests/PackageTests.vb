''' <summary>
''' Drives the package form, which pairs monitors with devices by serial number. The tests cover the
''' termination limit, when the save panel appears, the records written to config.hex, the form
''' height after repeated choices, and refusal without a folder. PackageForm starts the main form
''' first and then shows the project's default frmPackage instance.
''' </summary>
Public Class PackageTests
    ''' <summary>The package window as frmMain's package button opens it, after the program's start.</summary>
    Private Shared Function PackageForm() As BrataVan.frmPackage
        Ui.MainForm()
        Dim p As BrataVan.frmPackage = Nothing
        Ui.Run(Sub()
                   p = BrataVan.My.MyProject.Forms.frmPackage
                   p.Show()
               End Sub)
        Return p
    End Function

    <Fact>
    Public Sub TerminationsAndSavePanelRules()
        Dim p = PackageForm()
        Dim third As Boolean, panelEarly As Boolean, panelDone As Boolean
        Ui.Run(Sub()
                   ' Choosing index 1 checks both monitor terminations, as the final assertion
                   ' shows, so a device termination would be a third and is refused and left
                   ' unchecked.
                   p.cmbRalneren.SelectedIndex = 1
                   p.cbSidewinderTD1.Checked = True
                   third = p.cbSidewinderTD1.Checked
                   p.tbSidewinderSerNum.Text = "100001" : p.tbSidewinderDevice1.Text = "100002"
                   ' A five-digit device serial keeps the save panel hidden; the six-digit one
                   ' below shows it.
                   p.tbScorpionSerNum.Text = "200001" : p.tbScorpionDevice1.Text = "20000"
                   panelEarly = p.pnlSavePopup.Visible
                   p.tbScorpionDevice1.Text = "200002"
                   panelDone = p.pnlSavePopup.Visible
               End Sub)
        Assert.True(p.cbSidewinderT.Checked And p.cbScorpionT.Checked)
        Assert.False(third)
        Assert.StartsWith("No more than two devices can be terminated.", Ui.Messages.Single())
        Assert.False(panelEarly)
        Assert.True(panelDone)
    End Sub

    <Fact>
    Public Sub SaveWritesTwoMonitorPackage()
        Dim p = PackageForm()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Ui.Run(Sub()
                   p.cmbRalneren.SelectedIndex = 1
                   p.tbSidewinderSerNum.Text = "100001" : p.tbSidewinderDevice1.Text = "100002"
                   p.tbScorpionSerNum.Text = "200001" : p.tbScorpionDevice1.Text = "200002"
                   ' The second monitor's termination moves to its device, so two units stay
                   ' terminated.
                   p.cbScorpionT.Checked = False
                   p.cbScorpionTD1.Checked = True
                   p.tbPathForSave.Text = folder & "/"
                   p.btnSaveCont.PerformClick()
               End Sub)
        Dim lines = File.ReadAllLines(Path.Combine(folder, "config.hex"))
        Dim records As New Dictionary(Of String, List(Of String))
        Dim block = ""
        ' The first three lines are skipped; after them a # line opens a block, and each colon
        ' record is checked to sum to zero and stored without its colon and final two-character
        ' checksum.
        For Each l In lines.Skip(3)
            If l.StartsWith("#") Then block = l : records(block) = New List(Of String)
            If Not l.StartsWith(":") Then Continue For
            Ui.AssertRecordSumsToZero(l)
            records(block).Add(l.Substring(1, l.Length - 3))
        Next
        Assert.Equal({"#MR_100001", "#IC_100002", "#MR_200001", "#IC_200002"}, records.Keys)
        ' 100001 Mod 78 + 1 = 6 is the channel, 100001 Mod 254 + 2 = 181 the system id.
        Assert.Equal({"0200A0000105", "0100A70001", "0100A80006", "0100A900B5", "0100AA0001", "00000001"}, records("#MR_100001"))
        Assert.Equal({"0200A0000001", "040FA40000010200", "0100A70001", "0100A80006", "0100A900B5", "0100AA0002", "00000001"}, records("#IC_100002"))
        ' The first data byte of the 00A0 record is 01 on the terminated unit of each pair: the
        ' monitor in the first pair, the device in the second.
        Assert.Equal("0200A0000006", records("#MR_200001")(0))
        Assert.Equal("0200A0000101", records("#IC_200002")(0))
    End Sub

    <Fact>
    Public Sub ChoosingAgainKeepsTheFormHeight()
        Dim p = PackageForm()
        Dim heights As New List(Of Integer)
        Ui.Run(Sub()
                   ' For each list, clear, then choose 0, 1 and 0; heights 0 and 2, and 3 and 5,
                   ' must match, so choosing item 0 again gives the same height.
                   For Each cmb In {p.cmbCobra, p.cmbSidewinder}
                       p.btnClearSelections.PerformClick()
                       For Each i In {0, 1, 0}
                           cmb.SelectedIndex = i
                           heights.Add(p.Height)
                       Next
                   Next
               End Sub)
        Assert.Equal(heights(0), heights(2))
        Assert.Equal(heights(3), heights(5))
    End Sub

    <Fact>
    Public Sub SaveRefusesWithoutFolder()
        Dim p = PackageForm()
        Ui.Run(Sub()
                   p.cmbSidewinder.SelectedIndex = 1
                   p.tbSidewinderSerNum.Text = "100001" : p.tbSidewinderDevice1.Text = "100002"
                   p.tbPathForSave.Text = ""
                   p.btnSaveCont.PerformClick()
               End Sub)
        Assert.Equal({"Please select the location for the configuration file." & vbCrLf & "Configuration NOT saved."}, Ui.Messages)
    End Sub
End Class
