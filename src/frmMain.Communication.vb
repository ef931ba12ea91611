' Handles the form's communication settings for one PI unit and four SI units, plus the
' serial-number, group-number, valve-ID and save-path fields. Key filters hold the numeric text
' boxes to digits, and their TextChanged handlers range-check what remains. Every checkbox and
' type-combobox handler ends in fSetCommunication, passing 0 for PI or 1 to 4 for SI1 to SI4. That
' routine first enables or forces each unit's checkboxes from its type code and serial number,
' then turns the named unit's RF, CAN and terminated checkboxes into a comm combobox index. It
' keeps the previous type codes in iLastPI and iLastSI1 to iLastSI4, and does nothing while
' bInFormLoad is True.
Option Explicit On
Option Infer Off

Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Controls On Change Events"
    ''' <summary>
    ''' Lets only the digits 0 to 9 and Backspace (Asc 8) through. Any other key has its KeyChar
    ''' replaced with Chr(0), so nothing is typed. Text pasted into the box does not pass through
    ''' this filter, which is why TextChanged repeats the range check.
    ''' </summary>
    Private Sub tbCurrSC4SN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCurrSC4SN.KeyPress
        ' InStr returns 0 when the character is not in the digit list. The And here does not
        ' short-circuit, so both tests always run, which is harmless with these operands.
        If (InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8) Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    Private Sub tbCurrSC4SN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCurrSC4SN.TextChanged
        ' The SI4 communication settings are recomputed before the range check, because a zero or
        ' empty serial number disables the SI4 controls inside fSetCommunication.
        Call fSetCommunication(4)
        ' Typing a seventh digit, for example 1234567, makes Val exceed 999999. The text is then
        ' cleared, which raises TextChanged again with empty text, so fSetCommunication(4) runs a
        ' second time with a serial of 0.
        If Val(tbCurrSC4SN.Text.ToString) > 999999 Then
            tbCurrSC4SN.Text = ""
            MsgBox("The serial number can not exceed 999999.")
        End If
        ' Runs on every text change, including the nested call made when the text is cleared
        ' above.
        RefreshValvePriorities()
    End Sub

    Private Sub tbGN_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGN.DoubleClick
        tbGN.SelectAll()
    End Sub
    Private Sub tbGN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbGN.KeyPress
        ' Unlike the serial-number filters, 0 is excluded, so only group numbers 1 to 9 can be
        ' typed. Backspace is still allowed, so the box can become empty.
        If (InStr("123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub tbGN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGN.TextChanged
        ' Val returns 0 for empty or non-numeric text, and that sends control to the Else branch
        ' below.
        If Val(tbGN.Text.ToString) > 0 Then
            ' The monitor source address is 79 plus the group number, so group 1 gives 80 and
            ' group 3 gives 82. Str puts a leading space before positive numbers, and Trim removes
            ' it. Multi-digit text such as 12 gives 91.
            tbMonitorSourceAddress.Text = Trim(Str(79 + Val(tbGN.Text.ToString)))
            ' The notice is skipped for group 1. When the valve model is anything other than "No
            ' Valve", a second paragraph about the valve number is appended.
            If tbGN.Text.ToString <> "1" Then
                MsgBox("The monitor source address was changed to '" & tbMonitorSourceAddress.Text.ToString & "' for the new group number." &
                   IIf(cmbValveModel.Text.ToString <> "No Valve", vbCrLf & vbCrLf & _
                       "If you have two valves on the same CAN bus.  The valve number must be changed to a number other than 0 for the new group.", ""), MsgBoxStyle.Information)
            End If
        Else
            ' Only an empty box draws a prompt. Other text that Val reads as 0 leaves the form
            ' unchanged without any message.
            If tbGN.Text.ToString = "" Then
                MsgBox("Please fill in a group number between 1 and 9", MsgBoxStyle.Exclamation)
            Else
                Exit Sub
            End If
        End If
    End Sub
    Private Sub tbCurrPDSN_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCurrPDSN.DoubleClick
        ' Double-clicking selects the whole serial number so it can be overtyped.
        tbCurrPDSN.SelectAll()
    End Sub
    Private Sub tbCurrPDSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCurrPDSN.KeyPress
        ' Same digit-and-Backspace filter as the SC4 serial-number box.
        If (InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub tbCurrpdSN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCurrPDSN.TextChanged
        ' Same 999999 limit as the SC4 serial number, but this handler does not recompute any
        ' communication settings or valve priorities.
        If Val(tbCurrPDSN.Text.ToString) > 999999 Then
            tbCurrPDSN.Text = ""
            MsgBox("The serial number can not exceed 999999.")
        End If
    End Sub

    Private Sub tbValveID_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tbCurrPCSN.SelectAll()
    End Sub
    Private Sub tbValveID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbValveID.KeyPress
        ' Same digit-and-Backspace filter as the serial-number boxes. The 0 to 15 range is
        ' enforced in tbValveID_TextChanged.
        If (InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Returns the current timestamp as one text line. Today supplies the date part and Now
    ''' supplies the time-of-day part.
    ''' </summary>
    Private Function fGetTime() As String
        Dim sTimeString As String

        ' Gives one line: a "%" followed by a four-digit year, then two-digit month, day, hour,
        ' minute and second, ending with CRLF.
        sTimeString = "%" & Format(Today.Year, "0000") & "/" & Format(Today.Month, "00") & "/" & _
        Format(Today.Day, "00") & " " & Format(Now.Hour, "00") & ":" & _
        Format(Now.Minute, "00") & ":" & _
        Format(Now.Second, "00") & vbCrLf

        Return sTimeString
    End Function
    Private Sub tbValveID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbValveID.TextChanged
        Dim iVID As Integer

        ' TryParse leaves iVID at 0 when the text cannot be parsed, and the check below relies on
        ' that.
        Integer.TryParse(tbValveID.Text.ToString, iVID)
        ' The string comparison rejects anything that does not round-trip through Integer.
        ' Examples are "05", empty text and a number past the Integer range: TryParse gives 0 for
        ' the last two, and "0" differs from their text. Such input is reset to "0". Setting "0"
        ' raises TextChanged again, but "0" passes, so the reset does not loop.
        If iVID > 15 Or iVID < 0 Or iVID.ToString <> tbValveID.Text.ToString Then
            tbValveID.Text = "0"
            ' The message is shown after the text has already been reset, so the box reads "0"
            ' while the message is displayed.
            MsgBox("The Valve ID must be between 0 and 15.")
        End If
    End Sub
#End Region

#Region "Communication Checkboxes and Comm combobox control"
#Region "Communication Checkboxes"
    ''' <summary>
    ''' The terminated checkbox is visible only while CAN is checked. This matches the mapping in
    ''' fSetCommunication, which reads the terminated state only when CAN is checked.
    ''' </summary>
    Private Sub chkPICAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPICAN.CheckedChanged
        ' This is a CheckedChanged handler, so it also runs when fSetCommunication changes
        ' chkPICAN.Checked to a new value. In that case fSetCommunication is re-entered from
        ' inside itself.
        If chkPICAN.Checked = True Then
            chkPIterminated.Visible = True
        Else
            chkPIterminated.Visible = False
        End If
        If chkPIRF.Checked = True And chkPICAN.Checked = True Then
            ' Warns each time the unit ends up with both RF and CAN checked, whether that state
            ' was reached through RF or through CAN.
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(0)

    End Sub

    ''' <summary>
    ''' For PI, termination uses CheckedChanged, so changes to Checked made in code also reach here.
    ''' The SI terminated boxes below use Click, which fires only on user clicks.
    ''' </summary>
    Private Sub chkPIterminated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPIterminated.CheckedChanged
        Call fSetCommunication(0)
    End Sub
    Private Sub chksi1Terminated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI1Terminated.Click
        ' Click fires after the checkbox has toggled, so fSetCommunication sees the new terminated
        ' state.
        Call fSetCommunication(1)
    End Sub

    Private Sub chksi2Terminated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI2Terminated.Click
        Call fSetCommunication(2)
    End Sub

    Private Sub chksi3Terminated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI3Terminated.Click
        Call fSetCommunication(3)
    End Sub

    Private Sub chksi4Terminated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI4Terminated.Click
        Call fSetCommunication(4)
    End Sub

    Private Sub chksi1RF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI1RF.Click
        ' Checked already holds the new state when Click fires. The OEM warning appears only when
        ' the box is being checked and the SI1 type text contains "OEM".
        If chkSI1RF.Checked = True And cmbSI1Type.Text.ToString.Contains("OEM") Then MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
        ' This is the same RF-plus-CAN gateway warning that the CAN handler shows, raised here
        ' from the RF side.
        If chkSI1RF.Checked = True And chkSI1CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(1)
    End Sub

    Private Sub chkSI1CAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSI1CAN.CheckedChanged
        ' This is the SI1 counterpart of chkPICAN_CheckedChanged. Programmatic changes to
        ' chkSI1CAN.Checked in fSetCommunication also trigger it.
        If chkSI1CAN.Checked = True Then
            chkSI1Terminated.Visible = True
        Else
            chkSI1Terminated.Visible = False
        End If
        If chkSI1RF.Checked = True And chkSI1CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(1)

    End Sub

    Private Sub chksi2RF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI2RF.Click
        ' Same OEM and gateway warnings as SI1, applied to the SI2 controls.
        If chkSI2RF.Checked = True And cmbSI2Type.Text.ToString.Contains("OEM") Then MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
        If chkSI2RF.Checked = True And chkSI2CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(2)

    End Sub

    Private Sub chkSI2CAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSI2CAN.CheckedChanged
        ' Shows the SI2 terminated box only while CAN is checked, then recomputes SI2.
        If chkSI2CAN.Checked = True Then
            chkSI2Terminated.Visible = True
        Else
            chkSI2Terminated.Visible = False
        End If
        If chkSI2RF.Checked = True And chkSI2CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(2)
    End Sub

    Private Sub chksi3RF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI3RF.Click
        ' Same OEM and gateway warnings as SI1, applied to the SI3 controls.
        If chkSI3RF.Checked = True And cmbSI3Type.Text.ToString.Contains("OEM") Then MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
        If chkSI3RF.Checked = True And chkSI3CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(3)
    End Sub

    Private Sub chkSI3CAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSI3CAN.CheckedChanged
        ' Shows the SI3 terminated box only while CAN is checked, then recomputes SI3.
        If chkSI3CAN.Checked = True Then
            chkSI3Terminated.Visible = True
        Else
            chkSI3Terminated.Visible = False
        End If
        If chkSI3RF.Checked = True And chkSI3CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(3)

    End Sub

    Private Sub chksi4RF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSI4RF.Click
        ' Same OEM and gateway warnings as SI1, applied to the SI4 controls.
        If chkSI4RF.Checked = True And cmbSI4Type.Text.ToString.Contains("OEM") Then MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
        If chkSI4RF.Checked = True And chkSI4CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(4)
    End Sub

    Private Sub chkSI4CAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSI4CAN.CheckedChanged
        ' Shows the SI4 terminated box only while CAN is checked, then recomputes SI4.
        If chkSI4CAN.Checked = True Then
            chkSI4Terminated.Visible = True
        Else
            chkSI4Terminated.Visible = False
        End If
        If chkSI4RF.Checked = True And chkSI4CAN.Checked = True Then
            MsgBox(RFGatewayMsg, MsgBoxStyle.Exclamation, "RF Gateway Information")
        End If
        Call fSetCommunication(4)

    End Sub
#End Region

#Region "Communication Combobox"
    ''' <summary>
    ''' iControl names the unit whose comm combobox is rewritten: 0 is PI and 1 to 4 are SI1 to SI4.
    ''' Any other value still updates every unit's checkboxes but rewrites no comm combobox. All
    ''' five units' checkbox states are refreshed on every call, whichever unit triggered it.
    ''' </summary>
    Sub fSetCommunication(ByVal iControl As Integer)
        Dim iTemp As Integer

        ' Skipped while the form is loading, so handlers that fire as controls are first filled do
        ' not force any checkbox states.
        If bInFormLoad = False Then
            ' iTemp is the code fComboSelection returns for the combobox name and its selected
            ' index. The branches below treat codes 4, 5 and 6 specially.
            iTemp = fComboSelection(cmbPIType.Name.ToString, cmbPIType.SelectedIndex)
            ' Codes 5 and 6 force CAN on and turn RF and both reverse options off and lock them.
            ' This branch does not look at the serial number, and for PI it leaves the terminated
            ' checkbox's value unchanged.
            If iTemp = 5 Or iTemp = 6 Then
                chkPIterminated.Enabled = True
                chkPIRF.Checked = False
                chkPIRF.Enabled = False
                chkPICAN.Checked = True
                chkPICAN.Enabled = True
                chkPIReverseH.Checked = False
                chkPIReverseH.Enabled = False
                chkPIReverseV.Checked = False
                chkPIReverseV.Enabled = False
            Else
                ' A serial of 0, including empty text, only disables the type combo and the
                ' checkboxes. Their Checked values are left as they were.
                If Val(tbCurrPCSN.Text) = 0 Then
                    cmbPIType.Enabled = False
                    chkPICAN.Enabled = False
                    chkPIRF.Enabled = False
                    chkPIterminated.Enabled = False
                    chkPIReverseH.Enabled = False
                    chkPIReverseV.Enabled = False
                Else
                    cmbPIType.Enabled = True
                    chkPIRF.Enabled = True
                    ' Code 4 means RF only: CAN is cleared and locked, and termination is locked
                    ' with it.
                    If iTemp = 4 Then
                        chkPICAN.Checked = False
                        chkPIRF.Checked = True
                        chkPICAN.Enabled = False
                        chkPIterminated.Enabled = False
                    Else
                        chkPICAN.Enabled = True
                        chkPIterminated.Enabled = True
                        ' Coming back from code 4 restores CAN. For PI termination is switched on,
                        ' whereas the SI units below switch it off. For example, if iLastPI is 4
                        ' and code 1 is chosen, RF, CAN and terminated become False, True and
                        ' True.
                        If iLastPI = 4 Then
                            chkPIRF.Checked = False
                            chkPICAN.Checked = True
                            chkPIterminated.Checked = True
                        End If
                    End If
                    chkPIReverseH.Enabled = True
                    chkPIReverseV.Enabled = True
                End If
                ' For PI, the last code is stored whether or not the serial number is zero. It is
                ' not stored for codes 5 and 6.
                iLastPI = iTemp
            End If

            iTemp = fComboSelection(cmbSI1Type.Name.ToString, cmbSI1Type.SelectedIndex)
            ' The SI branches follow the PI pattern, except that codes 5 and 6 also clear
            ' termination.
            If iTemp = 5 Or iTemp = 6 Then
                chkSI1Terminated.Checked = False
                chkSI1Terminated.Enabled = True
                chkSI1RF.Checked = False
                chkSI1RF.Enabled = False
                chkSI1CAN.Checked = True
                chkSI1CAN.Enabled = True
                chkS1ReverseH.Checked = False
                chkS1ReverseH.Enabled = False
                chkS1ReverseV.Checked = False
                chkS1ReverseV.Enabled = False
            ElseIf Val(tbCurrSC1SN.Text) = 0 Then
                cmbSI1Type.Enabled = False
                chkSI1CAN.Enabled = False
                chkSI1RF.Enabled = False
                chkSI1Terminated.Enabled = False
                chkS1ReverseH.Enabled = False
                chkS1ReverseV.Enabled = False
            Else
                cmbSI1Type.Enabled = True
                chkSI1RF.Enabled = True
                If iTemp = 4 Then
                    chkSI1CAN.Checked = False
                    chkSI1RF.Checked = True
                    chkSI1CAN.Enabled = False
                    chkSI1Terminated.Enabled = False
                Else
                    chkSI1CAN.Enabled = True
                    chkSI1Terminated.Enabled = True
                    ' Only a change away from code 4 restores CAN. Without this check, every
                    ' recompute would overwrite the user's RF and CAN choices.
                    If iLastSI1 = 4 Then
                        chkSI1RF.Checked = False
                        chkSI1CAN.Checked = True
                        chkSI1Terminated.Checked = False
                    End If
                End If
                chkS1ReverseH.Enabled = True
                chkS1ReverseV.Enabled = True
                ' Updated only when the serial is nonzero and the code is not 5 or 6. That is the
                ' only way the code-4 restore above can run again later.
                iLastSI1 = iTemp
            End If

            iTemp = fComboSelection(cmbSI2Type.Name.ToString, cmbSI2Type.SelectedIndex)
            ' Same rules as SI1, applied to the SI2 controls and iLastSI2.
            If iTemp = 5 Or iTemp = 6 Then
                chkSI2Terminated.Checked = False
                chkSI2Terminated.Enabled = True
                chkSI2RF.Checked = False
                chkSI2RF.Enabled = False
                chkSI2CAN.Checked = True
                chkSI2CAN.Enabled = True
                chkS2ReverseH.Checked = False
                chkS2ReverseH.Enabled = False
                chkS2ReverseV.Checked = False
                chkS2ReverseV.Enabled = False
            ElseIf Val(tbCurrSC2SN.Text) = 0 Then
                cmbSI2Type.Enabled = False
                chkSI2CAN.Enabled = False
                chkSI2RF.Enabled = False
                chkSI2Terminated.Enabled = False
                chkS2ReverseH.Enabled = False
                chkS2ReverseV.Enabled = False
            Else
                cmbSI2Type.Enabled = True
                chkSI2RF.Enabled = True
                If iTemp = 4 Then
                    chkSI2CAN.Checked = False
                    chkSI2RF.Checked = True
                    chkSI2CAN.Enabled = False
                    chkSI2Terminated.Enabled = False
                Else
                    chkSI2CAN.Enabled = True
                    chkSI2Terminated.Enabled = True
                    If iLastSI2 = 4 Then
                        chkSI2RF.Checked = False
                        chkSI2CAN.Checked = True
                        chkSI2Terminated.Checked = False
                    End If
                End If
                chkS2ReverseH.Enabled = True
                chkS2ReverseV.Enabled = True
                iLastSI2 = iTemp
            End If

            iTemp = fComboSelection(cmbSI3Type.Name.ToString, cmbSI3Type.SelectedIndex)
            ' Same rules as SI1, applied to the SI3 controls and iLastSI3.
            If iTemp = 5 Or iTemp = 6 Then
                chkSI3Terminated.Checked = False
                chkSI3Terminated.Enabled = True
                chkSI3RF.Checked = False
                chkSI3RF.Enabled = False
                chkSI3CAN.Checked = True
                chkSI3CAN.Enabled = True
                chkS3ReverseH.Checked = False
                chkS3ReverseH.Enabled = False
                chkS3ReverseV.Checked = False
                chkS3ReverseV.Enabled = False
            ElseIf Val(tbCurrSC3SN.Text) = 0 Then
                cmbSI3Type.Enabled = False
                chkSI3CAN.Enabled = False
                chkSI3RF.Enabled = False
                chkSI3Terminated.Enabled = False
                chkS3ReverseH.Enabled = False
                chkS3ReverseV.Enabled = False
            Else
                cmbSI3Type.Enabled = True
                chkSI3RF.Enabled = True
                If iTemp = 4 Then
                    chkSI3CAN.Checked = False
                    chkSI3RF.Checked = True
                    chkSI3CAN.Enabled = False
                    chkSI3Terminated.Enabled = False
                Else
                    chkSI3CAN.Enabled = True
                    chkSI3Terminated.Enabled = True
                    If iLastSI3 = 4 Then
                        chkSI3RF.Checked = False
                        chkSI3CAN.Checked = True
                        chkSI3Terminated.Checked = False
                    End If
                End If
                chkS3ReverseH.Enabled = True
                chkS3ReverseV.Enabled = True
                iLastSI3 = iTemp
            End If

            iTemp = fComboSelection(cmbSI4Type.Name.ToString, cmbSI4Type.SelectedIndex)
            ' Same rules as SI1, applied to the SI4 controls and iLastSI4.
            If iTemp = 5 Or iTemp = 6 Then
                chkSI4Terminated.Checked = False
                chkSI4Terminated.Enabled = True
                chkSI4RF.Checked = False
                chkSI4RF.Enabled = False
                chkSI4CAN.Checked = True
                chkSI4CAN.Enabled = True
                chkS4ReverseH.Checked = False
                chkS4ReverseH.Enabled = False
                chkS4ReverseV.Checked = False
                chkS4ReverseV.Enabled = False
            ElseIf Val(tbCurrSC4SN.Text) = 0 Then
                cmbSI4Type.Enabled = False
                chkSI4CAN.Enabled = False
                chkSI4RF.Enabled = False
                chkSI4Terminated.Enabled = False
                chkS4ReverseH.Enabled = False
                chkS4ReverseV.Enabled = False
            Else
                cmbSI4Type.Enabled = True
                chkSI4RF.Enabled = True
                If iTemp = 4 Then
                    chkSI4CAN.Checked = False
                    chkSI4RF.Checked = True
                    chkSI4CAN.Enabled = False
                    chkSI4Terminated.Enabled = False
                Else
                    chkSI4CAN.Enabled = True
                    chkSI4Terminated.Enabled = True
                    If iLastSI4 = 4 Then
                        chkSI4RF.Checked = False
                        chkSI4CAN.Checked = True
                        chkSI4Terminated.Checked = False
                    End If
                End If
                chkS4ReverseH.Enabled = True
                chkS4ReverseV.Enabled = True
                iLastSI4 = iTemp
            End If

            ' The comm indices are mapped the same way for every unit. RF with CAN gives 0, or 1
            ' when terminated. CAN alone gives 2, or 3 when terminated. RF alone gives 4. Neither
            ' gives -1, which clears the selection. For example, CAN checked, RF unchecked and
            ' terminated checked selects index 3.
            Select Case iControl
                Case 0
                    ' Termination is read only in the branches where CAN is checked, so a hidden
                    ' terminated box never affects the result.
                    If chkPIRF.Checked = True And chkPICAN.Checked = True Then
                        If chkPIterminated.Checked = True Then
                            cmbPIComm.SelectedIndex = 1
                        Else
                            cmbPIComm.SelectedIndex = 0
                        End If
                    ElseIf chkPIRF.Checked = False And chkPICAN.Checked = True Then
                        If chkPIterminated.Checked = True Then
                            cmbPIComm.SelectedIndex = 3
                        Else
                            cmbPIComm.SelectedIndex = 2
                        End If
                    ElseIf chkPIRF.Checked = True And chkPICAN.Checked = False Then
                        cmbPIComm.SelectedIndex = 4
                    Else
                        cmbPIComm.SelectedIndex = -1
                    End If
                Case 1
                    If chkSI1RF.Checked = True And chkSI1CAN.Checked = True Then
                        If chkSI1Terminated.Checked = True Then
                            cmbSI1Comm.SelectedIndex = 1
                        Else
                            cmbSI1Comm.SelectedIndex = 0
                        End If
                    ElseIf chkSI1RF.Checked = False And chkSI1CAN.Checked = True Then
                        If chkSI1Terminated.Checked = True Then
                            cmbSI1Comm.SelectedIndex = 3
                        Else
                            cmbSI1Comm.SelectedIndex = 2
                        End If
                    ElseIf chkSI1RF.Checked = True And chkSI1CAN.Checked = False Then
                        cmbSI1Comm.SelectedIndex = 4
                    Else
                        cmbSI1Comm.SelectedIndex = -1
                    End If
                Case 2
                    If chkSI2RF.Checked = True And chkSI2CAN.Checked = True Then
                        If chkSI2Terminated.Checked = True Then
                            cmbSI2Comm.SelectedIndex = 1
                        Else
                            cmbSI2Comm.SelectedIndex = 0
                        End If
                    ElseIf chkSI2RF.Checked = False And chkSI2CAN.Checked = True Then
                        If chkSI2Terminated.Checked = True Then
                            cmbSI2Comm.SelectedIndex = 3
                        Else
                            cmbSI2Comm.SelectedIndex = 2
                        End If
                    ElseIf chkSI2RF.Checked = True And chkSI2CAN.Checked = False Then
                        cmbSI2Comm.SelectedIndex = 4
                    Else
                        cmbSI2Comm.SelectedIndex = -1
                    End If
                Case 3
                    If chkSI3RF.Checked = True And chkSI3CAN.Checked = True Then
                        If chkSI3Terminated.Checked = True Then
                            cmbSI3Comm.SelectedIndex = 1
                        Else
                            cmbSI3Comm.SelectedIndex = 0
                        End If
                    ElseIf chkSI3RF.Checked = False And chkSI3CAN.Checked = True Then
                        If chkSI3Terminated.Checked = True Then
                            cmbSI3Comm.SelectedIndex = 3
                        Else
                            cmbSI3Comm.SelectedIndex = 2
                        End If
                    ElseIf chkSI3RF.Checked = True And chkSI3CAN.Checked = False Then
                        cmbSI3Comm.SelectedIndex = 4
                    Else
                        cmbSI3Comm.SelectedIndex = -1
                    End If
                Case 4
                    If chkSI4RF.Checked = True And chkSI4CAN.Checked = True Then
                        If chkSI4Terminated.Checked = True Then
                            cmbSI4Comm.SelectedIndex = 1
                        Else
                            cmbSI4Comm.SelectedIndex = 0
                        End If
                    ElseIf chkSI4RF.Checked = False And chkSI4CAN.Checked = True Then
                        If chkSI4Terminated.Checked = True Then
                            cmbSI4Comm.SelectedIndex = 3
                        Else
                            cmbSI4Comm.SelectedIndex = 2
                        End If
                    ElseIf chkSI4RF.Checked = True And chkSI4CAN.Checked = False Then
                        cmbSI4Comm.SelectedIndex = 4
                    Else
                        cmbSI4Comm.SelectedIndex = -1
                    End If
            End Select


        End If

    End Sub
#End Region
#End Region
    Private Sub cmbPIType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPIType.SelectedIndexChanged
        ' Tag holds the type text from the previous selection. It starts as Nothing, so it is set
        ' to empty before ToString is called on it.
        If IsNothing(cmbPIType.Tag) = True Then cmbPIType.Tag = ""
        ' Warns only on a change from a non-OEM type to an OEM type while RF is checked, so
        ' staying on an OEM type does not repeat the message.
        If cmbPIType.Tag.ToString.Contains("OEM") = False And cmbPIType.Text.ToString.Contains("OEM") = True Then
            If chkPIRF.Checked = True Then MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
        End If
        ' Tag is updated after the comparison above, so the next change is compared with this
        ' selection.
        cmbPIType.Tag = cmbPIType.Text.ToString
        ' The new type code is applied through fSetCommunication, which also rewrites the PI comm
        ' combobox.
        Call fSetCommunication(0)
    End Sub

    Private Sub cmbSI1Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSI1Type.SelectedIndexChanged
        ' Same Tag-based OEM warning as the PI type combo, for SI1.
        If IsNothing(cmbSI1Type.Tag) = True Then cmbSI1Type.Tag = ""
        If cmbSI1Type.Tag.ToString.Contains("OEM") = False And cmbSI1Type.Text.ToString.Contains("OEM") = True Then
            If chkSI1RF.Checked = True Then
                MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
            End If
        End If
        cmbSI1Type.Tag = cmbSI1Type.Text.ToString
        Call fSetCommunication(1)
    End Sub

    Private Sub cmbSI2Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSI2Type.SelectedIndexChanged
        ' Same Tag-based OEM warning as the PI type combo, for SI2.
        If IsNothing(cmbSI2Type.Tag) = True Then cmbSI2Type.Tag = ""
        If cmbSI2Type.Tag.ToString.Contains("OEM") = False And cmbSI2Type.Text.ToString.Contains("OEM") = True Then
            If chkSI2RF.Checked = True Then
                MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
            End If
        End If
        cmbSI2Type.Tag = cmbSI2Type.Text.ToString
        Call fSetCommunication(2)
    End Sub

    Private Sub cmbSI3Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSI3Type.SelectedIndexChanged
        ' Same Tag-based OEM warning as the PI type combo, for SI3.
        If IsNothing(cmbSI3Type.Tag) = True Then cmbSI3Type.Tag = ""
        If cmbSI3Type.Tag.ToString.Contains("OEM") = False And cmbSI3Type.Text.ToString.Contains("OEM") = True Then
            If chkSI3RF.Checked = True Then
                MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
            End If
        End If
        cmbSI3Type.Tag = cmbSI3Type.Text.ToString
        Call fSetCommunication(3)
    End Sub

    Private Sub cmbSI4Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSI4Type.SelectedIndexChanged
        ' Same Tag-based OEM warning as the PI type combo, for SI4.
        If IsNothing(cmbSI4Type.Tag) = True Then cmbSI4Type.Tag = ""
        If cmbSI4Type.Tag.ToString.Contains("OEM") = False And cmbSI4Type.Text.ToString.Contains("OEM") = True Then
            If chkSI4RF.Checked = True Then
                MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
            End If

        End If
        cmbSI4Type.Tag = cmbSI4Type.Text.ToString
        Call fSetCommunication(4)

    End Sub
    ''' <summary>
    ''' Lets the user pick the save folder and always stores it with a trailing backslash, for
    ''' example D:\Logs becomes D:\Logs\.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Dim fBrowse As New FolderBrowserDialog()

        fBrowse.ShowNewFolderButton = True

        ' The dialog opens at the current save path when one is set.
        If tbPathForSave.Text.ToString <> "" Then fBrowse.SelectedPath = tbPathForSave.Text.ToString

        If DialogResult.OK = fBrowse.ShowDialog Then
            Try
                If fBrowse.SelectedPath IsNot Nothing Then
                    tbPathForSave.Text = fBrowse.SelectedPath

                    ' The last character is checked, so a path that already ends in a backslash,
                    ' such as a drive root, is not given a second one.
                    If tbPathForSave.Text.ToString.Substring(tbPathForSave.Text.ToString.Length - 1, 1) <> "\" Then tbPathForSave.Text = tbPathForSave.Text.ToString & "\"
                End If
            Catch ex As Exception
                ' Any exception during the update is shown to the user as its full text, and the
                ' previous path is not restored.
                MsgBox(ex.ToString)
            End Try
        End If


    End Sub


    ''' <summary>
    ''' Opens frmAbout modally. This method has no Handles clause.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs)
        frmAbout.ShowDialog()

    End Sub

    Private Sub cmbMonType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonType.SelectedIndexChanged
        ' Passes every monitor-type selection change to SetDefaultsForMonitorSelection, with no
        ' checks made here.
        Call SetDefaultsForMonitorSelection()
    End Sub

End Class
