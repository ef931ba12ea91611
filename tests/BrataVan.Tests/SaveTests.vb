''' <summary>
''' Saves a filled main form to config.hex and checks the block headers, the zero-sum record
''' checksums and each controller's valve priority byte. A second test checks that saving refuses,
''' with a message and without writing the file, when nothing is chosen, a needed serial is missing
''' or the folder is blank. FilledForm leaves the save panel shown with tbPathForSave pointing at
''' the given folder, so each test only has to press the save button.
''' </summary>
Public Class SaveTests
    ''' <summary>Sets up a monitor, three input controls, an E10F valve with priorities and a position display.</summary>
    Private Shared Function FilledForm(ByVal folder As String) As BrataVan.frmMain
        Dim f = Ui.MainForm()
        Ui.Run(Sub()
                   f.btnMonitorConfig.PerformClick()
                   f.tbCurrMonSN.Text = "1000"
                   f.cmbMonType.SelectedIndex = 1
                   f.tbCurrPDSN.Text = "4444"
                   f.btnInputPriConfig.PerformClick()
                   f.tbCurrPCSN.Text = "1111"
                   f.tbCurrSC1SN.Text = "2222" : f.cmbSI1Type.SelectedIndex = 0 : f.chkSI1CAN.Checked = True
                   f.tbCurrSC2SN.Text = "3333" : f.cmbSI2Type.SelectedIndex = 0 : f.chkSI2CAN.Checked = True
                   f.btnValveConfig.PerformClick()
                   f.cmbValveModel.SelectedIndex = 3
                   f.chkUseValvePriorities.Checked = True
                   f.cmbSI1ValvePriority.SelectedIndex = 2
                   f.cmbSI2ValvePriority.SelectedIndex = 1
                   f.btnSave.PerformClick()
                   f.tbPathForSave.Text = folder & "/"
               End Sub)
        Return f
    End Function

    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub SaveWritesEveryBlockWithGoodChecksumsAndChosenPriorities()
        Dim folder = NewFolder()
        Dim f = FilledForm(folder)
        Ui.Run(Sub()
                   ' The button is pressed twice; Distinct on the headers below keeps the
                   ' assertion the same whether the blocks appear once or repeat.
                   f.btnSaveCont.PerformClick()
                   f.btnSaveCont.PerformClick()
               End Sub)
        Dim lines = File.ReadAllLines(Path.Combine(folder, "config.hex"))
        Dim headers = lines.Where(Function(l) l.StartsWith("#")).Distinct().ToArray()
        Assert.Equal({"#MR_1000", "#IC_1111", "#IC_2222", "#IC_3333", "#PD_4444"}, headers)
        Dim priorities As New Dictionary(Of String, String)
        Dim block = ""
        For Each l In lines
            If l.StartsWith("#") Then block = l
            If Not l.StartsWith(":") Then Continue For
            Ui.AssertRecordSumsToZero(l)
            ' ":0100D200" is nine characters, a one-byte record at address 00D2, so Substring(9,
            ' 2) is its data byte; a later block with the same header overwrites the earlier
            ' entry.
            If l.StartsWith(":0100D200") And block.StartsWith("#IC_") Then priorities(block) = l.Substring(9, 2)
        Next
        ' The primary gets 01 and each secondary gets its chosen index plus one: index 2 gives 03
        ' and index 1 gives 02.
        Assert.Equal("01", priorities("#IC_1111"))
        Assert.Equal("03", priorities("#IC_2222"))
        Assert.Equal("02", priorities("#IC_3333"))
        Assert.Contains(lines, Function(l) l.StartsWith(":02008A00"))
        Assert.Contains(lines, Function(l) l.StartsWith(":0100AB00"))
    End Sub

    <Fact>
    Public Sub SaveRefusesWithoutChoiceSerialOrFolder()
        Dim folder = NewFolder()
        Dim f = FilledForm(folder)
        ' Save clears messages, runs setup, presses the save button twice and returns the last
        ' message; the setups build on one another, so each case keeps the state the earlier ones
        ' left.
        Dim Save = Function(setup As Action) As String
                       Ui.Messages.Clear()
                       Ui.Run(Sub()
                                  setup()
                                  f.btnSaveCont.PerformClick()
                                  f.btnSaveCont.PerformClick()
                              End Sub)
                       Return Ui.Messages.Last()
                   End Function
        Assert.Equal("Nothing was chosen for saving.", Save(Sub()
                                                                f.chkMonOut.Checked = False : f.chkPIOut.Checked = False : f.chkPDOut.Checked = False
                                                            End Sub))
        Assert.StartsWith("You must enter a monitor serial number", Save(Sub()
                                                                             f.chkMonOut.Checked = True : f.tbCurrMonSN.Text = ""
                                                                         End Sub))
        ' The monitor serial is still blank from the previous case, so with monitor output off an
        ' RF secondary raises the RF form of the serial message.
        Assert.StartsWith("When using RF, you must enter a monitor serial number", Save(Sub()
                                                                                           f.chkMonOut.Checked = False : f.chkPIOut.Checked = True : f.chkSI1RF.Checked = True
                                                                                       End Sub))
        Assert.StartsWith("Please select the location for the configuration file.", Save(Sub()
                                                                                             f.tbCurrMonSN.Text = "1000" : f.tbPathForSave.Text = ""
                                                                                         End Sub))
        ' The folder started empty and every attempt was refused, so no config.hex may exist.
        Assert.False(File.Exists(Path.Combine(folder, "config.hex")))
    End Sub
End Class
