''' <summary>
''' Checks that pointing the save folder at a directory fills the left and right calibration boxes
''' from the SWLIMIT line of an EBDIAG.CSV file in it, and that the help button opens one popup
''' showing a picture. LimitsFrom makes a new temp folder on every call, so a file from an earlier
''' call never carries over.
''' </summary>
Public Class CalibrationTests
    Private Shared Function LimitsFrom(ByVal f As BrataVan.frmMain, ByVal ParamArray csvLines() As String) As String()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' With no lines no file is written, which gives the case of a folder without the file.
        If csvLines.Length > 0 Then File.WriteAllLines(Path.Combine(folder, "EBDIAG.CSV"), csvLines)
        Dim limits As String() = Nothing
        Ui.Run(Sub()
                   f.tbPathForSave.Text = folder & "/"
                   limits = {f.tbLeftCal.Text, f.tbRightCal.Text}
               End Sub)
        Return limits
    End Function

    <Fact>
    Public Sub SaveFolderFillsLimitsFromItsSwLimitLine()
        Dim f = Ui.MainForm()
        Ui.Run(Sub() f.btnSave.PerformClick())
        Assert.Equal({"567", "1234"}, LimitsFrom(f, "MONITOR,7400", "SWLIMIT,R=1234,L=567,", "END"))
    End Sub

    <Fact>
    Public Sub LimitsBlankWithoutFileLineOrWithUnsetValue()
        Dim f = Ui.MainForm()
        ' Each blank check follows a call that loaded valid limits, so a blank result shows the
        ' boxes were cleared, not just left empty; R=65535 blanks both boxes even though L is
        ' valid.
        LimitsFrom(f, "SWLIMIT,R=1234,L=567,")
        Assert.Equal({"", ""}, LimitsFrom(f, "SWLIMIT,R=65535,L=567,"))
        LimitsFrom(f, "SWLIMIT,R=1234,L=567,")
        Assert.Equal({"", ""}, LimitsFrom(f, "MONITOR,7400"))
        LimitsFrom(f, "SWLIMIT,R=1234,L=567,")
        Assert.Equal({"", ""}, LimitsFrom(f))
    End Sub

    <Fact>
    Public Sub HelpPictureOpensInThePopup()
        Dim f = Ui.MainForm()
        Ui.Opened.Clear()
        Ui.Run(Sub()
                   f.btnSave.PerformClick()
                   f.btnEBDiagInstrct.PerformClick()
               End Sub)
        Dim popup = Assert.IsType(Of BrataVan.frmPopup)(Assert.Single(Ui.Opened))
        Assert.NotNull(popup.PictureBox1.Image)
        Assert.Empty(Ui.Messages)
    End Sub
End Class
