''' <summary>
''' Round-trips the four settings panels through a saved settings file. Screen turns the panels into
''' name=value strings, and the first test compares the snapshot taken before saving with the ones
''' taken after Start Over and after Open. The second test opens a file cut off inside a record and
''' then checks that a save to another path still works and reports.
''' </summary>
Public Class CustomSettingsTests
    ''' <summary>Every setting on the four settings panels, by control name. Serial numbers belong to the
    ''' units, not to the settings, and the settings file leaves them out.</summary>
    Private Shared Function Screen(ByVal f As BrataVan.frmMain) As String()
        Dim values As New List(Of String)
        ' Panels and their controls are read in a fixed order, and Assert.Equal compares the
        ' arrays entry by entry in that order.
        For Each pnl As Panel In {f.pnlMonConfig, f.pnlPrimaryInput, f.pnlValve, f.pnlSavePopup}
            For Each c As Control In pnl.Controls
                If TypeOf c Is CheckBox Then values.Add(c.Name & "=" & DirectCast(c, CheckBox).Checked)
                If TypeOf c Is ComboBox Then values.Add(c.Name & "=" & DirectCast(c, ComboBox).SelectedIndex)
                If TypeOf c Is TextBoxBase And Not c.Name.StartsWith("tbCurr") Then values.Add(c.Name & "=" & c.Text)
            Next
        Next
        Return values.ToArray()
    End Function

    <Fact>
    Public Sub SavedSettingsOpenToTheSameScreen()
        Dim f = Ui.MainForm()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Dim saved As String() = Nothing, cleared As String() = Nothing, opened As String() = Nothing
        Ui.Run(Sub()
                   f.cmbMonType.SelectedIndex = 12
                   ' Serial boxes are filled too, though Screen leaves them out, so only the
                   ' settings themselves must survive the round trip.
                   f.tbCurrMonSN.Text = "1000"
                   f.tbVerTravel.Text = "120"
                   f.tbCE.Checked = True
                   f.tbCurrPCSN.Text = "1111"
                   f.chkPIRF.Checked = True
                   f.tbCurrSC1SN.Text = "2222" : f.cmbSI1Type.SelectedIndex = 2 : f.chkSI1CAN.Checked = True
                   f.cmbValveModel.SelectedIndex = 2
                   f.tbValveID.Text = "5"
                   f.tbGN.Text = "2"
                   f.chkPDOut.Checked = False
                   f.chkSecureSetup.Checked = True
                   saved = Screen(f)
                   Ui.FileAnswers.Enqueue(file)
                   f.tsSave.PerformClick()
                   f.btnStartOver.PerformClick()
                   cleared = Screen(f)
                   Ui.FileAnswers.Enqueue(file)
                   f.tsOpen.PerformClick()
                   opened = Screen(f)
               End Sub)
        ' The inequality shows Start Over really changed the screen, so the later equality cannot
        ' come from a form that was never cleared.
        Assert.NotEqual(saved, cleared)
        Assert.Equal(saved, opened)
        Assert.Equal("Screen updated with saved settings.", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub OpenReportsAFileEndingInsideARecordAndReleasesIt()
        Dim f = Ui.MainForm()
        Dim broken = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Dim good = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        ' The second record has a type and a control name but no value, so the file ends partway
        ' through a record.
        File.WriteAllText(broken, "System.Windows.Forms.TextBox,tbGN, 2" & vbNewLine & "System.Windows.Forms.CheckBox,tbCE" & vbNewLine)
        Ui.Run(Sub()
                   Ui.FileAnswers.Enqueue(broken)
                   f.tsOpen.PerformClick()
                   Ui.FileAnswers.Enqueue(good)
                   f.tsSave.PerformClick()
               End Sub)
        ' The failed open gives one message that is not the success text, and the save report
        ' names the queued path, showing the form still saves afterwards.
        Assert.Equal(2, Ui.Messages.Count)
        Assert.DoesNotContain("Screen updated", Ui.Messages(0))
        Assert.Equal("Custom screen settings saved to " & good, Ui.Messages(1))
    End Sub
End Class
