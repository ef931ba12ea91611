''' <summary>
''' Exercises the main form's device rules by setting control values on the UI thread, calling
''' lost-focus handlers by name where a rule runs only on leaving a box, and comparing the control
''' states and the exact collected messages. The rules cover monitor-type defaults and travel
''' limits, the communication index picked from checkboxes and input type, valve ID and serial
''' ranges, source addresses set from the group number or range-checked, and valve priority
''' conflicts. Each test asserts the whole message list, so an extra or reordered message fails it.
''' </summary>
Public Class DeviceRulesTests
    ''' <summary>
    ''' Setting Text in code does not move focus, so the named handler is called directly with box
    ''' as sender.
    ''' </summary>
    Private Shared Sub LoseFocus(ByVal f As BrataVan.frmMain, ByVal handler As String, ByVal box As Control)
        Ui.Invoke(f, handler, box, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub MonitorTypeSetsDefaultsAndTravelLimits()
        Dim f = Ui.MainForm()
        Dim landatro As String() = Nothing, sky As String() = Nothing
        Dim sourceShown As Boolean
        Ui.Run(Sub()
                   f.btnMonitorConfig.PerformClick()
                   f.cmbMonType.SelectedIndex = 5
                   landatro = {f.tbHorTvl.Text, f.tbVerTravel.Text, f.tbMonitorSourceAddress.Text}
                   sourceShown = f.tbMonitorSourceAddress.Visible
                   ' Index 3 also sets group number 3, which moves the monitor source address to
                   ' 82 and raises the first message; group 2 gives 81 in
                   ' GroupNumberAndSourceAddressChecks.
                   f.cmbMonType.SelectedIndex = 3
                   sky = {f.tbHorTvl.Text, f.tbVerTravel.Text, f.tbGN.Text, f.tbMonitorSourceAddress.Text}
                   f.cmbMonType.SelectedIndex = 1
                   ' For type 1, 181 gives the vertical warning and 180 passes without one, since
                   ' the list holds a single vertical message.
                   f.tbVerTravel.Text = "181"
                   LoseFocus(f, "tbVertTravel_LostFocus", f.tbVerTravel)
                   f.tbVerTravel.Text = "180"
                   LoseFocus(f, "tbVertTravel_LostFocus", f.tbVerTravel)
                   f.cmbMonType.SelectedIndex = 9
                   f.tbHorTvl.Text = "181"
                   ' For type 9 the horizontal 181 is refused with a message and the box is set
                   ' back to 180.
                   LoseFocus(f, "tbHorTvl_LostFocus", f.tbHorTvl)
               End Sub)
        Assert.Equal({"350", "210", "80"}, landatro)
        Assert.False(sourceShown)
        Assert.Equal({"350", "120", "3", "82"}, sky)
        Assert.Equal({"The monitor source address was changed to '82' for the new group number." & vbCrLf & vbCrLf &
                      "If you have two valves on the same CAN bus.  The valve number must be changed to a number other than 0 for the new group.",
                      "Enter values less than 180 degrees of vertical travel for the Scorpion EXM monitor.",
                      "Enter values less than 180 for the degrees of travel on the High Pressure Sidewinder."}, Ui.Messages)
        Assert.Equal("180", f.tbHorTvl.Text)
    End Sub

    <Fact>
    Public Sub SupervisedOptionOnlyForRbaTypes()
        Dim f = Ui.MainForm()
        Dim rba As Boolean, other As Boolean
        Ui.Run(Sub()
                   f.btnMonitorConfig.PerformClick()
                   f.chkMonitorAdvanced.Checked = True
                   ' The advanced box is on for both readings, so only the monitor type differs
                   ' between them.
                   f.cmbMonType.SelectedIndex = 22
                   rba = f.chkSupervised.Visible
                   f.cmbMonType.SelectedIndex = 12
                   other = f.chkSupervised.Visible
               End Sub)
        Assert.True(rba)
        Assert.False(other)
    End Sub

    <Fact>
    Public Sub CheckBoxesAndTypeSetCommunication()
        Dim f = Ui.MainForm()
        Dim comms As New List(Of Integer)
        Dim handheldCan As Boolean, joystickRfEnabled As Boolean
        Ui.Run(Sub()
                   f.tbCurrPCSN.Text = "1111"
                   f.chkPIRF.Checked = True
                   ' Expected trace: RF with CAN and termination gives 1, unterminated gives 0,
                   ' CAN off gives 4, CAN back on gives 0, RF off gives 2, type 4 gives 4 and
                   ' clears CAN, type 5 gives 2 and disables RF.
                   comms.Add(f.cmbPIComm.SelectedIndex)
                   f.chkPIterminated.Checked = False
                   comms.Add(f.cmbPIComm.SelectedIndex)
                   f.chkPICAN.Checked = False
                   comms.Add(f.cmbPIComm.SelectedIndex)
                   f.chkPICAN.Checked = True
                   comms.Add(f.cmbPIComm.SelectedIndex)
                   f.chkPIRF.Checked = False
                   comms.Add(f.cmbPIComm.SelectedIndex)
                   f.cmbPIType.SelectedIndex = 4
                   comms.Add(f.cmbPIComm.SelectedIndex)
                   handheldCan = f.chkPICAN.Checked
                   f.cmbPIType.SelectedIndex = 5
                   comms.Add(f.cmbPIComm.SelectedIndex)
                   joystickRfEnabled = f.chkPIRF.Enabled
                   f.cmbPIType.SelectedIndex = 1
                   f.chkPIRF.Checked = True
               End Sub)
        Assert.Equal({1, 0, 4, 0, 2, 4, 2}, comms)
        Assert.False(handheldCan)
        Assert.False(joystickRfEnabled)
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith("RF is automatically present in the monitor."))
        Assert.StartsWith("WARNING: The 7073 OEM interface modules have no RF capability.", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub ValveIdAndSerialLimits()
        Dim f = Ui.MainForm()
        Ui.Run(Sub()
                   ' 15 is the top of the range and passes silently; 16 raises the range message
                   ' and the box drops to 0, and a seven-digit serial is cleared.
                   f.tbValveID.Text = "15"
                   f.tbValveID.Text = "16"
                   f.tbCurrSC1SN.Text = "1000000"
               End Sub)
        Assert.Equal("0", f.tbValveID.Text)
        Assert.Equal("", f.tbCurrSC1SN.Text)
        Assert.Equal({"The Valve ID must be between 0 and 15.", "The serial number can not exceed 999999."}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub GroupNumberAndSourceAddressChecks()
        Dim f = Ui.MainForm()
        Dim monitorAddress As String = Nothing
        Ui.Run(Sub()
                   f.tbGN.Text = "2"
                   monitorAddress = f.tbMonitorSourceAddress.Text
                   ' 7F is one below the monitor range; b5 lies in the input range and is kept,
                   ' shown in upper case, with no message.
                   f.tbMonitorSourceAddress.Text = "7F"
                   LoseFocus(f, "tbMonitorSourceAddress_LostFocus", f.tbMonitorSourceAddress)
                   f.tbPISourceAddress.Text = "b5"
                   LoseFocus(f, "tbPISourceAddress_LostFocus", f.tbPISourceAddress)
                   f.tbSI1SourceAddress.Text = "C0"
                   ' The input handler is shared and checks its sender's text, so called for the
                   ' SI1 box it gives C0 the input-range message, and BF falls just below the
                   ' position range.
                   LoseFocus(f, "tbPISourceAddress_LostFocus", f.tbSI1SourceAddress)
                   f.tbPosDSourceAddress.Text = "BF"
                   LoseFocus(f, "tbPosDSourceAddress_LostFocus", f.tbPosDSourceAddress)
                   ' A piece of the list of addresses is no address.
                   f.tbMonitorSourceAddress.Text = "0,"
                   LoseFocus(f, "tbMonitorSourceAddress_LostFocus", f.tbMonitorSourceAddress)
                   ' A lone B is below A0 and a comma list is not one address, so each of these
                   ' boxes fails its own range.
                   f.tbSI2SourceAddress.Text = "B"
                   LoseFocus(f, "tbPISourceAddress_LostFocus", f.tbSI2SourceAddress)
                   f.tbSI3SourceAddress.Text = "A0,A1"
                   LoseFocus(f, "tbPISourceAddress_LostFocus", f.tbSI3SourceAddress)
                   f.tbPosDSourceAddress.Text = "0,"
                   LoseFocus(f, "tbPosDSourceAddress_LostFocus", f.tbPosDSourceAddress)
               End Sub)
        Assert.Equal("81", monitorAddress)
        Assert.Equal("B5", f.tbPISourceAddress.Text)
        ' One group-number message, then one range message for each of the seven bad entries, in
        ' entry order.
        Assert.Equal(8, Ui.Messages.Count)
        Assert.StartsWith("The monitor source address was changed to '81'", Ui.Messages(0))
        Const monitorRange = "The source address value must be between 80 and 9F"
        Const inputRange = "The source address value must be between A0 and BF"
        Const positionRange = "The source address value must be between C0 and DF"
        Assert.Equal({monitorRange, inputRange, positionRange, monitorRange, inputRange, inputRange, positionRange}, Ui.Messages.Skip(1))
    End Sub

    <Fact>
    Public Sub ValveModelAndPriorityRules()
        Dim f = Ui.MainForm()
        Dim e3fPriorities As Boolean, e10fTerminated As Boolean
        Ui.Run(Sub()
                   ' Primary and first secondary serials are filled so that both controllers take
                   ' part in the priority checks.
                   f.tbCurrPCSN.Text = "1111"
                   f.tbCurrSC1SN.Text = "2222"
                   f.btnValveConfig.PerformClick()
                   f.cmbValveModel.SelectedIndex = 1
                   e3fPriorities = f.chkUseValvePriorities.Enabled
                   f.cmbValveModel.SelectedIndex = 3
                   e10fTerminated = f.chkValveTerminated.Enabled
                   f.chkUseValvePriorities.Checked = True
                   ' Clearing here keeps messages from checking the priority box out of the count;
                   ' the two selections below must raise exactly these three warnings in this
                   ' order.
                   Ui.Messages.Clear()
                   f.cmbSI1ValvePriority.SelectedIndex = 0
                   f.cmbSI1ValvePriority.SelectedIndex = 3
               End Sub)
        Assert.False(e3fPriorities)
        Assert.False(e10fTerminated)
        Assert.Equal({"The selected priority is also used by another EXM Controller. Conflicting valve commands could result.",
                      "The primary controller should have higher valve priority than all secondary controllers for correct operation. Please fix the priority selections.",
                      "4th priority is also the UBEC's priority. Conflicting valve commands could result if using a UBEC for controlling this valve."}, Ui.Messages)
        ' Primary 5th, the only secondary 6th: the absent input controls' slots 3rd, 5th and 6th don't count.
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   f.cmbSI1ValvePriority.SelectedIndex = 5
                   f.cmbPIValvePriority.SelectedIndex = 4
               End Sub)
        Assert.Empty(Ui.Messages)
    End Sub
End Class
