' Handles the save-and-continue button by writing config.hex, a text file of Intel HEX style
' records grouped into device sections. Each section starts with a '#MR_', '#IC_' or '#PD_' line
' carrying a serial number and is closed by the ':00000001FF' end record. One click handler runs
' the whole flow: it validates the form, derives a shared radio system id and channel from the
' monitor serial, then appends the monitor section, one section per filled input control serial,
' and the position display section, in that order. Every data record is built as text and
' completed by appending fGetCRC's result for that text. Form-level values such as
' sMonitorTypeOut, bSS, bVC and ValvePrioritySelIndex are read, and sCustomerIdent is written.
Imports System.IO.Ports
Imports System.Threading
Imports System.Security.Permissions

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' Writes the file only on a click made after the instruction panel is hidden; a click while
    ''' the panel shows passes validation, dismisses the panel and returns. Validation failures and
    ''' the dismiss step return before any file is opened. Errors after the On Error line jump to
    ''' ErrHandler3, which closes the file and shows a message suggesting the drive may be
    ''' read-only.
    ''' </summary>
    Private Sub btnSaveCont_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveCont.Click
        Dim ConfigOut() As String
        Dim iLoop As Integer
        Dim iSelTemp As Integer
        Dim bGateway As Integer
        Dim sDataByte As String
        Dim Match As Integer
        Dim iInputValveModel As Integer

        ' These keep '0' only if the derivation below is skipped, and that happens only on paths
        ' that exit; every run that reaches the file has set both from the monitor serial first.
        Dim ldSysID As String = "0"
        Dim ldChanID As String = "0"

        ' At least one of the three output checkboxes must be ticked; with none, nothing is opened
        ' or written.
        If chkMonOut.Checked = False And chkPIOut.Checked = False And chkPDOut.Checked = False Then
            MsgBox("Nothing was chosen for saving.", vbExclamation)
            Exit Sub
        End If

        ' A blank monitor serial is refused here only when the monitor section is wanted; the
        ' later RF check still catches a blank serial when input controls use RF.
        If tbCurrMonSN.Text = "" And chkMonOut.Checked = True Then
            MsgBox("You must enter a monitor serial number when configuring the monitor.")
            Exit Sub
        End If

        ' From here any runtime error jumps to ErrHandler3, including file errors, a too-short
        ' sMonitorTypeOut, or a numeric conversion that fails. The checks above run without this
        ' handler.
        On Error GoTo ErrHandler3
        Dim sRecordData As String = "FF"
        Dim iChanID As Integer = 0
        Dim iSysID As Integer = 0
        Dim bValveChosen As Boolean = False

        ' fComboSelection turns the valve combo's name and index into a number, and any result
        ' above zero counts as a chosen valve. bValveChosen then gates the valve model,
        ' termination and close-on-stow records and the valve ID written at 0xD1. The valve ID
        ' record at 0xA2 is written regardless.
        Match = fComboSelection(cmbValveModel.Name.ToString, cmbValveModel.SelectedIndex)
        If Match > 0 Then
            bValveChosen = True
        End If

        'Check that needed information is completed.
        Dim sValvePriority As String = "04"
        ' Refuses to save when the monitor serial evaluates to zero while an RF input control with
        ' a nonzero serial is present, because the radio ids below come from that serial. Val
        ' reads a blank or non-numeric serial as 0, so both count as missing. The primary counts
        ' only when chkPIOut and chkPIRF are both ticked, but each secondary only needs its own RF
        ' box and serial.
        If Val(tbCurrMonSN.Text.ToString) = 0 And ((chkPIOut.Checked = True And chkPIRF.Checked = True And Val(tbCurrPCSN.Text.ToString) <> 0) Or (chkSI1RF.Checked = True And Val(tbCurrSC1SN.Text.ToString) <> 0) Or (chkSI2RF.Checked = True And Val(tbCurrSC2SN.Text.ToString) <> 0) Or (chkSI3RF.Checked = True And Val(tbCurrSC3SN.Text.ToString) <> 0) Or (chkSI4RF.Checked = True And Val(tbCurrSC4SN.Text.ToString) <> 0)) Then
            MsgBox("When using RF, you must enter a monitor serial number for configuration settings. CONFIGURATION NOT SAVED.", MsgBoxStyle.Exclamation, "Monitor Serial Number Must be Entered.")
            Exit Sub
        Else
            ' Both radio values come from the monitor serial alone, so every device in the file
            ' shares one system id and one channel. iSysID always lies in 2..255; serial 1000 gives
            ' 1000 Mod 254 = 238, plus 2 = 240.
            iSysID = (Val(tbCurrMonSN.Text) Mod 254) + 2
            ' The channel range depends on tbCE: ticked gives 1 to 42, otherwise 1 to 78. For
            ' serial 1000, CE gives 1000 Mod 42 = 34, plus 1 = 35; non-CE gives 1000 Mod 78 = 64,
            ' plus 1 = 65. A blank serial reaches here only when no RF device is set, and it
            ' yields system id 2 and channel 1.
            If tbCE.Checked Then
                iChanID = (Val(tbCurrMonSN.Text) Mod 42) + 1
            Else
                iChanID = (Val(tbCurrMonSN.Text) Mod 78) + 1
            End If
            ' Only the first two characters of fReturnByteString's result are kept. These
            ' two-character strings become the single data byte of the 0xA8 and 0xA9 records in
            ' the monitor radio block and in every input control radio block.
            ldSysID = fReturnByteString(iSysID).ToString.Substring(0, 2)
            ldChanID = fReturnByteString(iChanID).ToString.Substring(0, 2)
        End If

        ' The instruction text works as a first step. While it shows, a click hides it, renames
        ' the button to Continue and stops, so the file is written only on a later click. The
        ' validation above runs on both clicks.
        If tbInstructions.Visible = True Then
            tbInstructions.Visible = False
            btnSaveCont.Text = "Continue"
            Exit Sub
        End If


        ' This check sits after the instruction step, so it fires only on the click that would
        ' actually write.
        If tbPathForSave.Text = "" Then
            MsgBox("Please select the location for the configuration file." & vbCrLf & "Configuration NOT saved.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Does user want to write config files?
        FileOpen(1, tbPathForSave.Text.ToString & "config.hex", OpenMode.Output)
        ' File number 1 was just opened in Output mode, which replaces any existing config.hex.
        ' The path text is joined to the name with no separator, so it must already end with one.
        ' Print adds no line ending, so every string written carries its own vbCrLf. Lines
        ' starting with ';' are free text between the records.
        Print(1, String.Format(";Created by {0}", My.Application.Info.ProductName.ToString) & vbCrLf)
        Print(1, ";Part Number: 98381000" & vbCrLf)
        Print(1, String.Format(";Version {0}", My.Application.Info.Version.ToString) & vbCrLf)


        ' The monitor section is written only when chkMonOut is ticked. The '#MR_' line starts it,
        ' and the end record after the supervised-mode record closes it.
        If chkMonOut.Checked = True Then
            ReDim ConfigOut(4)
            ConfigOut(3) = ":00000001FF" & vbCrLf
            sRecordData = ""
            bGateway = &HFF
            ' Format with '###0' drops leading zeros and always shows at least one digit, so
            ' serial text '0123' gives '#MR_123'. CInt rounds Val's result and fails for values
            ' beyond the Integer range, which sends control to ErrHandler3.
            ConfigOut(0) = "#MR_" & Format(CInt(Val(tbCurrMonSN.Text)), "###0") & vbCrLf
            ' The first two characters of sMonitorTypeOut choose the customer identifier written
            ' later at 0xAF, and unknown prefixes fall back to '00'. sCustomerIdent is not a
            ' local, so this choice stays on the form after the click. sMonitorTypeOut needs at
            ' least four characters, because its third and fourth are read next.
            If Me.sMonitorTypeOut.Substring(0, 2) = "13" Then
                sCustomerIdent = "0B"
            ElseIf Me.sMonitorTypeOut.Substring(0, 2) = "12" Then
                sCustomerIdent = "04"
            ElseIf Me.sMonitorTypeOut.Substring(0, 2) = "11" Then
                sCustomerIdent = "06"
            ElseIf Me.sMonitorTypeOut.Substring(0, 2) = "09" Then
                sCustomerIdent = "05"
            Else
                sCustomerIdent = "00"
            End If

            ' Characters three and four of the monitor type become the second data byte of the
            ' 0xA0 record.
            sDataByte = Me.sMonitorTypeOut.Substring(2, 2)
            ' The terminated checkbox overrides whatever the comm combo showed. Setting
            ' SelectedIndex raises the combo's SelectedIndexChanged event. The combo's text, now
            ' matching the checkbox, is what the comment line below prints.
            If chkMonTerminated.Checked = True Then
                cmbMonComm.SelectedIndex = 1
            Else
                cmbMonComm.SelectedIndex = 0
            End If
            ' The comm index is written as two digits. Together with the two type characters, the
            ' result must give four hex characters, because the record declares two bytes.
            sRecordData = Format(cmbMonComm.SelectedIndex, "00") & sDataByte
            ConfigOut(1) = ";Set monitor to " & cmbMonType.Text.ToString.Trim & " and " & cmbMonComm.Text.ToString.Trim & "." & vbCrLf
            ' Example: terminated (index 1) with a monitor type of '1305' gives data '0105' and
            ' the line ':0200A0000105'. fGetCRC's result for that text and a line break are then
            ' appended.
            ConfigOut(2) = ":0200A000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf

            ' This loop starts at element 0, so the '#MR_' header is printed once. The following
            ' loops start at 1 and add their records under the same header.
            For iLoop = 0 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ' The customer identifier chosen from the monitor type goes out as a one-byte record
            ' at 0xAF. Elements 1 and 2 are reused as the comment and record pair for each record
            ' in this part of the section.
            ConfigOut(1) = ";The next line indicates if special customer settings." & vbCrLf
            ConfigOut(2) = ":0100AF00" & sCustomerIdent
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            'Horizontal travel.
            ReDim ConfigOut(4)
            ConfigOut(3) = ":00000001FF" & vbCrLf
            sRecordData = ""
            bGateway = &HFF
            ' The travel value is taken whole from fReturnByteString because the record declares
            ' two bytes; the valve ID records keep only its first two characters. Values above 340
            ' are replaced by 'FFFF': 400 gives 'FFFF', while 340 itself passes through.
            sRecordData = fReturnByteString(Val(tbHorTvl.Text.ToString))
            If Val(tbHorTvl.Text.ToString) > 340 Then sRecordData = "FFFF"
            ConfigOut(1) = ";This sets monitor horizontal travel to " & tbHorTvl.Text.ToString & " degrees." & vbCrLf
            ConfigOut(2) = ":02008400" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf

            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ' Vertical travel follows the same rule as horizontal, including the 340 limit, but is
            ' written at 0x92 instead of 0x84.
            sRecordData = fReturnByteString(Val(tbVerTravel.Text.ToString))
            If Val(tbVerTravel.Text.ToString) > 340 Then sRecordData = "FFFF"
            ConfigOut(1) = ";This sets the monitor vertical travel to " & tbVerTravel.Text.ToString & " degrees." & vbCrLf
            ConfigOut(2) = ":02009200" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            'Monitor speed.
            Dim iHSel = cmbMonHSpeed.SelectedIndex
            Dim iVSel = cmbMonMotorSpeed.SelectedIndex
            ' Without this guard, an unselected combo's -1 would format as '-01' and break the
            ' four-character data. Example: horizontal index 2 and vertical index 1 give '0201',
            ' and nothing selected on either gives '0000'.
            If iHSel = -1 Then iHSel = 0 'Make sure the combo box has a selection.
            If iVSel = -1 Then iVSel = 0
            sRecordData = Format(iHSel, "00") & Format(iVSel, "00")
            ' The comment line uses the combos' text, which stays empty when nothing is selected,
            ' while the record uses the guarded indexes.
            ConfigOut(1) = ";The sets the monitor to " & cmbMonHSpeed.Text.ToString.Trim & " horizontal and " & cmbMonMotorSpeed.Text.ToString.Trim & " vertical." & vbCrLf
            ConfigOut(2) = ":0200A200" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            'See if we need to configure secure setup mode.
            If bSS Then
                ' Secure setup is written only when the form flag bSS is True. The checkbox then
                ' picks data 0100 or 0000 at 0x8A. With bSS False, the monitor gets no 0x8A record
                ' at all.
                If chkSecureSetup.Checked = True Then
                    ConfigOut(1) = ";Configure secure setup mode setting on." & vbCrLf
                    ConfigOut(2) = ":02008A000100"
                Else
                    ConfigOut(1) = ";Configured secure setup mode setting off." & vbCrLf
                    ConfigOut(2) = ":02008A000000"
                End If
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
            End If

            'See if we need to configure the valve model number.
            If bValveChosen = True Then
                ' With a valve chosen, the close-on-stow checkbox decides between setting the
                ' model and erasing it. When ticked, combo results 1 and 4 both write 01 at 0xD0,
                ' any other result writes no model record, and the valve ID is written at 0xD1 in
                ' every ticked case. When unticked, 0xD0 gets FF and no valve ID is written.
                If chkValveClose.Checked = True Then
                    Match = fComboSelection(cmbValveModel.Name.ToString, cmbValveModel.SelectedIndex)
                    Select Case Match
                        Case 1
                            ConfigOut(1) = ";Configure valve model in the monitor as E3F or E4F." & vbCrLf
                            ConfigOut(2) = ":0100D00001"
                            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                            For iLoop = 1 To 2
                                Print(1, ConfigOut(iLoop))
                            Next iLoop
                        Case 4
                            ConfigOut(1) = ";Configure valve model in the monitor as E10F or E11F." & vbCrLf
                            ConfigOut(2) = ":0100D00001"
                            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                            For iLoop = 1 To 2
                                Print(1, ConfigOut(iLoop))
                            Next iLoop
                    End Select
                    ConfigOut(1) = ";Set the valve ID in the monitor." & vbCrLf
                    ' Only the first two characters of fReturnByteString's result are kept,
                    ' because this record carries one byte. Val of a blank box gives 0.
                    sRecordData = fReturnByteString(Val(tbValveID.Text.ToString))
                    sRecordData = Mid(sRecordData, 1, 2)
                    ConfigOut(2) = ":0100D100" & sRecordData
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                Else
                    ConfigOut(1) = ";Erase valve model in the monitor because auto-close on stow was not selected." & vbCrLf
                    ConfigOut(2) = ":0100D000FF"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                End If

            End If

            'Global commmand at end of monitor settings.
            ReDim ConfigOut(15)
            ' The radio block reuses the array resized to 16 slots. Slots 1 to 9 hold four comment
            ' and record pairs, printed in one loop.
            sRecordData = ""
            bGateway = &HFF


            ConfigOut(0) = "#MR_" & Format(CInt(Val(tbCurrMonSN.Text)), "###0") & vbCrLf

            ' The heading notes CE settings when tbCE is ticked, which matches the 1 to 42 channel
            ' range chosen earlier.
            ConfigOut(1) = ";MONITOR RADIO CONFIGURATION" & IIf(tbCE.Checked = True, " (CE SETTINGS)", "") & vbCrLf

            ' For gateway 00 or 01 for rf server set address A7.
            iSelTemp = 1

            ConfigOut(2) = ";For a gateway 0x01 or 0x00 for not gateway to address 0xA7." & vbCrLf
            ' Str puts a leading space before positive numbers, so Trim is needed: Str(1) is ' 1',
            ' trimmed to '1', which gives data '01' after the literal '0'. Only one-digit values
            ' fit this pattern. The monitor always writes 01 here and 01 at 0xAA, while input
            ' controls write 02 at 0xAA.
            ConfigOut(3) = ":0100A7000" & Trim(Str(iSelTemp))
            ConfigOut(3) = ConfigOut(3) & fGetCRC(ConfigOut(3)) & vbCrLf
            ConfigOut(4) = ";Write the selected channel to address 0xA8." & vbCrLf
            ConfigOut(5) = ":0100A800" & ldChanID
            ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
            ConfigOut(6) = ";Write the selected system id to address 0xA9." & vbCrLf
            ConfigOut(7) = ":0100A900" & ldSysID
            ConfigOut(7) = ConfigOut(7) & fGetCRC(ConfigOut(7)) & vbCrLf
            ConfigOut(8) = ";For a RF server 0x01 or 0x02 for client to address 0xAA." & vbCrLf
            bGateway = 1
            ConfigOut(9) = ":0100AA000" & Trim(Str(bGateway))
            ConfigOut(9) = ConfigOut(9) & fGetCRC(ConfigOut(9)) & vbCrLf
            For iLoop = 1 To 9
                Print(1, ConfigOut(iLoop))
            Next iLoop

            'Only load group numbers when we have the control text box set visible during validate.
            If tbGN.Visible = True Then
                ' The group number is written only when tbGN is visible. The text is reduced by
                ' one and turned back into text by Str and Trim, and Hex converts that text to a
                ' hexadecimal digit placed after the literal '0'. Group 12 gives 11, Hex gives
                ' 'B', and the line is ':010FA7000B'. Group numbers 1 through 16 produce one digit
                ' and so a single data byte.
                ConfigOut(10) = ";The next line configures the group number." & vbCrLf
                ConfigOut(11) = ":010FA7000" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
                ConfigOut(11) = ConfigOut(11) & fGetCRC(ConfigOut(11)) & vbCrLf
                For iLoop = 10 To 11
                    Print(1, ConfigOut(iLoop))
                Next iLoop
            End If
            ' The source address text is used as is and must be exactly two hex characters to
            ' match the one-byte count.
            ConfigOut(10) = ";The next line configures the monitor source address to " & tbMonitorSourceAddress.Text.ToString.Trim & "." & vbCrLf
            ConfigOut(11) = ":010F8000" & tbMonitorSourceAddress.Text.ToString.Trim
            ConfigOut(11) = ConfigOut(11) & fGetCRC(ConfigOut(11)) & vbCrLf
            For iLoop = 10 To 11
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ' Determine if RBA need to be used -------------------------------------
            ConfigOut(10) = ";The next line enables to receive supervisor messages or not " & vbCrLf
            ' Supervised mode (59 at 0xD2) needs a monitor type equal to one of the three RBA_
            ' constants and also chkSupervised ticked; every other case writes FF. The comparison
            ' uses the whole sMonitorTypeOut string, not just its prefix.
            If ((Me.sMonitorTypeOut = RBA_COBRA_7200SD Or Me.sMonitorTypeOut = RBA_SCORPION_EXM Or Me.sMonitorTypeOut = RBA_BOA_EXM) And Me.chkSupervised.Checked = True) Then
                sDataByte = "59"  'Choose Supervised Mode
            Else
                sDataByte = "FF"  'Choose unSupervised mode
            End If
            ConfigOut(11) = ":0100D200" & sDataByte
            ConfigOut(11) = ConfigOut(11) & fGetCRC(ConfigOut(11)) & vbCrLf
            For iLoop = 10 To 11
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ' ----------------------------------------------------------------------

            ConfigOut(10) = ";End command" & vbCrLf
            ' This end record closes the monitor section. Slots 10 and 11 served as the scratch
            ' pair for the group, source address, supervision and end lines.
            ConfigOut(11) = ":00000001FF" & vbCrLf
            For iLoop = 10 To 11
                Print(1, ConfigOut(iLoop))
            Next iLoop

        End If

        ' iInputValveModel feeds the 0xAC model record in every input control section.
        ' chkValveACAO forces 3 whatever the combo says; otherwise the value is the combo result,
        ' and a value outside 1 to 4 writes no model record. It is computed even when no input
        ' control section follows.
        Match = fComboSelection(cmbValveModel.Name.ToString, cmbValveModel.SelectedIndex)
        If chkValveACAO.Checked = True Then
            iInputValveModel = 3
        Else
            iInputValveModel = Match
        End If

        'Configure PIC
        If chkPIOut.Checked = True And tbCurrPCSN.Text.ToString <> "" Then
            ' The primary input control section is written only when chkPIOut is ticked and its
            ' serial text is not blank. Its records follow one '#IC_' header, and the section ends
            ' with either the radio block or a bare end record.
            ReDim ConfigOut(4)

            ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrPCSN.Text)), "###0") & vbCrLf
            ' This type result sets the 0xA0 type byte here. The type is read again below for the
            ' firmware and sleep records.
            Match = fComboSelection(cmbPIType.Name.ToString, cmbPIType.SelectedIndex)
            ' Types 5 and 6 send 03 as their type code. Every other type sends its own match
            ' number.
            If Match = 5 Or Match = 6 Then
                sDataByte = "03"
            Else
                sDataByte = Format(Match, "00")
            End If

            ' The comm index comes first and the type code second. Comm index 1 with type 5 gives
            ' '01' and '03', so the data is '0103'.
            sRecordData = Format(cmbPIComm.SelectedIndex, "00") & sDataByte

            ConfigOut(1) = ";The next line sets primary to " & cmbPIType.Text.ToString.Trim & " and " & cmbPIComm.Text.ToString.Trim & vbCrLf
            ConfigOut(2) = ":0200A000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 0 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the input control source address to " & tbPISourceAddress.Text.ToString.Trim & "." & vbCrLf
            ' The primary uses its own source address box. The 0x0F80 record layout is the same
            ' one the monitor uses.
            ConfigOut(2) = ":010F8000" & tbPISourceAddress.Text.ToString.Trim
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ' For firmware, chkUseValvePriorities wins over the type and writes 0B. Otherwise type
            ' 6 gives 01, type 5 gives 02, and every other type gives 00. The comment line is
            ' built in two steps and gets its line ending only after the branch.
            Match = fComboSelection(cmbPIType.Name.ToString, cmbPIType.SelectedIndex)
            ConfigOut(1) = ";The next line configures the input control firmware for "
            If chkUseValvePriorities.Checked = True Then
                ConfigOut(1) = ConfigOut(1) & "E10F/E11F valve command priorities"
                ConfigOut(2) = ":0100AF000B"

            ElseIf Match = 6 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7300 joystick"
                ConfigOut(2) = ":0100AF0001"
            ElseIf Match = 5 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7100 joystick"
                ConfigOut(2) = ":0100AF0002"
            Else
                ConfigOut(1) = ConfigOut(1) & "general Melsarel Brass products"
                ConfigOut(2) = ":0100AF0000"
            End If
            ConfigOut(1) = ConfigOut(1) & "." & vbCrLf
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            ' Type 4 sets 05 at 0x0100, and every other type sets 00, matching the comment lines.
            ' Each ReDim without Preserve empties the array and keeps its size.
            If Match <> 4 Then
                ConfigOut(1) = ";The next line sets the input control so that it will not go into sleep mode." & vbCrLf
                ConfigOut(2) = ":0101000000"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            Else
                ConfigOut(1) = ";The next line sets the input control so that it will sleep after 5 minutes." & vbCrLf
                ConfigOut(2) = ":0101000005"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            End If

            ReDim ConfigOut(4)
            ConfigOut(1) = ";This sets the time." & vbCrLf
            ' fGetTime's return value is printed as the whole record. Unlike every other record,
            ' nothing is appended to it here: neither fGetCRC's result nor vbCrLf.
            ConfigOut(2) = fGetTime()
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrPCSN.Text)), "###0") & vbCrLf

            ConfigOut(1) = ";The next lines configures the unit as a primary input control." & vbCrLf
            ' CInt converts the raw text rather than Val's result. A serial containing non-numeric
            ' characters therefore raises an error here and ends in ErrHandler3.
            bGateway = CInt(tbCurrPCSN.Text)
            sRecordData = fReturnSerByteString(bGateway)
            ' This record carries four bytes at 0x0FA4: 00, 01, 02, and the group number minus one
            ' turned into a hex digit. Group 3 gives data '00010202'. Secondaries write 02 as the
            ' second byte, and the position display writes 05.
            ConfigOut(2) = ":040FA4000001020" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            ConfigOut(3) = ":00000001FF" & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets horizontal and vertical button logic." & vbCrLf
            ' The four combinations of reversed horizontal and vertical buttons map to 03, 02, 01
            ' and 00, written at 0xD0.
            If chkPIReverseH.Checked = True And chkPIReverseV.Checked = True Then
                sRecordData = "03"
            ElseIf chkPIReverseH.Checked = True And chkPIReverseV.Checked = False Then
                sRecordData = "02"
            ElseIf chkPIReverseH.Checked = False And chkPIReverseV.Checked = True Then
                sRecordData = "01"
            Else
                sRecordData = "00"
            End If
            ConfigOut(2) = ":0100D000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets the valve command priority." & vbCrLf
            If chkUseValvePriorities.Checked = True Then
                ' ValvePrioritySelIndex(0) belongs to the primary, and secondaries one to four use
                ' indexes 1 to 4. The stored index is raised by one and prefixed with '0', so
                ' index 2 gives '03'; only results up to 9 keep two characters. Without
                ' priorities, every control writes 04.
                sValvePriority = "0" & Trim(Str(ValvePrioritySelIndex(0) + 1))
            Else
                sValvePriority = "04"
            End If
            ConfigOut(2) = ":0100D200" & sValvePriority
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop


            ' Every input control writes the valve ID at 0xA2, whether or not a valve is chosen.
            ' Val of a blank box is 0, which is passed through fReturnByteString and cut to its
            ' first two characters.
            ConfigOut(1) = ";The next line sets the valve id." & vbCrLf
            sRecordData = fReturnByteString(Val(tbValveID.Text.ToString))
            sRecordData = Mid(sRecordData, 1, 2)
            ConfigOut(2) = ":0100A200" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            'See if we need to configure the valve id number.
            If bValveChosen = True Then
                ' Only the primary, and only with a valve chosen, also writes the valve ID at 0xD1
                ' and the termination flag at 0xAE. The secondary sections write neither.
                ConfigOut(1) = ";Configure the valve ID to the chosen valve ID" & vbCrLf
                sRecordData = fReturnByteString(Val(tbValveID.Text.ToString))
                sRecordData = Mid(sRecordData, 1, 2)
                ConfigOut(2) = ":0100D100" & sRecordData
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop

                'If we are using a valve that will auto-close on stow, configure PIC for terminated bus to provide power for Auto open input.
                If chkValveTerminated.Checked = True Then
                    ' Termination on writes 01 at 0xAE and off writes 00.
                    sRecordData = "01"
                    ConfigOut(1) = ";Turn the valve termination on" & vbCrLf
                Else
                    sRecordData = "00"
                    ConfigOut(1) = ";Turn the valve termination off" & vbCrLf
                End If
                ConfigOut(2) = ":0100AE00" & sRecordData
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop

            End If

            ReDim ConfigOut(4)
            If bValveChosen = True Then
                ' The model byte at 0xAC follows iInputValveModel: 1 and 4 both write 01, 2 writes
                ' 02, 3 (also forced by chkValveACAO) writes 03, and any other value writes
                ' nothing. The same Select appears in each secondary section.
                Select Case iInputValveModel
                    Case 1
                        ConfigOut(1) = ";Configure valve model as E3F or E4F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 2
                        ConfigOut(1) = ";Configure valve model as UICS2 CAF Controller." & vbCrLf
                        ConfigOut(2) = ":0100AC0002"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 3
                        ConfigOut(1) = ";Valve E3F, E4F, E10F, or E11F - Auto Close/ Auto Open." & vbCrLf
                        ConfigOut(2) = ":0100AC0003"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 4
                        ConfigOut(1) = ";Configure valve model as E10F or E11F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case Else

                End Select
            End If
            'Send close on stow commands.
            If bVC And bValveChosen = True Then
                ' Close on stow is written only when the form flag bVC is True and a valve is
                ' chosen; the checkbox then picks 01 or 00 at 0xAB. The same rule repeats in each
                ' secondary section.
                If chkValveClose.Checked = True Then
                    ConfigOut(1) = ";Configure valve to close on stow setting on." & vbCrLf
                    ConfigOut(2) = ":0100AB0001"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                Else
                    ConfigOut(1) = ";Configure valve to close on stow setting off." & vbCrLf
                    ConfigOut(2) = ":0100AB0000"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                End If
            End If



            ' Comm indexes 2 and 3 get only the end record. Every other index, including -1, gets
            ' the full radio block.
            If cmbPIComm.SelectedIndex <> 2 And cmbPIComm.SelectedIndex <> 3 Then 'Exception on ending command.
                ' The radio block mirrors the monitor's but uses this control's serial and
                ' heading. Index values below 2, including -1 for no selection, write 01 at 0xA7,
                ' and 4 and above write 00. 0xAA always gets 02 here, against 01 for the monitor,
                ' and the block ends with the section's end record.
                ReDim ConfigOut(14)
                sRecordData = ""
                bGateway = &HFF

                ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrPCSN.Text)), "###0") & vbCrLf
                ConfigOut(1) = ";PRIMARY INPUT CONTROL RADIO CONFIGURATION" & vbCrLf

                ' For gateway 00 or 01 for rf server set address A7.
                If cmbPIComm.SelectedIndex < 2 Then
                    bGateway = 1
                Else
                    bGateway = 0
                End If
                ConfigOut(2) = ";For a gateway 0x01 or 0x00 for not gateway to address 0xA7." & vbCrLf
                ConfigOut(3) = ":0100A7000" & Trim(Str(bGateway))
                ConfigOut(3) = ConfigOut(3) & fGetCRC(ConfigOut(3)) & vbCrLf
                ConfigOut(4) = ";Write the selected channel to address 0xA8." & vbCrLf
                ConfigOut(5) = ":0100A800" & ldChanID
                ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
                ConfigOut(6) = ";Write the selected system id to address 0xA9." & vbCrLf
                ConfigOut(7) = ":0100A900" & ldSysID
                ConfigOut(7) = ConfigOut(7) & fGetCRC(ConfigOut(7)) & vbCrLf
                ConfigOut(8) = ";For a RF server 0x01 or 0x02 for client to address 0xAA." & vbCrLf
                bGateway = 2
                ConfigOut(9) = ":0100AA000" & Trim$(Str(bGateway))
                ConfigOut(9) = ConfigOut(9) & fGetCRC(ConfigOut(9)) & vbCrLf
                ConfigOut(10) = ";End command" & vbCrLf
                ConfigOut(11) = ":00000001FF" & vbCrLf

                For iLoop = 1 To 11
                    Print(1, ConfigOut(iLoop))
                Next iLoop

            Else
                ' With comm index 2 or 3 no radio records are written, but the section still gets
                ' its end record, printed from elements 0 and 1 of the two-slot array.
                ReDim ConfigOut(2)
                ConfigOut(0) = ";End command" & vbCrLf
                ConfigOut(1) = ":00000001FF" & vbCrLf
                For iLoop = 0 To 1
                    Print(1, ConfigOut(iLoop))
                Next iLoop
            End If

        End If

        'End configure PIC

        'Configure first secondary.
        If chkPIOut.Checked = True And tbCurrSC1SN.Text.ToString <> "" Then
            ' The first secondary section uses the same chkPIOut box as the primary plus its own
            ' serial. Its records are the primary's set without the 0xD1 valve ID and 0xAE
            ' termination, in a different order: the 0x0FA4 role record comes before the source
            ' address, and the sleep record comes before the time.
            ReDim ConfigOut(4)

            ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC1SN.Text)), "###0") & vbCrLf
            Match = fComboSelection(cmbSI1Type.Name.ToString, cmbSI1Type.SelectedIndex)
            ' The 5-or-6 remap is not applied here: the secondary's type result is written as is.
            ' Type 5 with comm 0 gives '0005', where the primary would write '0003'.
            sRecordData = Format(cmbSI1Comm.SelectedIndex, "00") & Format(Match, "00")
            ConfigOut(1) = ";The next line sets secondary to " & cmbSI1Type.Text.ToString.Trim & " and " & cmbSI1Comm.Text.ToString.Trim & vbCrLf
            ConfigOut(2) = ":0200A000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 0 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the unit as a secondary input control." & vbCrLf
            ' This role record matches the primary's except that its second data byte is 02
            ' instead of 01. The group byte takes the same Str, Trim and Hex path, so group 1
            ' gives '00020200'.
            ConfigOut(2) = ":040FA4000002020" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            ConfigOut(3) = ":00000001FF" & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the input control source address to " & tbSI1SourceAddress.Text.ToString.Trim & "." & vbCrLf
            ConfigOut(2) = ":010F8000" & tbSI1SourceAddress.Text.ToString.Trim
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI1Type.Name.ToString, cmbSI1Type.SelectedIndex)
            ConfigOut(1) = ";The next line configures the input control firmware for "
            If chkUseValvePriorities.Checked = True Then
                ConfigOut(1) = ConfigOut(1) & "E10F/E11F valve command priorities"
                ConfigOut(2) = ":0100AF000B"

            ElseIf Match = 6 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7300 joystick"
                ConfigOut(2) = ":0100AF0001"
            ElseIf Match = 5 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7100 joystick"
                ConfigOut(2) = ":0100AF0002"
            Else
                ConfigOut(1) = ConfigOut(1) & "general Melsarel Brass products"
                ConfigOut(2) = ":0100AF0000"
            End If
            ConfigOut(1) = ConfigOut(1) & "." & vbCrLf
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets horizontal and vertical button logic." & vbCrLf
            ' Each secondary uses its own reverse checkboxes with the primary's mapping:
            ' horizontal only gives 02, and vertical only gives 01.
            If chkS1ReverseH.Checked = True And chkS1ReverseV.Checked = True Then
                sRecordData = "03"
            ElseIf chkS1ReverseH.Checked = True And chkS1ReverseV.Checked = False Then
                sRecordData = "02"
            ElseIf chkS1ReverseH.Checked = False And chkS1ReverseV.Checked = True Then
                sRecordData = "01"
            Else
                sRecordData = "00"
            End If
            ConfigOut(2) = ":0100D000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets the valve command priority." & vbCrLf
            If chkUseValvePriorities.Checked = True Then
                ' Secondary one reads slot 1 of ValvePrioritySelIndex, with the same '0' prefix
                ' and one-digit limit as the primary.
                sValvePriority = "0" & Trim(Str(ValvePrioritySelIndex(1) + 1))
            Else
                sValvePriority = "04"
            End If
            ConfigOut(2) = ":0100D200" & sValvePriority
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI1Type.Name.ToString, cmbSI1Type.SelectedIndex)
            ' The sleep choice is made from this secondary's own type combo, which is read again
            ' through fComboSelection before each use.
            If Match <> 4 Then
                ConfigOut(1) = ";The next line sets the input control so that it will not go into sleep mode." & vbCrLf
                ConfigOut(2) = ":0101000000"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            Else
                ConfigOut(1) = ";The next line sets the input control so that it will sleep after 5 minutes." & vbCrLf
                ConfigOut(2) = ":0101000005"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            End If

            ConfigOut(1) = ";This sets the time." & vbCrLf
            ConfigOut(2) = fGetTime()
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            ConfigOut(1) = ";The next line sets the valve id." & vbCrLf
            sRecordData = fReturnByteString(Val(tbValveID.Text.ToString))
            sRecordData = Mid(sRecordData, 1, 2)
            ConfigOut(2) = ":0100A200" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            If bValveChosen = True Then
                Select Case iInputValveModel
                    Case 1
                        ConfigOut(1) = ";Configure valve model as E3F or E4F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 2
                        ConfigOut(1) = ";Configure valve model as UICS2 CAF Controller." & vbCrLf
                        ConfigOut(2) = ":0100AC0002"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 3
                        ConfigOut(1) = ";Valve E3F, E4F, E10F, E11F - Auto Close/ Auto Open." & vbCrLf
                        ConfigOut(2) = ":0100AC0003"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 4
                        ConfigOut(1) = ";Configure valve model as E10F or E11F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case Else

                End Select
            End If
            ReDim ConfigOut(4)
            'Send close on stow commands.
            If bVC And bValveChosen = True Then
                If chkValveClose.Checked = True Then
                    ConfigOut(1) = ";Configure valve to close on stow setting on." & vbCrLf
                    ConfigOut(2) = ":0100AB0001"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                Else
                    ConfigOut(1) = ";Configure valve to close on stow setting off." & vbCrLf
                    ConfigOut(2) = ":0100AB0000"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                End If
            End If

            ReDim ConfigOut(4)
            'NOW DO GLOBAL FOR SECONDARY.
            If cmbSI1Comm.SelectedIndex <> 2 And cmbSI1Comm.SelectedIndex <> 3 Then 'Exception on ending command.
                ReDim ConfigOut(14)
                sRecordData = ""
                bGateway = &HFF

                ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC1SN.Text)), "###0") & vbCrLf
                ConfigOut(1) = ";SECONDARY INPUT CONTROL RADIO CONFIGURATION" & vbCrLf

                ' For gateway 00 or 01 for rf server set address A7.
                If cmbSI1Comm.SelectedIndex < 2 Then
                    bGateway = 1
                Else
                    bGateway = 0
                End If
                ConfigOut(2) = ";For a gateway 0x01 or 0x00 for not gateway to address 0xA7." & vbCrLf
                ConfigOut(3) = ":0100A7000" & Trim(Str(bGateway))
                ConfigOut(3) = ConfigOut(3) & fGetCRC(ConfigOut(3)) & vbCrLf
                ConfigOut(4) = ";Write the selected channel to address 0xA8." & vbCrLf
                ConfigOut(5) = ":0100A800" & ldChanID
                ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
                ConfigOut(6) = ";Write the selected system id to address 0xA9." & vbCrLf
                ConfigOut(7) = ":0100A900" & ldSysID
                ConfigOut(7) = ConfigOut(7) & fGetCRC(ConfigOut(7)) & vbCrLf
                ConfigOut(8) = ";For a RF server 0x01 or 0x02 for client to address 0xAA." & vbCrLf
                bGateway = 2
                ConfigOut(9) = ":0100AA000" & Trim$(Str(bGateway))
                ConfigOut(9) = ConfigOut(9) & fGetCRC(ConfigOut(9)) & vbCrLf
                ConfigOut(10) = ";End command" & vbCrLf
                ConfigOut(11) = ":00000001FF" & vbCrLf
                For iLoop = 1 To 11
                    Print(1, ConfigOut(iLoop))
                Next iLoop


            Else
                ReDim ConfigOut(2)
                ConfigOut(0) = ";End command" & vbCrLf
                ConfigOut(1) = ":00000001FF" & vbCrLf
                For iLoop = 0 To 1
                    Print(1, ConfigOut(iLoop))
                Next iLoop
            End If
        End If

        'Configure second secondary.
        If chkPIOut.Checked = True And tbCurrSC2SN.Text.ToString <> "" Then
            ' The second secondary repeats the first secondary's records with its own controls and
            ' ValvePrioritySelIndex(2). It writes the valve model before the time and the valve ID
            ' after it.
            ReDim ConfigOut(4)

            ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC2SN.Text)), "###0") & vbCrLf
            Match = fComboSelection(cmbSI2Type.Name.ToString, cmbSI2Type.SelectedIndex)
            sRecordData = Format(cmbSI2Comm.SelectedIndex, "00") & Format(Match, "00")
            ConfigOut(1) = ";The next line sets secondary to " & cmbSI2Type.Text.ToString.Trim & " and " & cmbSI2Comm.Text.ToString.Trim & vbCrLf
            ConfigOut(2) = ":0200A000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 0 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the unit as a secondary input control." & vbCrLf
            ConfigOut(2) = ":040FA4000002020" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            ConfigOut(3) = ":00000001FF" & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the input control source address to " & tbSI2SourceAddress.Text.ToString.Trim & "." & vbCrLf
            ConfigOut(2) = ":010F8000" & tbSI2SourceAddress.Text.ToString.Trim
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI2Type.Name.ToString, cmbSI2Type.SelectedIndex)
            ConfigOut(1) = ";The next line configures the input control firmware for "
            If chkUseValvePriorities.Checked = True Then
                ConfigOut(1) = ConfigOut(1) & "E10F/E11F valve command priorities"
                ConfigOut(2) = ":0100AF000B"
            ElseIf Match = 6 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7300 joystick"
                ConfigOut(2) = ":0100AF0001"
            ElseIf Match = 5 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7100 joystick"
                ConfigOut(2) = ":0100AF0002"
            Else
                ConfigOut(1) = ConfigOut(1) & "general Melsarel Brass products"
                ConfigOut(2) = ":0100AF0000"
            End If
            ConfigOut(1) = ConfigOut(1) & "." & vbCrLf
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets horizontal and vertical button logic." & vbCrLf
            If chkS2ReverseH.Checked = True And chkS2ReverseV.Checked = True Then
                sRecordData = "03"
            ElseIf chkS2ReverseH.Checked = True And chkS2ReverseV.Checked = False Then
                sRecordData = "02"
            ElseIf chkS2ReverseH.Checked = False And chkS2ReverseV.Checked = True Then
                sRecordData = "01"
            Else
                sRecordData = "00"
            End If
            ConfigOut(2) = ":0100D000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets the valve command priority." & vbCrLf
            If chkUseValvePriorities.Checked = True Then
                ' Slot 2 of ValvePrioritySelIndex belongs to the second secondary.
                sValvePriority = "0" & Trim(Str(ValvePrioritySelIndex(2) + 1))
            Else
                sValvePriority = "04"
            End If
            ConfigOut(2) = ":0100D200" & sValvePriority
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI2Type.Name.ToString, cmbSI2Type.SelectedIndex)
            If Match <> 4 Then
                ConfigOut(1) = ";The next line sets the input control so that it will not go into sleep mode." & vbCrLf
                ConfigOut(2) = ":0101000000"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            Else
                ConfigOut(1) = ";The next line sets the input control so that it will sleep after 5 minutes." & vbCrLf
                ConfigOut(2) = ":0101000005"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            End If

            If bValveChosen = True Then
                Select Case iInputValveModel
                    Case 1
                        ConfigOut(1) = ";Configure valve model as E3F or E4F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 2
                        ConfigOut(1) = ";Configure valve model as UICS2 CAF Controller." & vbCrLf
                        ConfigOut(2) = ":0100AC0002"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 3
                        ConfigOut(1) = ";Valve E3F, E4F, E10F, or E11F - Auto Close/ Auto Open." & vbCrLf
                        ConfigOut(2) = ":0100AC0003"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 4
                        ConfigOut(1) = ";Configure valve model as E10F or E11F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case Else

                End Select
            End If

            ReDim ConfigOut(4)
            ConfigOut(1) = ";This sets the time." & vbCrLf
            ConfigOut(2) = fGetTime()
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            ConfigOut(1) = ";The next line sets the valve id." & vbCrLf
            sRecordData = fReturnByteString(Val(tbValveID.Text.ToString))
            sRecordData = Mid(sRecordData, 1, 2)
            ConfigOut(2) = ":0100A200" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            'Send close on stow commands.
            If bVC And bValveChosen = True Then
                If chkValveClose.Checked = True Then
                    ConfigOut(1) = ";Configure valve to close on stow setting on." & vbCrLf
                    ConfigOut(2) = ":0100AB0001"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                Else
                    ConfigOut(1) = ";Configure valve to close on stow setting off." & vbCrLf
                    ConfigOut(2) = ":0100AB0000"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                End If
            End If

            ReDim ConfigOut(4)
            'NOW DO GLOBAL FOR SECONDARY.
            If cmbSI2Comm.SelectedIndex <> 2 And cmbSI2Comm.SelectedIndex <> 3 Then 'Exception on ending command.
                ReDim ConfigOut(14)
                sRecordData = ""
                bGateway = &HFF

                ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC2SN.Text)), "###0") & vbCrLf
                ConfigOut(1) = ";SECONDARY INPUT CONTROL RADIO CONFIGURATION" & vbCrLf

                ' For gateway 00 or 01 for rf server set address A7.
                If cmbSI2Comm.SelectedIndex < 2 Then
                    bGateway = 1
                Else
                    bGateway = 0
                End If
                ConfigOut(2) = ";For a gateway 0x01 or 0x00 for not gateway to address 0xA7." & vbCrLf
                ConfigOut(3) = ":0100A7000" & Trim(Str(bGateway))
                ConfigOut(3) = ConfigOut(3) & fGetCRC(ConfigOut(3)) & vbCrLf
                ConfigOut(4) = ";Write the selected channel to address 0xA8." & vbCrLf
                ConfigOut(5) = ":0100A800" & ldChanID
                ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
                ConfigOut(6) = ";Write the selected system id to address 0xA9." & vbCrLf
                ConfigOut(7) = ":0100A900" & ldSysID
                ConfigOut(7) = ConfigOut(7) & fGetCRC(ConfigOut(7)) & vbCrLf
                ConfigOut(8) = ";For a RF server 0x01 or 0x02 for client to address 0xAA." & vbCrLf
                bGateway = 2
                ConfigOut(9) = ":0100AA000" & Trim$(Str(bGateway))
                ConfigOut(9) = ConfigOut(9) & fGetCRC(ConfigOut(9)) & vbCrLf
                ConfigOut(10) = ";End command" & vbCrLf
                ConfigOut(11) = ":00000001FF" & vbCrLf
                For iLoop = 1 To 11
                    Print(1, ConfigOut(iLoop))
                Next iLoop


            Else
                ReDim ConfigOut(2)
                ConfigOut(0) = ";End command" & vbCrLf
                ConfigOut(1) = ":00000001FF" & vbCrLf
                For iLoop = 0 To 1
                    Print(1, ConfigOut(iLoop))
                Next iLoop
            End If

        End If

        'Configure third secondary.
        If chkPIOut.Checked = True And tbCurrSC3SN.Text.ToString <> "" Then
            ' The third secondary follows the second's record order exactly, using the cmbSI3
            ' controls, tbSI3SourceAddress and ValvePrioritySelIndex(3).
            ReDim ConfigOut(4)

            ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC3SN.Text)), "###0") & vbCrLf
            Match = fComboSelection(cmbSI3Type.Name.ToString, cmbSI3Type.SelectedIndex)
            sRecordData = Format(cmbSI3Comm.SelectedIndex, "00") & Format(Match, "00")
            ConfigOut(1) = ";The next line sets secondary to " & cmbSI3Type.Text.ToString.Trim & " and " & cmbSI3Comm.Text.ToString.Trim & vbCrLf
            ConfigOut(2) = ":0200A000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 0 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the unit as a secondary input control." & vbCrLf
            ConfigOut(2) = ":040FA4000002020" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            ConfigOut(3) = ":00000001FF" & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the input control source address to " & tbSI3SourceAddress.Text.ToString.Trim & "." & vbCrLf
            ConfigOut(2) = ":010F8000" & tbSI3SourceAddress.Text.ToString.Trim
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI3Type.Name.ToString, cmbSI3Type.SelectedIndex)
            ConfigOut(1) = ";The next line configures the input control firmware for "
            If chkUseValvePriorities.Checked = True Then
                ConfigOut(1) = ConfigOut(1) & "E10F/E11F valve command priorities"
                ConfigOut(2) = ":0100AF000B"

            ElseIf Match = 6 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7300 joystick"
                ConfigOut(2) = ":0100AF0001"
            ElseIf Match = 5 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7100 joystick"
                ConfigOut(2) = ":0100AF0002"
            Else
                ConfigOut(1) = ConfigOut(1) & "general Melsarel Brass products"
                ConfigOut(2) = ":0100AF0000"
            End If
            ConfigOut(1) = ConfigOut(1) & "." & vbCrLf
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets horizontal and vertical button logic." & vbCrLf
            If chkS3ReverseH.Checked = True And chkS3ReverseV.Checked = True Then
                sRecordData = "03"
            ElseIf chkS3ReverseH.Checked = True And chkS3ReverseV.Checked = False Then
                sRecordData = "02"
            ElseIf chkS3ReverseH.Checked = False And chkS3ReverseV.Checked = True Then
                sRecordData = "01"
            Else
                sRecordData = "00"
            End If
            ConfigOut(2) = ":0100D000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets the valve command priority." & vbCrLf
            If chkUseValvePriorities.Checked = True Then
                sValvePriority = "0" & Trim(Str(ValvePrioritySelIndex(3) + 1))
            Else
                sValvePriority = "04"
            End If
            ConfigOut(2) = ":0100D200" & sValvePriority
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI3Type.Name.ToString, cmbSI3Type.SelectedIndex)
            If Match <> 4 Then
                ConfigOut(1) = ";The next line sets the input control so that it will not go into sleep mode." & vbCrLf
                ConfigOut(2) = ":0101000000"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            Else
                ConfigOut(1) = ";The next line sets the input control so that it will sleep after 5 minutes." & vbCrLf
                ConfigOut(2) = ":0101000005"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            End If

            If bValveChosen = True Then
                Select Case iInputValveModel
                    Case 1
                        ConfigOut(1) = ";Configure valve model as E3F or E4F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 2
                        ConfigOut(1) = ";Configure valve model as UICS2 CAF Controller." & vbCrLf
                        ConfigOut(2) = ":0100AC0002"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 3
                        ConfigOut(1) = ";Valve E3F, E4F, E10F, or E11F - Auto Close/ Auto Open." & vbCrLf
                        ConfigOut(2) = ":0100AC0003"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 4
                        ConfigOut(1) = ";Configure valve model as E10F or E11F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case Else

                End Select
            End If

            ReDim ConfigOut(4)
            ConfigOut(1) = ";This sets the time." & vbCrLf
            ConfigOut(2) = fGetTime()
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            ConfigOut(1) = ";The next line sets the valve id." & vbCrLf
            sRecordData = fReturnByteString(Val(tbValveID.Text.ToString))
            sRecordData = Mid(sRecordData, 1, 2)
            ConfigOut(2) = ":0100A200" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            'Send close on stow commands.
            If bVC And bValveChosen = True Then
                If chkValveClose.Checked = True Then
                    ConfigOut(1) = ";Configure valve to close on stow setting on." & vbCrLf
                    ConfigOut(2) = ":0100AB0001"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                Else
                    ConfigOut(1) = ";Configure valve to close on stow setting off." & vbCrLf
                    ConfigOut(2) = ":0100AB0000"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                End If
            End If

            ReDim ConfigOut(4)
            'NOW DO GLOBAL FOR SECONDARY.
            If cmbSI3Comm.SelectedIndex <> 2 And cmbSI3Comm.SelectedIndex <> 3 Then 'Exception on ending command.
                ReDim ConfigOut(14)
                sRecordData = ""
                bGateway = &HFF

                ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC3SN.Text)), "###0") & vbCrLf
                ConfigOut(1) = ";SECONDARY INPUT CONTROL RADIO CONFIGURATION" & vbCrLf

                ' For gateway 00 or 01 for rf server set address A7.
                If cmbSI3Comm.SelectedIndex < 2 Then
                    bGateway = 1
                Else
                    bGateway = 0
                End If
                ConfigOut(2) = ";For a gateway 0x01 or 0x00 for not gateway to address 0xA7." & vbCrLf
                ConfigOut(3) = ":0100A7000" & Trim(Str(bGateway))
                ConfigOut(3) = ConfigOut(3) & fGetCRC(ConfigOut(3)) & vbCrLf
                ConfigOut(4) = ";Write the selected channel to address 0xA8." & vbCrLf
                ConfigOut(5) = ":0100A800" & ldChanID
                ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
                ConfigOut(6) = ";Write the selected system id to address 0xA9." & vbCrLf
                ConfigOut(7) = ":0100A900" & ldSysID
                ConfigOut(7) = ConfigOut(7) & fGetCRC(ConfigOut(7)) & vbCrLf
                ConfigOut(8) = ";For a RF server 0x01 or 0x02 for client to address 0xAA." & vbCrLf
                bGateway = 2
                ConfigOut(9) = ":0100AA000" & Trim$(Str(bGateway))
                ConfigOut(9) = ConfigOut(9) & fGetCRC(ConfigOut(9)) & vbCrLf
                ConfigOut(10) = ";End command" & vbCrLf
                ConfigOut(11) = ":00000001FF" & vbCrLf
                For iLoop = 1 To 11
                    Print(1, ConfigOut(iLoop))
                Next iLoop


            Else
                ReDim ConfigOut(2)
                ConfigOut(0) = ";End command" & vbCrLf
                ConfigOut(1) = ":00000001FF" & vbCrLf
                For iLoop = 0 To 1
                    Print(1, ConfigOut(iLoop))
                Next iLoop
            End If


        End If


        'configure Fourth secondary
        If chkPIOut.Checked = True And tbCurrSC4SN.Text.ToString <> "" Then
            ' The fourth secondary uses the same record order as the second and third, with the
            ' cmbSI4 controls, tbSI4SourceAddress and ValvePrioritySelIndex(4).
            ReDim ConfigOut(4)

            'Set up fourth secondary input.
            ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC4SN.Text)), "###0") & vbCrLf
            ConfigOut(1) = ";The next line configures the fourth secondary controller settings." & vbCrLf
            Match = fComboSelection(cmbSI4Type.Name.ToString, cmbSI4Type.SelectedIndex)
            sRecordData = Format(cmbSI4Comm.SelectedIndex, "00") & Format(Match, "00")
            ConfigOut(1) = ";The next line sets secondary to " & cmbSI4Type.Text.ToString.Trim & " and " & cmbSI4Comm.Text.ToString.Trim & vbCrLf
            ConfigOut(2) = ":0200A000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 0 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop
            ConfigOut(1) = ";The next line configures the unit as a secondary input control." & vbCrLf
            ConfigOut(2) = ":040FA4000002020" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            ConfigOut(3) = ":00000001FF" & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line configures the input control source address to " & tbSI4SourceAddress.Text.ToString.Trim & "." & vbCrLf
            ConfigOut(2) = ":010F8000" & tbSI4SourceAddress.Text.ToString.Trim
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI4Type.Name.ToString, cmbSI4Type.SelectedIndex)
            ConfigOut(1) = ";The next line configures the input control firmware for "
            If chkUseValvePriorities.Checked = True Then
                ConfigOut(1) = ConfigOut(1) & "E10F/E11F valve command priorities"
                ConfigOut(2) = ":0100AF000B"
            ElseIf Match = 6 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7300 joystick"
                ConfigOut(2) = ":0100AF0001"
            ElseIf Match = 5 Then
                ConfigOut(1) = ConfigOut(1) & "Ralneren 7100 joystick"
                ConfigOut(2) = ":0100AF0002"
            Else
                ConfigOut(1) = ConfigOut(1) & "general Melsarel Brass products"
                ConfigOut(2) = ":0100AF0000"
            End If
            ConfigOut(1) = ConfigOut(1) & "." & vbCrLf
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets horizontal and vertical button logic." & vbCrLf
            If chkS4ReverseH.Checked = True And chkS4ReverseV.Checked = True Then
                sRecordData = "03"
            ElseIf chkS4ReverseH.Checked = True And chkS4ReverseV.Checked = False Then
                sRecordData = "02"
            ElseIf chkS4ReverseH.Checked = False And chkS4ReverseV.Checked = True Then
                sRecordData = "01"
            Else
                sRecordData = "00"
            End If
            ConfigOut(2) = ":0100D000" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ConfigOut(1) = ";The next line sets the valve command priority." & vbCrLf
            If chkUseValvePriorities.Checked = True Then
                sValvePriority = "0" & Trim(Str(ValvePrioritySelIndex(4) + 1))
            Else
                sValvePriority = "04"
            End If
            ConfigOut(2) = ":0100D200" & sValvePriority
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            Match = fComboSelection(cmbSI4Type.Name.ToString, cmbSI4Type.SelectedIndex)
            If Match <> 4 Then
                ConfigOut(1) = ";The next line sets the input control so that it will not go into sleep mode." & vbCrLf
                ConfigOut(2) = ":0101000000"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            Else
                ConfigOut(1) = ";The next line sets the input control so that it will sleep after 5 minutes." & vbCrLf
                ConfigOut(2) = ":0101000005"
                ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                For iLoop = 1 To 2
                    Print(1, ConfigOut(iLoop))
                Next iLoop
                ReDim ConfigOut(4)
            End If

            If bValveChosen = True Then
                Select Case iInputValveModel
                    Case 1
                        ConfigOut(1) = ";Configure valve model as E3F or E4F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 2
                        ConfigOut(1) = ";Configure valve model as UICS2 CAF Controller." & vbCrLf
                        ConfigOut(2) = ":0100AC0002"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 3
                        ConfigOut(1) = ";Valve E3F, E4F, E10F, or E11F - Auto Close/ Auto Open." & vbCrLf
                        ConfigOut(2) = ":0100AC0003"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case 4
                        ConfigOut(1) = ";Configure valve model as E10F or E11F." & vbCrLf
                        ConfigOut(2) = ":0100AC0001"
                        ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                        For iLoop = 1 To 2
                            Print(1, ConfigOut(iLoop))
                        Next iLoop
                    Case Else

                End Select
            End If

            ReDim ConfigOut(4)
            ConfigOut(1) = ";This sets the time." & vbCrLf
            ConfigOut(2) = fGetTime()
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            ConfigOut(1) = ";The next line sets the valve id." & vbCrLf
            sRecordData = fReturnByteString(Val(tbValveID.Text.ToString))
            sRecordData = Mid(sRecordData, 1, 2)
            ConfigOut(2) = ":0100A200" & sRecordData
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            For iLoop = 1 To 2
                Print(1, ConfigOut(iLoop))
            Next iLoop

            ReDim ConfigOut(4)
            'Send close on stow commands.
            If bVC And bValveChosen = True Then
                If chkValveClose.Checked = True Then
                    ConfigOut(1) = ";Configure valve to close on stow setting on." & vbCrLf
                    ConfigOut(2) = ":0100AB0001"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                Else
                    ConfigOut(1) = ";Configure valve to close on stow setting off." & vbCrLf
                    ConfigOut(2) = ":0100AB0000"
                    ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
                    For iLoop = 1 To 2
                        Print(1, ConfigOut(iLoop))
                    Next iLoop
                End If
            End If

            ReDim ConfigOut(4)
            'NOW DO GLOBAL FOR SECONDARY.
            If cmbSI4Comm.SelectedIndex <> 2 And cmbSI4Comm.SelectedIndex <> 3 Then 'Exception on ending command.
                ReDim ConfigOut(14)
                sRecordData = ""
                bGateway = &HFF

                ConfigOut(0) = "#IC_" & Format(CInt(Val(tbCurrSC4SN.Text)), "###0") & vbCrLf
                ConfigOut(1) = ";SECONDARY INPUT CONTROL RADIO CONFIGURATION" & vbCrLf

                ' For gateway 00 or 01 for rf server set address A7.
                If cmbSI4Comm.SelectedIndex < 2 Then
                    bGateway = 1
                Else
                    bGateway = 0
                End If
                ConfigOut(2) = ";For a gateway 0x01 or 0x00 for not gateway to address 0xA7." & vbCrLf
                ConfigOut(3) = ":0100A7000" & Trim(Str(bGateway))
                ConfigOut(3) = ConfigOut(3) & fGetCRC(ConfigOut(3)) & vbCrLf
                ConfigOut(4) = ";Write the selected channel to address 0xA8." & vbCrLf
                ConfigOut(5) = ":0100A800" & ldChanID
                ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
                ConfigOut(6) = ";Write the selected system id to address 0xA9." & vbCrLf
                ConfigOut(7) = ":0100A900" & ldSysID
                ConfigOut(7) = ConfigOut(7) & fGetCRC(ConfigOut(7)) & vbCrLf
                ConfigOut(8) = ";For a RF server 0x01 or 0x02 for client to address 0xAA." & vbCrLf
                bGateway = 2
                ConfigOut(9) = ":0100AA000" & Trim$(Str(bGateway))
                ConfigOut(9) = ConfigOut(9) & fGetCRC(ConfigOut(9)) & vbCrLf
                ConfigOut(10) = ";End command" & vbCrLf
                ConfigOut(11) = ":00000001FF" & vbCrLf
                For iLoop = 1 To 11
                    Print(1, ConfigOut(iLoop))
                Next iLoop


            Else
                ReDim ConfigOut(2)
                ConfigOut(0) = ";End command" & vbCrLf
                ConfigOut(1) = ":00000001FF" & vbCrLf
                For iLoop = 0 To 1
                    Print(1, ConfigOut(iLoop))
                Next iLoop
            End If

        End If

        'CONFIGURE THE POSITION DISPLAY.
        If tbCurrPDSN.Text.ToString <> "" And tbGN.Visible = True And chkPDOut.Checked = True Then
            ' The position display section needs its serial, a visible tbGN and chkPDOut, so it is
            ' skipped entirely when tbGN is hidden. It holds two group records, at 0x03A4 and
            ' 0x0FA4, both with 05 as the second data byte.
            ReDim ConfigOut(7)

            ConfigOut(0) = "#PD_" & Format(CInt(Val(tbCurrPDSN.Text)), "###0") & vbCrLf
            ConfigOut(1) = ";The next line configures the position display." & vbCrLf
            ' Example: group 2 gives data '00050201' on both group lines.
            ConfigOut(2) = ":0403A4000005020" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
            ConfigOut(2) = ConfigOut(2) & fGetCRC(ConfigOut(2)) & vbCrLf
            ConfigOut(3) = ":040FA4000005020" & Hex(Trim$(Str(Val(tbGN.Text.ToString) - 1)))
            ConfigOut(3) = ConfigOut(3) & fGetCRC(ConfigOut(3)) & vbCrLf
            ' The 32 bytes at 0x0F80 and 0x0F90 form a list headed by the chosen source address.
            ' For C1 the list runs from C1 through DF and ends with FF. For any other address,
            ' such as C5, that address fills the first byte and the run C1 through DF follows,
            ' shifted by one, so C5 appears twice. The typed address must be two hex characters to
            ' keep the 16-byte count true.
            If tbPosDSourceAddress.Text.ToString.Trim = "C1" Then
                ConfigOut(4) = ";The next line configures the position display source address." & vbCrLf
                ConfigOut(5) = ":100F8000C1C2C3C4C5C6C7C8C9CACBCCCDCECFD0"
                ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
                ConfigOut(6) = ":100F9000D1D2D3D4D5D6D7D8D9DADBDCDDDEDFFF"
                ConfigOut(6) = ConfigOut(6) & fGetCRC(ConfigOut(6)) & vbCrLf
            Else
                ConfigOut(4) = ";The next line configures the position display source address." & vbCrLf
                ConfigOut(5) = ":100F8000" & tbPosDSourceAddress.Text.ToString.Trim & "C1C2C3C4C5C6C7C8C9CACBCCCDCECF"
                ConfigOut(5) = ConfigOut(5) & fGetCRC(ConfigOut(5)) & vbCrLf
                ConfigOut(6) = ":100F9000D0D1D2D3D4D5D6D7D8D9DADBDCDDDEDF"
                ConfigOut(6) = ConfigOut(6) & fGetCRC(ConfigOut(6)) & vbCrLf
            End If
            ' The display section's array holds exactly eight lines, from header through end
            ' record, printed in one pass from element 0.
            ConfigOut(7) = ":00000001FF" & vbCrLf
            For iLoop = 0 To 7
                Print(1, ConfigOut(iLoop))
            Next iLoop
        End If

        ' Closing file 1 flushes config.hex. The save popup and success message appear only after
        ' every selected section was written, and fSetButtonColors is then called.
        FileClose(1)
        pnlSavePopup.Visible = True

        MsgBox("The configuration file, CONFIG.HEX, was written to the USB drive." & vbCrLf & "You can now use the USB to configure your EXM system.", MsgBoxStyle.OkOnly, "Success")

        fSetButtonColors()

        ' Exit Sub keeps the success path from running into the error handler below.
        Exit Sub

ErrHandler3:
        ' On Error Resume Next lets the cleanup continue even if a close fails, and both file
        ' numbers 1 and 2 are closed. Whatever was printed before the error stays in config.hex,
        ' because nothing here deletes the file. The save button turns DimGray with white text,
        ' and the popup is hidden.
        On Error Resume Next
        FileClose(1)
        FileClose(2)
        ConfigOut = Nothing
        btnSave.BackColor = Color.DimGray
        btnSave.ForeColor = Color.White
        MsgBox("An error occurred while saving configuration information." & vbCrLf & "Check that the drive you chose is not read-only.", MsgBoxStyle.Exclamation, "Error Writing to USB")
        pnlSavePopup.Visible = False
    End Sub
#End Region 'EVENTS
End Class
