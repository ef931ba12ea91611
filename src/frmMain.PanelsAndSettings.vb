' Switches the form between six settings panels, puts every setting control back to its default,
' and saves or reloads those controls through a text file of three-field records. The panel
' buttons store a number in ipanel and call RefreshPanels, which reads it to place, show and mark
' the chosen panel. SetScreenDefaults is shared by Start Over, Clear Selections and Open, so a
' loaded file is applied on top of the defaults. Save writes records of control type, control name
' and value from four panels, and Open reads them back in three passes by control type. Two
' LostFocus handlers check hexadecimal source addresses, each guarded by its own flag.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Update panels"
    ''' <summary>
    ''' Shows the panel of ipanel under the two button groups and hides the others: 1 input controls,
    ''' 2 monitor, 3 valve, 4 save to USB, 5 position display, 6 firmware updates. The shown panel's
    ''' button is marked. With bResize True only the shown panel is placed again.
    ''' </summary>
    Private Sub RefreshPanels(ByVal bResize As Boolean)
        ' Any ipanel value other than 2 to 6, including 0 before any button is pressed, falls to
        ' Case Else and shows the input controls panel.
        Dim pnlShow As Panel
        Dim btnShow As Button
        Select Case ipanel
            Case 2
                pnlShow = pnlMonConfig : btnShow = btnMonitorConfig
            Case 3
                pnlShow = pnlValve : btnShow = btnValveConfig
            Case 4
                pnlShow = pnlSavePopup : btnShow = btnSave
            Case 5
                pnlShow = pnlPosition : btnShow = btnPositionDisplay
            Case 6
                pnlShow = pnlFirmwareUpdates : btnShow = btnFirmwareUpdates
            Case Else
                pnlShow = pnlPrimaryInput : btnShow = btnInputPriConfig
        End Select

        pnlShow.Left = PictureBox1.Left
        ' The panel sits 10 pixels below the lower of gbByDevice and GroupBox1, and GroupBox1
        ' counts only while visible. For example, with gbByDevice.Bottom at 120 and a visible
        ' GroupBox1 ending at 180, Top is 190; with GroupBox1 hidden it is 130.
        pnlShow.Top = Math.Max(gbByDevice.Bottom, IIf(GroupBox1.Visible, GroupBox1.Bottom, 0)) + 10
        ' A resize only moves the panel, so visibility and button colours stay as the last full
        ' refresh left them.
        If bResize Then Exit Sub

        ' Each of the six panels is compared by reference, so exactly one panel is visible after
        ' this loop.
        For Each pnl As Panel In New Panel() {pnlPrimaryInput, pnlMonConfig, pnlValve, pnlSavePopup, pnlPosition, pnlFirmwareUpdates}
            pnl.Visible = pnl Is pnlShow
        Next
        ' fSetButtonColors runs first and the chosen button is coloured after it, so the silver
        ' marking is not overwritten.
        fSetButtonColors()
        btnShow.BackColor = Color.Silver
        btnShow.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Secondary Controls shows the same panel: it holds input controls 2 to 5 under the primary.
    ''' </summary>
    Private Sub btnInputPriConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInputPriConfig.Click, btnSecondaryInput.Click
        ' Both buttons lead to panel 1, so the same button is marked whichever of them was
        ' pressed.
        ipanel = 1
        RefreshPanels(False)
    End Sub

    Private Sub btnMonitorConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonitorConfig.Click
        ipanel = 2
        RefreshPanels(False)
    End Sub

    Private Sub btnValveConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValveConfig.Click
        ipanel = 3
        RefreshPanels(False)
    End Sub

    ''' <summary>
    ''' Save differs from the other panel buttons: after its panel is shown it also calls
    ''' fGetCurrentLimitValues.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ipanel = 4
        RefreshPanels(False)
        fGetCurrentLimitValues()
    End Sub

    Private Sub btnPositionDisplay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPositionDisplay.Click
        ipanel = 5
        RefreshPanels(False)
    End Sub

    Private Sub btnFirmwareUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirmwareUpdates.Click
        ipanel = 6
        RefreshPanels(False)
    End Sub

    ''' <summary>
    ''' The screen is reset and the view is sent back to the first panel.
    ''' </summary>
    Private Sub btnStartOver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStartOver.Click
        SetScreenDefaults()
        ipanel = 1
        RefreshPanels(False)
    End Sub

    ''' <summary>
    ''' The settings are reset, but the current panel stays shown because ipanel is not changed.
    ''' </summary>
    Private Sub btnClearSelections_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearSelections.Click
        SetScreenDefaults()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists the drives again, keeping a path the user typed.
    ''' </summary>
    Private Sub tbPathForSave_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles tbPathForSave.DropDown
        ' The text is read before the list is rebuilt and written back after it, so the order of
        ' these steps keeps the typed path. The list holds the root of each logical drive, such as
        ' C:\.
        Dim sPath As String = tbPathForSave.Text
        tbPathForSave.Items.Clear()
        tbPathForSave.Items.AddRange(Environment.GetLogicalDrives())
        tbPathForSave.Text = sPath
    End Sub

    ''' <summary>
    ''' Puts every setting the user can change back to the designer's value. Visibility and combo
    ''' lists are left alone, because fApplyStart sets them from the start file.
    ''' </summary>
    Private Sub SetScreenDefaults()
        ' These serial number and calibration boxes have no default value, so they are emptied.
        For Each tb As TextBox In New TextBox() {tbCurrMonSN, tbCurrPCSN, tbCurrSC1SN, tbCurrSC2SN, tbCurrSC3SN, tbCurrSC4SN, tbCurrPDSN, tbCurrMDSN, tbVerCal, tbLeftCal, tbRightCal}
            tb.Text = ""
        Next
        ' The input addresses A0 to A4 go to the primary and four secondary inputs. C0 is the
        ' lowest address that tbPosDSourceAddress_LostFocus accepts.
        tbPISourceAddress.Text = "A0" : tbSI1SourceAddress.Text = "A1" : tbSI2SourceAddress.Text = "A2"
        tbSI3SourceAddress.Text = "A3" : tbSI4SourceAddress.Text = "A4"
        tbPosDSourceAddress.Text = "C0"
        ' tbGN is the single text box that the save routine writes from the save panel.
        tbGN.Text = "1"
        tbValveID.Text = "0"
        ' These are the two masked text boxes that the save routine writes by name.
        tbHorTvl.Text = "350" : tbVerTravel.Text = "350"

        ' RF boxes are cleared before the CAN boxes are set, so no RF gateway notice appears.
        For Each cb As CheckBox In New CheckBox() {chkPIRF, chkSI1RF, chkSI2RF, chkSI3RF, chkSI4RF, chkSI1CAN, chkSI2CAN, chkSI3CAN, chkSI4CAN, _
                chkPIReverseH, chkPIReverseV, chkS1ReverseH, chkS1ReverseV, chkS2ReverseH, chkS2ReverseV, chkS3ReverseH, chkS3ReverseV, chkS4ReverseH, chkS4ReverseV, _
                chkShowAdvanced, chkShowAdvancedWebVer, chkMonitorAdvanced, chkMonAndPosSrceAdvanced, chkNoLEDs, tbCE, chkUseValvePriorities, _
                chkValveACAO, chkValveTerminated, chkValveClose, chkSecureSetup}
            cb.Checked = False
        Next
        ' These boxes default to checked, so they are set after the clearing loop. A box listed in
        ' both arrays would end up checked.
        For Each cb As CheckBox In New CheckBox() {chkPICAN, chkPIterminated, chkSI1Terminated, chkSI2Terminated, chkSI3Terminated, chkSI4Terminated, _
                chkMonTerminated, chkSupervised, chkMonOut, chkPIOut, chkPDOut, chkFirmwareOut}
            cb.Checked = True
        Next

        For Each cmb As ComboBox In New ComboBox() {cmbPIValvePriority, cmbSI1ValvePriority, cmbSI2ValvePriority, cmbSI3ValvePriority, cmbSI4ValvePriority, _
                cmbSI1Type, cmbSI2Type, cmbSI3Type, cmbSI4Type, cmbValveModel, cmbStowLogic, cmbPosComm, cmbMonHSpeed, cmbMonMotorSpeed, cmbMonType}
            ' A SelectedIndex of -1 leaves a combo with no selection. Its text is not cleared
            ' unless the combo's own behaviour does so.
            cmb.SelectedIndex = -1
        Next
        ' Clearing the priority combos recorded -1 for every slot; the slots start from their
        ' defaults again, as RefreshValvePriorities expects.
        ValvePrioritySelIndex = New Integer() {0, 1, 2, 4, 5}
        ' The first monitor type is chosen again from none, so its defaults are applied again.
        If cmbPIType.Items.Count > 0 Then cmbPIType.SelectedIndex = 0
        If cmbMonType.Items.Count > 0 Then cmbMonType.SelectedIndex = 0

        ' The instructions box is shown again and the save button gets back its starting caption.
        tbInstructions.Visible = True
        btnSaveCont.Text = "Save to USB"
    End Sub
#End Region

#Region "Save button click"
    ''' <summary>
    ''' Button to save out configuration settings
    ''' Writes to a file and popups message
    ''' </summary>
    Private Sub tsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSave.Click

        ' The dialog opens in the folder or drive typed in tbPathForSave when that box is not
        ' empty. RestoreDirectory puts the process's current directory back after the dialog
        ' closes.
        Dim saveDialog As New SaveFileDialog
        If tbPathForSave.Text.ToString <> "" Then
            saveDialog.InitialDirectory = tbPathForSave.Text.ToString
        End If

        saveDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        saveDialog.FilterIndex = 1
        saveDialog.RestoreDirectory = True

        ' Nothing is written unless the user confirms with OK.
        If Windows.Forms.DialogResult.OK = saveDialog.ShowDialog() Then
            Try

                Dim strFileName As String
                strFileName = saveDialog.FileName.ToString


                If strFileName Is Nothing Then
                    Exit Sub
                Else
                    'write all text boxes, check boxes, and combo boxes to file

                    FileOpen(1, strFileName, OpenMode.Output)

                    Dim ctl As System.Windows.Forms.Control
                    Dim cb As System.Windows.Forms.CheckBox
                    Dim combo As System.Windows.Forms.ComboBox
                    Dim mtb As System.Windows.Forms.MaskedTextBox
                    Dim tb As System.Windows.Forms.TextBox

                    ' Type names are compared as exact full names, so only controls of exactly
                    ' that class are written, and only the panel's direct child controls are
                    ' visited. A checked chkMonTerminated gives the line
                    ' "System.Windows.Forms.CheckBox,chkMonTerminated, True".
                    For Each ctl In pnlMonConfig.Controls
                        If ctl.GetType().ToString() = "System.Windows.Forms.CheckBox" Then
                            cb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & cb.Checked.ToString & vbNewLine)
                        End If

                        If ctl.GetType().ToString() = "System.Windows.Forms.ComboBox" Then
                            combo = ctl
                            ' A combo is saved as its SelectedIndex, not its text, so a combo with
                            ' no selection is written as -1. Reloading it needs the same item list
                            ' in the same order.
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & combo.SelectedIndex.ToString & vbNewLine)
                        End If

                        If ctl.GetType().ToString() = "System.Windows.Forms.MaskedTextBox" Then
                            mtb = ctl
                            ' Only the two travel boxes are saved from this panel's masked text
                            ' boxes.
                            If mtb.Name = "tbVerTravel" Or mtb.Name = "tbHorTvl" Then
                                Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & mtb.Text.ToString & vbNewLine)
                            End If
                        End If

                        ' InStr gives the position of the match, or 0 when there is none, so only
                        ' text boxes whose names contain SourceAddress are written from this
                        ' panel.
                        If InStr(ctl.Name.ToString(), "SourceAddress") And ctl.GetType().ToString() = "System.Windows.Forms.TextBox" Then
                            tb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & tb.Text.ToString & vbNewLine)
                        End If

                    Next

                    For Each ctl In pnlPrimaryInput.Controls
                        If ctl.GetType().ToString() = "System.Windows.Forms.CheckBox" Then
                            cb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & cb.Checked.ToString & vbNewLine)
                        End If

                        If ctl.GetType().ToString() = "System.Windows.Forms.ComboBox" Then
                            combo = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & combo.SelectedIndex.ToString & vbNewLine)
                        End If

                        ' The primary input panel keeps the same rule: its text boxes are saved
                        ' only when their names contain SourceAddress.
                        If InStr(ctl.Name.ToString(), "SourceAddress") And ctl.GetType().ToString() = "System.Windows.Forms.TextBox" Then
                            tb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & tb.Text.ToString & vbNewLine)
                        End If

                    Next

                    For Each ctl In pnlValve.Controls
                        If ctl.GetType().ToString() = "System.Windows.Forms.CheckBox" Then
                            cb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & cb.Checked.ToString & vbNewLine)
                        End If

                        If ctl.GetType().ToString() = "System.Windows.Forms.ComboBox" Then
                            combo = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & combo.SelectedIndex.ToString & vbNewLine)
                        End If

                        ' Unlike the other panels, every text box on the valve panel is saved,
                        ' whatever its name.
                        If ctl.GetType().ToString() = "System.Windows.Forms.TextBox" Then
                            tb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & tb.Text.ToString & vbNewLine)
                        End If

                    Next

                    For Each ctl In pnlSavePopup.Controls
                        ' On the save panel, only tbGN is written among the text boxes, but every
                        ' check box is written.
                        If ctl.GetType().ToString() = "System.Windows.Forms.TextBox" And ctl.Name.ToString() = "tbGN" Then
                            tb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & tb.Text.ToString & vbNewLine)
                        End If
                        If ctl.GetType().ToString() = "System.Windows.Forms.CheckBox" Then
                            cb = ctl
                            Print(1, ctl.GetType().ToString() & "," & ctl.Name.ToString() & ", " & cb.Checked.ToString & vbNewLine)
                        End If
                    Next

                    ' FileClose with no arguments closes every file opened with FileOpen, so file
                    ' number 1 is free for the next save or open.
                    FileClose()

                    MsgBox("Custom screen settings saved to " & strFileName)

                End If
            Catch Ex As Exception  ' Report error.
                ' The error text is shown in full, and the file is then closed so that file number
                ' 1 can be opened again.
                MsgBox(Ex.ToString)
                FileClose()
            End Try
        End If


    End Sub

#End Region

#Region "Open Click"
    ''' <summary>
    ''' Open configuration file and update settings
    ''' </summary>
    Private Sub tsOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsOpen.Click

        Dim strFileName As String
        Dim openFileDialog As New OpenFileDialog
        Dim ftb As System.Windows.Forms.MaskedTextBox
        Dim fcb As System.Windows.Forms.CheckBox
        Dim combo As System.Windows.Forms.ComboBox
        Dim tb As System.Windows.Forms.TextBox
        Dim lineLocation As Integer = 0
        Dim endlines As Integer = 0
        Dim configurationfile() As String
        Dim configurationobject() As String
        Dim configurationvalue() As String

        ' The open dialog starts in the same place as the save dialog, so a file just saved is
        ' easy to find.
        If tbPathForSave.Text.ToString <> "" Then
            openFileDialog.InitialDirectory = tbPathForSave.Text.ToString
        End If

        openFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        openFileDialog.FilterIndex = 1
        openFileDialog.RestoreDirectory = True

        If Windows.Forms.DialogResult.OK = openFileDialog.ShowDialog() Then

            strFileName = openFileDialog.FileName.ToString
            If strFileName Is Nothing Then
                Exit Sub
            Else
                'read all text boxes, check boxes, and combo boxes from a text file
                FileOpen(1, strFileName, OpenMode.Input)

                ' The defaults are set before any record is read. A setting missing from the file
                ' keeps its default, and if reading fails the screen is left at the defaults.
                SetScreenDefaults()

                ' Each pass reads exactly three fields, so the file must hold whole records. The
                ' arrays grow by one per record and index 0 stays unused, so records run from 1 to
                ' endlines. A file that ends inside a record is reported and closed, and nothing
                ' is applied.
                Try
                    Do While Not EOF(1) ' Loop through the file
                        lineLocation += 1
                        ReDim Preserve configurationfile(lineLocation)
                        ReDim Preserve configurationobject(lineLocation)
                        ReDim Preserve configurationvalue(lineLocation)
                        Input(1, configurationfile(lineLocation))
                        Input(1, configurationobject(lineLocation))
                        Input(1, configurationvalue(lineLocation))

                    Loop
                Catch Ex As Exception  ' Report error.
                    MsgBox(Ex.ToString)
                    FileClose()
                    Exit Sub
                End Try
                FileClose()
                ' endlines is the count of complete records. An empty file gives 0.
                endlines = lineLocation 'number of lines read

                ' With no records, nothing is applied, but the first panel is still shown and the
                ' success message still appears.
                If endlines <> 0 Then
                    'read the combo boxes
                    For lineLocation = 1 To endlines
                        ' A record with an empty field is skipped in all three passes.
                        If configurationfile(lineLocation) <> "" And configurationobject(lineLocation) <> "" And configurationvalue(lineLocation) <> "" Then
                            If configurationfile(lineLocation) = "System.Windows.Forms.ComboBox" Then
                                ' Controls.Item searches only the panel's direct children by name.
                                ' The value text is converted to an integer when it is assigned,
                                ' so "-1" clears the selection.
                                combo = pnlMonConfig.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(combo) Then
                                    combo.SelectedIndex = configurationvalue(lineLocation)
                                End If

                                combo = pnlValve.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(combo) Then
                                    combo.SelectedIndex = configurationvalue(lineLocation)
                                End If

                                combo = pnlPrimaryInput.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(combo) Then
                                    combo.SelectedIndex = configurationvalue(lineLocation)
                                End If

                                combo = pnlSavePopup.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(combo) Then
                                    combo.SelectedIndex = configurationvalue(lineLocation)
                                End If

                            End If
                        End If

                    Next

                    'read the check boxes
                    For lineLocation = 1 To endlines
                        If configurationfile(lineLocation) <> "" And configurationobject(lineLocation) <> "" And configurationvalue(lineLocation) <> "" Then
                            ' Combo boxes are applied first, then check boxes, then text,
                            ' whatever the order in the file, so the defaults that a monitor type
                            ' sets do not undo a saved check box. Controls.Item returns Nothing when
                            ' no control has that name, so each name is tried on every panel and
                            ' set in each panel that has it.
                            If configurationfile(lineLocation) = "System.Windows.Forms.CheckBox" Then
                                fcb = pnlMonConfig.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(fcb) Then
                                    ' The saved text True or False is converted to Boolean when it
                                    ' is assigned.
                                    fcb.Checked = configurationvalue(lineLocation)
                                End If
                                fcb = pnlValve.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(fcb) Then
                                    fcb.Checked = configurationvalue(lineLocation)
                                End If
                                fcb = pnlPrimaryInput.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(fcb) Then
                                    fcb.Checked = configurationvalue(lineLocation)
                                End If
                                fcb = pnlSavePopup.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(fcb) Then
                                    fcb.Checked = configurationvalue(lineLocation)
                                End If

                            End If
                        End If

                    Next

                    'read all other text boxes
                    For lineLocation = 1 To endlines
                        If configurationfile(lineLocation) <> "" And configurationobject(lineLocation) <> "" And configurationvalue(lineLocation) <> "" Then
                            ' Masked text boxes are looked up only on the monitor panel, the one
                            ' panel the save routine writes them from.
                            If configurationfile(lineLocation) = "System.Windows.Forms.MaskedTextBox" Then
                                ftb = pnlMonConfig.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(ftb) Then
                                    ftb.Text = configurationvalue(lineLocation)
                                End If
                            End If
                            ' A text box record is tried on all four panels, so a name saved from
                            ' any of them is found again.
                            If configurationfile(lineLocation) = "System.Windows.Forms.TextBox" Then
                                tb = pnlMonConfig.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(tb) Then
                                    tb.Text = configurationvalue(lineLocation)
                                End If

                                tb = pnlPrimaryInput.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(tb) Then
                                    tb.Text = configurationvalue(lineLocation)
                                End If

                                tb = pnlValve.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(tb) Then
                                    tb.Text = configurationvalue(lineLocation)
                                End If

                                tb = pnlSavePopup.Controls.Item(configurationobject(lineLocation))
                                If Not IsNothing(tb) Then
                                    tb.Text = configurationvalue(lineLocation)
                                End If

                            End If
                        End If
                    Next

                End If

                ' After loading, the view always goes back to the first panel with a full refresh.
                ipanel = 1
                RefreshPanels(False)

                MsgBox("Screen updated with saved settings.")

                Exit Sub
            End If
        End If

    End Sub

#End Region

#Region "Leave focus of Position Descriptor Source Address"

    ''' <summary>
    ''' Test for proper source address of the position descriptor output
    ''' </summary>
    Private bInPosDSourceCheck As Boolean
    ''' <summary>
    ''' The flag makes a LostFocus raised before the check finishes return at once, so the check and
    ''' its message do not run twice.
    ''' </summary>
    Private Sub tbPosDSourceAddress_LostFocus(ByVal sender As Object, _
                   ByVal e As System.EventArgs) Handles tbPosDSourceAddress.LostFocus

        Dim tb As System.Windows.Forms.TextBox

        If bInPosDSourceCheck = False Then
            bInPosDSourceCheck = True

            tb = sender
            ' The entry is made upper case first, so "c5" is stored as "C5" and matches the list.
            tb.Text = UCase(tb.Text.ToString)

            ' The text and the list are both set between commas, so only a whole entry matches and
            ' a two-character fragment such as "0," does not. The length check limits matches to
            ' two characters.
            If InStr(",C0,C1,C2,C3,C4,C5,C6,C7,C8,C9,CA,CB,CC,CD,CE,CF,D0,D1,D2,D3,D4,D5,D6,D7,D8,D9,DA,DB,DC,DD,DE,DF,", _
                   "," & tb.Text.ToString & ",") < 1 Or tb.Text.ToString = "" Or _
                   tb.Text.ToString.Length <> 2 Then
                ' For example, "C5" is accepted. "C" fails the length check. "C0,C1" matches
                ' ",C0,C1," in the list but is rejected because its length is 5. "E0" is not in
                ' the list and is rejected.
                MsgBox("The source address value must be between C0 and DF")
            End If

            ' The flag is cleared only after the message box closes, so a new check can run on the
            ' next focus loss.
            bInPosDSourceCheck = False
        End If
    End Sub

#End Region

#Region "Leave focus of Monitor Source Address"

    ''' <summary> 
    ''' Test for proper source address of the monitor
    ''' </summary> 
    Private bInMonSourceCheck As Boolean
    ''' <summary>
    ''' Same pattern as the position descriptor check, but the allowed range is 80 to 9F. A valid
    ''' value other than 80 also gets an advisory warning.
    ''' </summary>
    Private Sub tbMonitorSourceAddress_LostFocus(ByVal sender As Object, _
                  ByVal e As System.EventArgs) Handles tbMonitorSourceAddress.LostFocus

        Dim tb As System.Windows.Forms.TextBox

        If bInMonSourceCheck = False Then
            bInMonSourceCheck = True

            tb = sender
            tb.Text = UCase(tb.Text.ToString)

            ' For example, "8a" becomes "8A" and is accepted, then the warning follows because it
            ' is not 80. "80" passes with no message, and "A0" gets the range error.
            If InStr(",80,81,82,83,84,85,86,87,88,89,8A,8B,8C,8D,8E,8F,90,91,92,93,94,95,96,97,98,99,9A,9B,9C,9D,9E,9F,", _
            "," & tb.Text.ToString & ",") < 1 Or tb.Text.ToString = "" Or _
            tb.Text.ToString.Length <> 2 Then
                MsgBox(Prompt:="The source address value must be between 80 and 9F", _
                Buttons:=vbExclamation)
            ElseIf tbMonitorSourceAddress.Text.ToString <> "80" Then
                MsgBox(Prompt:="The source address of the monitor does not typically need to be changed to a value different from 80.  This should be changed to another value if there is a non-Melsarel Brass input control requiring it or if there are multiple monitors on the CAN bus.", _
                Buttons:=vbExclamation)
            End If


            ' The guard is released after either message has been dismissed.
            bInMonSourceCheck = False
        End If

    End Sub

#End Region

#Region "windows form designer generated code "

#End Region

End Class
