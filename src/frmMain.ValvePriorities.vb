' Event handlers on the main form that show, hide, fill and check groups of controls as the user
' toggles advanced options, RF and valve settings. The three advanced-option handlers act only
' while their checkbox is visible. On uncheck they still keep an address box shown when its text
' differs from a fixed value. Valve priorities run through handlers that share the arrays
' ValvePriorityNames, ValvePrioritySelIndex and ValvePriorityComboEnabled: the valve model handler
' decides which checkboxes are enabled, the priorities checkbox handler calls
' RefreshValvePriorities, and that method's programmatic selections fire
' CheckValvePriorityConflict. CheckValvePriorityConflict warns with message boxes but never
' changes a selection.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '*********************************************************************************************

#Region "CheckBox/ComboBox Checked etc Events"
    Private Sub chkShowAdvancedWebVer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAdvancedWebVer.CheckedChanged
        Dim chkItem As CheckBox = sender

        ' While the checkbox is hidden, a change to it alters nothing, so every source address box
        ' keeps whatever visibility it had.
        If (chkItem.Visible) Then
            ' Checking shows every source address box whatever its value; the reverse labels are
            ' not touched in this branch.
            If (chkItem.Checked) Then
                lbSourceAddress.Visible = True
                tbPISourceAddress.Visible = True
                tbSI1SourceAddress.Visible = True
                tbSI2SourceAddress.Visible = True
                tbSI3SourceAddress.Visible = True
                tbSI4SourceAddress.Visible = True
            Else
                'Full Hide but as toggle settings if REV specific settings show...
                If ((chkPIReverseH.Checked) Or (chkS1ReverseH.Checked) Or (chkS2ReverseH.Checked) Or (chkS3ReverseH.Checked) Or (chkS4ReverseH.Checked)) Then
                    lblReversH.Visible = True
                Else
                    lblReversH.Visible = False
                End If
                If ((chkPIReverseV.Checked) Or (chkS1ReverseV.Checked) Or (chkS2ReverseV.Checked) Or (chkS3ReverseV.Checked) Or (chkS4ReverseV.Checked)) Then
                    lblReversV.Visible = True
                Else
                    lblReversV.Visible = False
                End If
                ' lblRevers is the union of the two labels. For example, only chkS2ReverseV
                ' checked gives lblReversV shown, lblReversH hidden and lblRevers shown.
                If ((lblReversV.Visible) Or (lblReversH.Visible)) Then
                    lblRevers.Visible = True
                Else
                    lblRevers.Visible = False
                End If

                lbSourceAddress.Visible = False
                ' Each box is hidden only when its text is exactly its slot's fixed value (A0 for
                ' PI, A1 to A4 for SI1 to SI4). Any other text, including a lowercase or
                ' space-padded one, keeps the box visible, so an address that differs stays on
                ' screen.
                If (tbPISourceAddress.Text = "A0") Then
                    tbPISourceAddress.Visible = False
                Else
                    tbPISourceAddress.Visible = True
                End If
                If (tbSI1SourceAddress.Text = "A1") Then
                    tbSI1SourceAddress.Visible = False
                Else
                    tbSI1SourceAddress.Visible = True
                End If
                If (tbSI2SourceAddress.Text = "A2") Then
                    tbSI2SourceAddress.Visible = False
                Else
                    tbSI2SourceAddress.Visible = True
                End If
                If (tbSI3SourceAddress.Text = "A3") Then
                    tbSI3SourceAddress.Visible = False
                Else
                    tbSI3SourceAddress.Visible = True
                End If
                If (tbSI4SourceAddress.Text = "A4") Then
                    tbSI4SourceAddress.Visible = False
                Else
                    tbSI4SourceAddress.Visible = True
                End If
            End If

        End If

    End Sub

    Private Sub chkMonitorAdvanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitorAdvanced.CheckedChanged
        Dim chkItem As CheckBox = sender

        ' Same visibility guard as the other advanced handlers: a hidden checkbox changes nothing.
        If (chkItem.Visible) Then
            If (chkItem.Checked) Then
                lblMotorSpeedV.Visible = True
                lblMotorSpeedH.Visible = True
                cmbMonMotorSpeed.Visible = True
                cmbMonHSpeed.Visible = True
                ' Only cmbMonHSpeed's count is tested, but both combos are refilled together.
                ' After the first fill, re-checking keeps the user's speed choices; index 0
                ' selects Fast.
                If (cmbMonHSpeed.Items.Count < 2) Then
                    cmbMonMotorSpeed.Items.Clear()
                    cmbMonMotorSpeed.Items.Add("Fast")
                    cmbMonMotorSpeed.Items.Add("Slow")
                    cmbMonMotorSpeed.SelectedIndex = 0

                    cmbMonHSpeed.Items.Clear()
                    cmbMonHSpeed.Items.Add("Fast")
                    cmbMonHSpeed.Items.Add("Slow")
                    cmbMonHSpeed.SelectedIndex = 0
                End If

                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True

                ' chkSupervised is shown only for these three monitor types, and this branch never
                ' hides it for other types.
                If (sMonitorTypeOut = RBA_COBRA_7200SD Or sMonitorTypeOut = RBA_SCORPION_EXM Or sMonitorTypeOut = RBA_BOA_EXM) Then
                    chkSupervised.Visible = True
                End If
            Else
                lblMotorSpeedV.Visible = False
                lblMotorSpeedH.Visible = False
                cmbMonMotorSpeed.Visible = False
                cmbMonHSpeed.Visible = False
                ' With advanced off, the monitor source address and its two labels stay shown
                ' whenever the text is anything other than exactly 80.
                If (tbMonitorSourceAddress.Text <> "80") Then
                    tbMonitorSourceAddress.Visible = True
                    lblMonSource1.Visible = True
                    lblMonSource2.Visible = True
                Else
                    tbMonitorSourceAddress.Visible = False
                    lblMonSource1.Visible = False
                    lblMonSource2.Visible = False
                End If
                chkSupervised.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does what chkMonitorAdvanced_CheckedChanged does for the speed and monitor source controls,
    ''' plus the position display source, but never touches chkSupervised. Both handlers drive the
    ''' same controls, so whichever was toggled last decides their visibility.
    ''' </summary>
    Private Sub chkMonAndPosSrceAdvanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonAndPosSrceAdvanced.CheckedChanged
        Dim chkItem As CheckBox = sender

        If (chkItem.Visible) Then
            If (chkItem.Checked) Then
                lblMotorSpeedV.Visible = True
                lblMotorSpeedH.Visible = True
                cmbMonMotorSpeed.Visible = True
                cmbMonHSpeed.Visible = True
                If (cmbMonHSpeed.Items.Count < 2) Then
                    cmbMonMotorSpeed.Items.Clear()
                    cmbMonMotorSpeed.Items.Add("Fast")
                    cmbMonMotorSpeed.Items.Add("Slow")
                    cmbMonMotorSpeed.SelectedIndex = 0

                    cmbMonHSpeed.Items.Clear()
                    cmbMonHSpeed.Items.Add("Fast")
                    cmbMonHSpeed.Items.Add("Slow")
                    cmbMonHSpeed.SelectedIndex = 0
                End If

                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
                tbPosDSourceAddress.Visible = True
                lblPosDisplaySource.Visible = True
            Else
                lblMotorSpeedV.Visible = False
                lblMotorSpeedH.Visible = False
                cmbMonMotorSpeed.Visible = False
                cmbMonHSpeed.Visible = False
                If (tbMonitorSourceAddress.Text <> "80") Then
                    tbMonitorSourceAddress.Visible = True
                    lblMonSource1.Visible = True
                    lblMonSource2.Visible = True
                Else
                    tbMonitorSourceAddress.Visible = False
                    lblMonSource1.Visible = False
                    lblMonSource2.Visible = False
                End If
                ' Unlike the monitor address, the position display source is hidden
                ' unconditionally, whatever its text.
                tbPosDSourceAddress.Visible = False
                lblPosDisplaySource.Visible = False
            End If
        End If

    End Sub

    Private Sub chkPIRF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPIRF.CheckedChanged
        '6 March 2017 added more information on msgbox, This is supposedly accurate, but if PM's indicate that the 7072 has issues this should be changed
        If ((chkPIRF.Checked) And (cmbPIType.Text.ToString.Contains("OEM"))) Then
            ' The warning needs both conditions. Contains is case-sensitive, so a type text with a
            ' lowercase oem does not raise it.
            MsgBox(RFOEMMsg, MsgBoxStyle.Exclamation, "Models for RF Support")
        End If
        ' fSetCommunication(0) runs on every change, checked or unchecked, whether or not the
        ' message was shown.
        fSetCommunication(0)
    End Sub
#End Region

    'Valve Priority Declare

    Private Sub chkUseValvePriorities_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseValvePriorities.CheckedChanged
        ' ValveModel is the value fComboSelection returns for the valve model combo's selection; 4
        ' is handled as the Ball Valve model here and in cmbValveModel_SelectedIndexChanged.
        Dim ValveModel As Integer = fComboSelection(cmbValveModel.Name.ToString, cmbValveModel.SelectedIndex)

        If (chkUseValvePriorities.Visible And chkUseValvePriorities.Enabled) Then
            RefreshValvePriorities()
            If (chkUseValvePriorities.Checked) Then
                ' Priorities and the terminated option exclude each other. Turning priorities on
                ' clears and locks chkValveTerminated; turning them off unlocks it unless the
                ' model is 4.
                chkValveTerminated.Checked = False
                chkValveTerminated.Enabled = False
            Else
                If (ValveModel <> 4) Then 'Do not enable terminated on Ball Valve model
                    chkValveTerminated.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the five current serial numbers into the valve-set boxes. It then enables each
    ''' priority combo only for a slot with a non-empty serial and mirrors that state into
    ''' ValvePriorityComboEnabled for CheckValvePriorityConflict. An unselected combo gets a default
    ''' index: 0, 1, 2, 4 and 5 for PI and SI1 to SI4. These defaults skip index 3, the one
    ''' CheckValvePriorityConflict warns about, and keep PI lowest.
    ''' </summary>
    Private Sub RefreshValvePriorities()
        If (chkUseValvePriorities.Checked) Then
            tbCurrPCSNValveSet.Text = tbCurrPCSN.Text
            tbCurrSC1SNValveSet.Text = tbCurrSC1SN.Text
            tbCurrSC2SNValveSet.Text = tbCurrSC2SN.Text
            tbCurrSC3SNValveSet.Text = tbCurrSC3SN.Text
            tbCurrSC4SNValveSet.Text = tbCurrSC4SN.Text
            'Check for controllers on the current UEXM, if none on the current UEXM should not change to listed priority
            'This could move the current UEXM from the lowest priority and possibly cause "confusion" in the control, particularly in the 
            ' 5 plate case

            'PCS
            If (tbCurrPCSNValveSet.Text.Length = 0) Then
                ' A slot with no serial is disabled and flagged False, so its old selection is
                ' ignored by the duplicate and primary-order checks, though it is kept.
                cmbPIValvePriority.Enabled = False
                ValvePriorityComboEnabled(0) = False
            Else
                cmbPIValvePriority.Enabled = True
                ValvePriorityComboEnabled(0) = True
                If (cmbPIValvePriority.SelectedIndex < 0) Then
                    ' Enabled and the flag are already True here, so the SelectedIndexChanged
                    ' raised by this assignment runs CheckValvePriorityConflict's warnings against
                    ' the other enabled slots.
                    cmbPIValvePriority.SelectedIndex = 0
                    ValvePrioritySelIndex(0) = 0  'need to initialize this too, normally if the value was not found would set to -1
                End If
            End If

            'SC1
            If (tbCurrSC1SNValveSet.Text.Length = 0) Then
                cmbSI1ValvePriority.Enabled = False
                ValvePriorityComboEnabled(1) = False
            Else
                cmbSI1ValvePriority.Enabled = True
                ValvePriorityComboEnabled(1) = True
                If (cmbSI1ValvePriority.SelectedIndex < 0) Then
                    cmbSI1ValvePriority.SelectedIndex = 1
                    ValvePrioritySelIndex(1) = 1  'need to initialize this too, normally if the value was not found would set to -1
                End If
            End If

            'SC2
            If (tbCurrSC2SNValveSet.Text.Length = 0) Then
                cmbSI2ValvePriority.Enabled = False
                ValvePriorityComboEnabled(2) = False
            Else
                cmbSI2ValvePriority.Enabled = True
                ValvePriorityComboEnabled(2) = True
                If (cmbSI2ValvePriority.SelectedIndex < 0) Then
                    cmbSI2ValvePriority.SelectedIndex = 2
                    ValvePrioritySelIndex(2) = 2  'need to initialize this too, normally if the value was not found would set to -1
                End If
            End If

            'SC3
            If (tbCurrSC3SNValveSet.Text.Length = 0) Then
                cmbSI3ValvePriority.Enabled = False
                ValvePriorityComboEnabled(3) = False
            Else
                cmbSI3ValvePriority.Enabled = True
                ValvePriorityComboEnabled(3) = True
                If (cmbSI3ValvePriority.SelectedIndex < 0) Then
                    cmbSI3ValvePriority.SelectedIndex = 4
                    ValvePrioritySelIndex(3) = 4  'need to initialize this too, normally if the value was not found would set to -1
                End If
            End If

            'SC4
            If (tbCurrSC4SNValveSet.Text.Length = 0) Then
                cmbSI4ValvePriority.Enabled = False
                ValvePriorityComboEnabled(4) = False
            Else
                cmbSI4ValvePriority.Enabled = True
                ValvePriorityComboEnabled(4) = True
                If (cmbSI4ValvePriority.SelectedIndex < 0) Then
                    cmbSI4ValvePriority.SelectedIndex = 5
                    ValvePrioritySelIndex(4) = 5  'need to initialize this too, normally if the value was not found would set to -1
                End If
            End If

            lblPIValve.Visible = True
            lblSI1Valve.Visible = True
            lblSI2Valve.Visible = True
            lblSI3Valve.Visible = True
            lblSI4Valve.Visible = True
            lblICSNValve.Visible = True
            lblValvePriority1.Visible = True
            lblValvePriority2.Visible = True
            lblUbecPriority.Visible = True

            tbCurrPCSNValveSet.Visible = True
            tbCurrSC1SNValveSet.Visible = True
            tbCurrSC2SNValveSet.Visible = True
            tbCurrSC3SNValveSet.Visible = True
            tbCurrSC4SNValveSet.Visible = True

            cmbPIValvePriority.Visible = True
            cmbSI1ValvePriority.Visible = True
            cmbSI2ValvePriority.Visible = True
            cmbSI3ValvePriority.Visible = True
            cmbSI4ValvePriority.Visible = True
        Else
            ' Turning priorities off only hides the controls. Selections, Enabled states and the
            ' shared arrays are left as they are, so turning priorities back on shows the earlier
            ' choices.
            lblPIValve.Visible = False
            lblSI1Valve.Visible = False
            lblSI2Valve.Visible = False
            lblSI3Valve.Visible = False
            lblSI4Valve.Visible = False
            lblICSNValve.Visible = False
            lblValvePriority1.Visible = False
            lblValvePriority2.Visible = False
            lblUbecPriority.Visible = False

            tbCurrPCSNValveSet.Visible = False
            tbCurrSC1SNValveSet.Visible = False
            tbCurrSC2SNValveSet.Visible = False
            tbCurrSC3SNValveSet.Visible = False
            tbCurrSC4SNValveSet.Visible = False

            cmbPIValvePriority.Visible = False
            cmbSI1ValvePriority.Visible = False
            cmbSI2ValvePriority.Visible = False
            cmbSI3ValvePriority.Visible = False
            cmbSI4ValvePriority.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shared SelectedIndexChanged handler for the five priority combos. It finds the sender's slot
    ''' by matching its Name in ValvePriorityNames and stores the new index in ValvePrioritySelIndex
    ''' before any test, so even a disabled combo's value is recorded. The primary-order message
    ''' treats a lower index as a higher priority.
    ''' </summary>
    Private Sub CheckValvePriorityConflict(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSI4ValvePriority.SelectedIndexChanged, cmbPIValvePriority.SelectedIndexChanged, cmbSI3ValvePriority.SelectedIndexChanged, cmbSI1ValvePriority.SelectedIndexChanged, cmbSI2ValvePriority.SelectedIndexChanged
        Dim index As Integer = -1
        Dim ivCombo As ComboBox
        Dim i As Integer

        ivCombo = sender
        For i = 0 To 4
            If ValvePriorityNames(i) = ivCombo.Name Then
                ValvePrioritySelIndex(i) = ivCombo.SelectedIndex
                index = i
                Exit For
            End If
        Next

        ' Warnings are considered only when the combo is enabled and has a selection above -1.
        If ((ivCombo.Enabled And index > -1 And index < 5) And (ValvePrioritySelIndex(index) > -1)) Then
            ' Index 3, the fourth priority, warns on its own, even when no other slot uses it.
            If ivCombo.SelectedIndex = 3 Then
                MsgBox("4th priority is also the UBEC's priority. Conflicting valve commands could result if using a UBEC for controlling this valve.", MsgBoxStyle.Exclamation)
            End If

            For i = 0 To 4
                ' Duplicate test against every other enabled slot, showing at most one message
                ' because of Exit For. For example, SI1 set to 2 while SI2 is enabled at 2 warns,
                ' but not if SI2's combo is disabled.
                If (i <> index) And (ivCombo.SelectedIndex = ValvePrioritySelIndex(i)) And (ValvePriorityComboEnabled(i) = True) Then
                    MsgBox("The selected priority is also used by another EXM Controller. Conflicting valve commands could result.", MsgBoxStyle.Exclamation)
                    Exit For
                End If
            Next

            'If the primary controller has a higher valve priority than the secondary
            'controllers, it will function the way the first design meeting directly recommended
            If ValvePriorityComboEnabled(0) Then
                For i = 1 To 4
                    If (ValvePrioritySelIndex(0) >= ValvePrioritySelIndex(i)) And (ValvePriorityComboEnabled(i) = True) Then
                        MsgBox("The primary controller should have higher valve priority than all secondary controllers for correct operation. Please fix the priority selections.", MsgBoxStyle.Exclamation)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub cmbValveModel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbValveModel.SelectedIndexChanged
        Dim ValveModel As Integer = fComboSelection(cmbValveModel.Name.ToString, cmbValveModel.SelectedIndex)

        ' Model 4 forces terminated off and locked, and model 1 forces priorities off and locked.
        ' Any other model unlocks both without changing whether they are checked.
        If ValveModel = 4 Then 'Ball Valve
            chkValveTerminated.Checked = False
            chkValveTerminated.Enabled = False
            chkUseValvePriorities.Enabled = True
        ElseIf ValveModel = 1 Then
            ' Checked is cleared while the box is still enabled. If it was checked and visible,
            ' chkUseValvePriorities_CheckedChanged passes its guard, hides the priority controls
            ' and re-enables chkValveTerminated. Disabling first would make that handler skip all
            ' of it.
            chkUseValvePriorities.Checked = False
            chkUseValvePriorities.Enabled = False 'Not Implemented yet
            chkValveTerminated.Enabled = True
        Else
            chkValveTerminated.Enabled = True
            chkUseValvePriorities.Enabled = True
        End If

    End Sub

    Private Sub frmMain_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub
End Class
