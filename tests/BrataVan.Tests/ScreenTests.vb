''' <summary>
''' Checks the panel buttons and form-wide commands: a config button shows only its own panel and is
''' coloured apart, Start Over resets values and returns to the input panel, Clear Selections resets
''' but keeps the shown panel, Exit disposes the form, and the folder drop-down fills with drives.
''' </summary>
Public Class ScreenTests
    <Fact>
    Public Sub ScreenButtonShowsItsPanelOnly()
        Dim f = Ui.MainForm()
        Dim shown As String() = Nothing
        Ui.Run(Sub()
                   f.btnValveConfig.PerformClick()
                   shown = {f.pnlPrimaryInput, f.pnlMonConfig, f.pnlValve, f.pnlSavePopup, f.pnlPosition, f.pnlFirmwareUpdates}.Where(Function(p) p.Visible).Select(Function(p) p.Name).ToArray()
               End Sub)
        Assert.Equal({"pnlValve"}, shown)
        ' The chosen button's back colour must differ from the input button's.
        Assert.NotEqual(f.btnInputPriConfig.BackColor, f.btnValveConfig.BackColor)
    End Sub

    <Fact>
    Public Sub StartOverResetsSettingsAndReturnsToInputControls()
        Dim f = Ui.MainForm()
        Ui.Run(Sub()
                   f.btnMonitorConfig.PerformClick()
                   f.tbCurrMonSN.Text = "1234"
                   f.chkMonTerminated.Checked = False
                   f.btnStartOver.PerformClick()
               End Sub)
        Assert.Equal("", f.tbCurrMonSN.Text)
        ' Terminated goes back to checked, its reset state, after being cleared.
        Assert.True(f.chkMonTerminated.Checked)
        Assert.True(f.pnlPrimaryInput.Visible)
        Assert.False(f.pnlMonConfig.Visible)
    End Sub

    <Fact>
    Public Sub ClearSelectionsStaysOnTheShownPanel()
        Dim f = Ui.MainForm()
        Ui.Run(Sub()
                   f.btnValveConfig.PerformClick()
                   f.tbValveID.Text = "7"
                   f.btnClearSelections.PerformClick()
               End Sub)
        Assert.Equal("0", f.tbValveID.Text)
        Assert.True(f.pnlValve.Visible)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainForm()
        Dim f = Ui.MainForm()
        Ui.Run(Sub() f.btnExit.PerformClick())
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveFolderDropDownListsDrivesAndKeepsTypedPath()
        Dim f = Ui.MainForm()
        Ui.Run(Sub()
                   f.tbPathForSave.Items.Clear()
                   f.tbPathForSave.Text = "/tmp/typed/"
                   ' The handler is called directly because setting Text does not open the list;
                   ' it must add one item per logical drive and keep the typed text.
                   Ui.Invoke(f, "tbPathForSave_DropDown", f.tbPathForSave, EventArgs.Empty)
               End Sub)
        Assert.Equal(Environment.GetLogicalDrives().Length, f.tbPathForSave.Items.Count)
        Assert.Equal("/tmp/typed/", f.tbPathForSave.Text)
    End Sub
End Class
