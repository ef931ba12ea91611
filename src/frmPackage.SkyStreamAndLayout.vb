' Rebuilds the SkyStream serial-number rows when a SkyStream entry is chosen, then lays out the
' monitor group boxes inside pnlSerNum and sets which termination check boxes are shown and
' checked. The SkyStream handler drives everything else. It picks device rows from the code
' frmMain.fComboSelection returns, calls fPanelResize to stack the visible group boxes and size
' the panel, resizes the form from the panel height, and last calls SetPackageTermination.
' fPanelResize and SetPackageTermination each raise a form-level flag, bInResize and
' bInSetPackageTermination, while they run, and SetPackageTermination skips its body while its own
' flag is set. frmPackage_StyleChanged moves the form up and turns on a vertical scroll bar when
' the panel does not fit.
Partial Public Class frmPackage
    Inherits System.Windows.Forms.Form

    Private Sub cmbSkyStream_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSkyStream.SelectedIndexChanged
        ' Choosing a SkyStream clears any Ralneren choice, so the two combos never both hold a
        ' selection after this line.
        If cmbSkyStream.SelectedIndex <> -1 And cmbRalneren.SelectedIndex <> -1 Then cmbRalneren.SelectedIndex = -1

        ' Holds the code frmMain.fComboSelection returns for the chosen SkyStream entry; the
        ' branches below map each of the codes 0 to 6 to a set of device rows.
        Dim iAddon As Integer = 0
        ' The panel and group box are shown first so the layout below counts them; the group box
        ' is hidden again further down when nothing is selected.
        pnlSerNum.Visible = True
        gbSkyStream.Visible = True
        ' All four device captions are blanked before the branch, so a code outside 0 to 6 leaves
        ' them empty while their visibility stays as it was.
        lblSkyStreamDevice1.Text = ""
        lblSkyStreamDevice2.Text = ""
        lblSkyStreamDevice3.Text = ""
        lblSkyStreamDevice4.Text = ""
        ' Any open save popup is closed whenever the SkyStream choice changes.
        pnlSavePopup.Visible = False
        ' Allows two font sizes of height per item, capped at ten items; with 14 items and a
        ' 9-point font the cap gives 10 * 18 = 180.
        If cmbSkyStream.Items.Count <= 10 Then
            cmbSkyStream.DropDownHeight = (cmbSkyStream.Items.Count * (2 * cmbSkyStream.Font.Size))
        Else
            cmbSkyStream.DropDownHeight = (10 * (2 * cmbSkyStream.Font.Size))
        End If
        ' This assignment runs unconditionally after the If above, so the height in effect is two
        ' font sizes for every item: 14 items at 9 points give 14 * 18 = 252.
        cmbSkyStream.DropDownHeight = (cmbSkyStream.Items.Count * (2 * cmbSkyStream.Font.Size))
        ' Index -1 means no SkyStream is chosen, so the group shown above is hidden again and
        ' drops out of the panel height that fPanelResize adds up.
        If Me.cmbSkyStream.SelectedIndex = -1 Then
            Me.gbSkyStream.Visible = False
        End If
        ' The main serial-number caption and box are shown for every code, including when nothing
        ' is selected.
        lblSkyStreamSerNum.Visible = True
        tbSkyStreamSerNum.Visible = True

        ' The result selects the device layout: 0 gives one HH row; 1, 3 and 6 give PM and HH
        ' rows; 2 and 4 give OEM and HH rows; 5 gives OEM, HH and PD rows. Each branch also
        ' empties the serial and device text boxes so no earlier entry carries over.
        iAddon = frmMain.fComboSelection(cmbSkyStream.Name.ToString, cmbSkyStream.SelectedIndex)
        If iAddon = 0 Then
            lblSkyStreamDevice1.Visible = True
            lblSkyStreamDevice1.Text = "HH Serial Number"
            lblSkyStreamDevice2.Text = ""
            lblSkyStreamDevice2.Visible = False
            lblSkyStreamDevice3.Visible = False
            lblSkyStreamDevice4.Visible = False
            tbSkyStreamSerNum.Text = ""
            tbSkyStreamDevice1.Text = ""
            tbSkyStreamDevice2.Text = ""
            tbSkyStreamDevice1.Visible = True
            tbSkyStreamDevice2.Visible = False
            tbSkyStreamDevice3.Visible = False
            tbSkyStreamDevice4.Visible = False
            If cmbSkyStream.SelectedIndex >= -1 Then
                cbSkyStreamMonT.Visible = True
                cbSkyStream1T.Visible = True
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = True
            Else
                cbSkyStreamMonT.Visible = False
                cbSkyStream1T.Visible = False
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = False
            End If
        ElseIf iAddon = 1 Or iAddon = 6 Then
            lblSkyStreamDevice1.Visible = True
            lblSkyStreamDevice1.Text = "PM Serial Number"
            lblSkyStreamDevice2.Text = "HH Serial Number"
            lblSkyStreamDevice2.Visible = True
            lblSkyStreamDevice3.Visible = False
            lblSkyStreamDevice4.Visible = False
            tbSkyStreamSerNum.Text = ""
            tbSkyStreamDevice1.Text = ""
            tbSkyStreamDevice2.Text = ""
            tbSkyStreamDevice1.Visible = True
            tbSkyStreamDevice2.Visible = True
            tbSkyStreamDevice3.Visible = False
            tbSkyStreamDevice4.Visible = False
            If cmbSkyStream.SelectedIndex >= -1 Then
                cbSkyStreamMonT.Visible = True
                cbSkyStream1T.Visible = True
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = True
            Else
                cbSkyStreamMonT.Visible = False
                cbSkyStream1T.Visible = False
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = False
            End If
        ElseIf iAddon = 2 Then
            lblSkyStreamDevice1.Visible = True
            lblSkyStreamDevice1.Text = "OEM Serial Number"
            lblSkyStreamDevice2.Text = "HH Serial Number"
            lblSkyStreamDevice2.Visible = True
            lblSkyStreamDevice3.Visible = False
            lblSkyStreamDevice4.Visible = False
            tbSkyStreamSerNum.Text = ""
            tbSkyStreamDevice1.Text = ""
            tbSkyStreamDevice2.Text = ""
            tbSkyStreamDevice1.Visible = True
            tbSkyStreamDevice2.Visible = True
            tbSkyStreamDevice3.Visible = False
            tbSkyStreamDevice4.Visible = False
            If cmbSkyStream.SelectedIndex >= -1 Then
                cbSkyStreamMonT.Visible = True
                cbSkyStream1T.Visible = True
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = True
            Else
                cbSkyStreamMonT.Visible = False
                cbSkyStream1T.Visible = False
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = False
            End If
        ElseIf iAddon = 3 Then
            lblSkyStreamDevice1.Visible = True
            lblSkyStreamDevice1.Text = "PM Serial Number"
            lblSkyStreamDevice2.Text = "HH Serial Number"
            lblSkyStreamDevice2.Visible = True
            lblSkyStreamDevice3.Visible = False
            lblSkyStreamDevice4.Visible = False
            tbSkyStreamSerNum.Text = ""
            tbSkyStreamDevice1.Text = ""
            tbSkyStreamDevice2.Text = ""
            tbSkyStreamDevice1.Visible = True
            tbSkyStreamDevice2.Visible = True
            tbSkyStreamDevice3.Visible = False
            tbSkyStreamDevice4.Visible = False
            If cmbSkyStream.SelectedIndex >= -1 Then
                cbSkyStreamMonT.Visible = True
                cbSkyStream1T.Visible = True
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = True
            Else
                cbSkyStreamMonT.Visible = False
                cbSkyStream1T.Visible = False
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = False
            End If
        ElseIf iAddon = 4 Then
            lblSkyStreamDevice1.Visible = True
            lblSkyStreamDevice1.Text = "OEM Serial Number"
            lblSkyStreamDevice2.Text = "HH Serial Number"
            lblSkyStreamDevice2.Visible = True
            lblSkyStreamDevice3.Visible = False
            lblSkyStreamDevice4.Visible = False
            tbSkyStreamSerNum.Text = ""
            tbSkyStreamDevice1.Text = ""
            tbSkyStreamDevice2.Text = ""
            tbSkyStreamDevice1.Visible = True
            tbSkyStreamDevice2.Visible = True
            tbSkyStreamDevice3.Visible = False
            tbSkyStreamDevice4.Visible = False
            If cmbSkyStream.SelectedIndex >= -1 Then
                cbSkyStreamMonT.Visible = True
                cbSkyStream1T.Visible = True
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = True
            Else
                cbSkyStreamMonT.Visible = False
                cbSkyStream1T.Visible = False
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = False
            End If
        ElseIf iAddon = 5 Then
            ' Only code 5 shows a third device row; its text box is emptied and cbSkyStream2T is
            ' shown alongside it.
            lblSkyStreamDevice1.Visible = True
            lblSkyStreamDevice1.Text = "OEM Serial Number"
            lblSkyStreamDevice2.Text = "HH Serial Number"
            lblSkyStreamDevice3.Text = "PD Serial Number"
            lblSkyStreamDevice2.Visible = True
            lblSkyStreamDevice3.Visible = True
            lblSkyStreamDevice4.Visible = False
            tbSkyStreamSerNum.Text = ""
            tbSkyStreamDevice1.Text = ""
            tbSkyStreamDevice2.Text = ""
            tbSkyStreamDevice3.Text = ""
            tbSkyStreamDevice1.Visible = True
            tbSkyStreamDevice2.Visible = True
            tbSkyStreamDevice3.Visible = True
            tbSkyStreamDevice4.Visible = False
            If cmbSkyStream.SelectedIndex >= -1 Then
                cbSkyStreamMonT.Visible = True
                cbSkyStream1T.Visible = True
                cbSkyStream2T.Visible = True
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = True
            Else
                cbSkyStreamMonT.Visible = False
                cbSkyStream1T.Visible = False
                cbSkyStream2T.Visible = False
                cbSkyStream3T.Visible = False
                cbSkyStream4T.Visible = False
                lblT2.Visible = False
            End If
        End If
        ' Items.Item(-1) throws when nothing is selected, so the Catch blanks the group caption;
        ' both paths then focus the serial box with the caret at the end of its text.
        Try
            gbSkyStream.Text = cmbSkyStream.Items.Item(cmbSkyStream.SelectedIndex)
            tbSkyStreamSerNum.Focus()
            tbSkyStreamSerNum.SelectionStart = tbSkyStreamSerNum.TextLength
        Catch ex As Exception
            gbSkyStream.Text = ""
            tbSkyStreamSerNum.Focus()
            tbSkyStreamSerNum.SelectionStart = tbSkyStreamSerNum.TextLength
        End Try
        ' Called after the rows above are shown or hidden, since the panel height it computes
        ' reads gbSkyStream.Visible and the form height below reads pnlSerNum.Height.
        fPanelResize() 'Add 75 to make the main screen a compfortable width when loaded ie. the toolbar buttons do not move out of place.
        Me.Width = PictureBox1.Width + 75
        'Adjust Package screen size according to serial numbers and monitors selected.
        Me.Height = giScreenheight + pnlSerNum.Height + 25
        ' When the form would run past the bottom of the primary screen's working area it is cut
        ' to fit with 15 pixels to spare: a working area of 1040 and a Top of 100 give Height 925
        ' and Bottom 1025.
        If Me.Bottom > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height Then
            Me.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - (Me.Top + 15)   'Adjust Package screen size to fit on screen.
        End If
        ' Runs last, after layout and sizing, so the termination check boxes are set against the
        ' final SkyStream rows.
        SetPackageTermination()
    End Sub
    ''' <summary>
    ''' Stacks the visible monitor group boxes down pnlSerNum in the order Sidewinder, Scorpion,
    ''' SkyStream, Cobra, and sets the panel's height and width to fit them.
    ''' </summary>
    Public Sub fPanelResize()
        ' bInResize stays True while the boxes are measured and moved, and is cleared at the end
        ' of the method.
        bInResize = True
        'Adjust the serial number (pnlSerNum) panel accordingly to width of monitor.
        pnlSerNum.Height = IIf(gbSidewinder.Visible = True, gbSidewinder.Height, 0) + IIf(gbScorpion.Visible = True, gbScorpion.Height, 0) + IIf(gbCobra.Visible = True, gbCobra.Height, 0) + IIf(gbSkyStream.Visible = True, gbSkyStream.Height, 0) + 40
        ' All four boxes visible at once is refused: the Cobra choice is cleared, its box is
        ' hidden, and the method returns before any box is placed.
        If gbCobra.Visible = True And gbSidewinder.Visible = True And gbScorpion.Visible = True And gbSkyStream.Visible = True Then
            MsgBox("Too many monitors selected.")
            Me.cmbCobra.SelectedIndex = -1
            gbCobra.Visible = False
            Exit Sub
        ElseIf pnlSerNum.Visible = True Then
            ' With Cobra visible the placement matches the Else branch below, with Cobra added
            ' last beneath whichever of SkyStream, Scorpion or Sidewinder is lowest.
            If gbCobra.Visible = True Then
                If gbSidewinder.Visible = True Then
                    ' Sidewinder at Top 10 with height 120 ends at 130, so Scorpion goes to Top
                    ' 140.
                    gbSidewinder.Top = 10
                    gbSidewinder.Left = 5
                    If gbScorpion.Visible = True Then
                        gbScorpion.Top = gbSidewinder.Bottom + 10
                        gbScorpion.Left = gbSidewinder.Left
                    End If
                    ' Panel width follows Sidewinder when it is shown and Scorpion otherwise, plus
                    ' 10 pixels; the Cobra and SkyStream widths are not used.
                    pnlSerNum.Width = gbSidewinder.Width + 10
                Else
                    If gbScorpion.Visible = True Then
                        gbScorpion.Top = 10
                        gbScorpion.Left = 5
                    End If
                    pnlSerNum.Width = gbScorpion.Width + 10
                End If
                ' SkyStream goes under Scorpion if shown, else under Sidewinder, else at the top;
                ' in the first two cases its Left is taken from gbSidewinder.
                If gbSkyStream.Visible = True Then
                    If gbScorpion.Visible = True Then
                        gbSkyStream.Top = gbScorpion.Bottom + 10
                        gbSkyStream.Left = gbSidewinder.Left
                    Else
                        If gbSidewinder.Visible = True Then
                            gbSkyStream.Top = gbSidewinder.Bottom + 10
                            gbSkyStream.Left = gbSidewinder.Left
                        Else
                            gbSkyStream.Top = 10
                            gbSkyStream.Left = 5
                        End If
                    End If
                    ' Cobra always follows SkyStream when both are visible.
                    gbCobra.Top = gbSkyStream.Bottom + 10
                    gbCobra.Left = gbSkyStream.Left
                Else
                    If gbScorpion.Visible = True Then
                        gbCobra.Top = gbScorpion.Bottom + 10
                        gbCobra.Left = gbScorpion.Left
                    Else
                        If gbSidewinder.Visible = True Then
                            gbCobra.Top = gbSidewinder.Bottom + 10
                            gbCobra.Left = gbSidewinder.Left
                        Else
                            gbCobra.Top = 10
                            gbCobra.Left = 5
                        End If
                    End If
                End If
            Else
                If gbSidewinder.Visible = True Then
                    gbSidewinder.Top = 10
                    gbSidewinder.Left = 5
                    If gbScorpion.Visible = True Then
                        gbScorpion.Top = gbSidewinder.Bottom + 10
                        gbScorpion.Left = gbSidewinder.Left
                    End If
                    pnlSerNum.Width = gbSidewinder.Width + 10
                Else
                    If gbScorpion.Visible = True Then
                        gbScorpion.Top = 10
                        gbScorpion.Left = 5
                    End If
                    pnlSerNum.Width = gbScorpion.Width + 10
                End If
                If gbSkyStream.Visible = True Then
                    If gbScorpion.Visible = True Then
                        gbSkyStream.Top = gbScorpion.Bottom + 10
                        gbSkyStream.Left = gbSidewinder.Left
                    Else
                        If gbSidewinder.Visible = True Then
                            gbSkyStream.Top = gbSidewinder.Bottom + 10
                            gbSkyStream.Left = gbSidewinder.Left
                        Else
                            gbSkyStream.Top = 10
                            gbSkyStream.Left = 5
                        End If
                    End If
                End If
            End If
        End If
        bInResize = False
    End Sub


    Private Sub frmPackage_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.StyleChanged
        ' A form whose bottom lies past the working area is moved to the top edge of the screen.
        If Me.Bottom > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height Then
            Me.Top = 0                      'Add scroll bar to screen if terminations do not fit on the screen.
        End If
        ' When the panel reaches below the form's height, the vertical scroll bar is turned on,
        ' unless it is already showing.
        If Me.Height < pnlSerNum.Bottom AndAlso Not Me.VerticalScroll.Visible Then
            Me.VerticalScroll.Enabled = True
            Me.VerticalScroll.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Decides which termination check boxes are checked and shown, based on how many monitor
    ''' combos hold a choice and the code frmMain.fComboSelection returns for the Sidewinder combo.
    ''' </summary>
    Public Sub SetPackageTermination()
        'Adjust to show the EXM will accomodate the number of selections.
        If bInSetPackageTermination = False Then 'Added flag to avoid continuous loop
            ' The flag is cleared only at the end of the body, so any nested call made while the
            ' boxes below change returns at once.
            bInSetPackageTermination = True
            ' Counts the selected monitor combos, from 0 to 4. The Ralneren combo is not counted.
            Dim iNumTermsAgainstEXM As Integer = 0
            If Me.cmbSidewinder.SelectedIndex > -1 Then iNumTermsAgainstEXM += 1
            If Me.cmbScorpion.SelectedIndex > -1 Then iNumTermsAgainstEXM += 1
            If Me.cmbSkyStream.SelectedIndex > -1 Then iNumTermsAgainstEXM += 1
            If Me.cmbCobra.SelectedIndex > -1 Then iNumTermsAgainstEXM += 1
            Dim iTermMonitors As Integer = 0
            ' InStr looks for the box's name inside the literal, so only a name contained in
            ' "cbScorpionT" matches: cbScorpionT gives 1 and is checked, while cbScorpionTD1 gives
            ' 0 and is unchecked. The type test on the name string matches plain CheckBox controls
            ' only, not derived types.
            For Each ctrl As Control In gbScorpion.Controls
                If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                    Dim cb As CheckBox = ctrl
                    If InStr("cbScorpionT", cb.Name.ToString) > 0 Then
                        cb.Checked = True
                    Else
                        cb.Checked = False
                    End If
                End If
            Next
            For Each ctrl As Control In gbSidewinder.Controls
                If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                    Dim cb As CheckBox = ctrl
                    ' A result of -1 from the Sidewinder combo is treated as no Sidewinder choice,
                    ' and the Ralneren combo is asked instead.
                    iTermMonitors = frmMain.fComboSelection(Me.cmbSidewinder.Name.ToString, Me.cmbSidewinder.SelectedIndex)
                    If iTermMonitors = -1 Then
                        iTermMonitors = frmMain.fComboSelection(Me.cmbRalneren.Name.ToString, Me.cmbRalneren.SelectedIndex)
                    End If
                    ' Only cbSidewinderT can be checked, and only when the result is not 0; a
                    ' result of -1 from both combos still counts as non-zero and checks it.
                    If InStr("cbSidewinderT", cb.Name.ToString) > 0 And iTermMonitors <> 0 Then
                        cb.Checked = True
                    Else
                        cb.Checked = False
                    End If
                End If
            Next
            For Each ctrl As Control In gbSkyStream.Controls
                If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                    Dim cb As CheckBox = ctrl
                    ' Unlike the Sidewinder loop, this uses the Sidewinder result without the
                    ' Ralneren fallback.
                    iTermMonitors = frmMain.fComboSelection(Me.cmbSidewinder.Name.ToString, Me.cmbSidewinder.SelectedIndex)
                    ' cbSkyStreamMonT is checked unless exactly three monitors are chosen, the
                    ' Sidewinder code is non-zero and Cobra is hidden; for example, Sidewinder,
                    ' Scorpion and SkyStream chosen with code 1 leaves it unchecked.
                    If (InStr("cbSkyStreamMonT", cb.Name.ToString) > 0) And ((iTermMonitors = 0) Or (iNumTermsAgainstEXM <> 3) Or Me.gbCobra.Visible = True) Then
                        cb.Checked = True
                    Else
                        cb.Checked = False
                    End If
                End If
            Next
            For Each ctrl As Control In gbCobra.Controls
                If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                    Dim cb As CheckBox = ctrl
                    iTermMonitors = frmMain.fComboSelection(Me.cmbSidewinder.Name.ToString, Me.cmbSidewinder.SelectedIndex)
                    ' cbCobraT follows the same rule without the Cobra visibility test: it is
                    ' unchecked only when exactly three monitors are chosen and the Sidewinder
                    ' code is non-zero.
                    If (InStr("cbCobraT", cb.Name.ToString) > 0) And ((iTermMonitors = 0) Or (iNumTermsAgainstEXM <> 3)) Then
                        cb.Checked = True
                    Else
                        cb.Checked = False
                    End If
                End If
            Next
            iTermMonitors = frmMain.fComboSelection(Me.cmbSidewinder.Name.ToString, Me.cmbSidewinder.SelectedIndex)
            ' With exactly one monitor chosen, every check box in all four groups is hidden along
            ' with lblT1 to lblT4, while the checked states set above are kept. Each label is
            ' hidden inside its group's loop, so a group without check boxes leaves its label as
            ' it was.
            If iNumTermsAgainstEXM = 1 Then
                For Each ctrl As Control In gbSidewinder.Controls
                    If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                        Dim cb As CheckBox = ctrl
                        cb.Visible = False
                        lblT1.Visible = False
                    End If
                Next
                For Each ctrl As Control In gbScorpion.Controls
                    If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                        Dim cb As CheckBox = ctrl
                        cb.Visible = False
                        lblT2.Visible = False
                    End If
                Next
                For Each ctrl As Control In gbSkyStream.Controls
                    If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                        Dim cb As CheckBox = ctrl
                        cb.Visible = False
                        lblT3.Visible = False
                    End If
                Next
                For Each ctrl As Control In gbCobra.Controls
                    If ctrl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                        Dim cb As CheckBox = ctrl
                        cb.Visible = False
                        lblT4.Visible = False
                    End If
                Next
            Else
                ' Recomputed with the Ralneren fallback, so lblT1 shows for either combo.
                iTermMonitors = frmMain.fComboSelection(Me.cmbSidewinder.Name.ToString, Me.cmbSidewinder.SelectedIndex)
                If iTermMonitors = -1 Then
                    iTermMonitors = frmMain.fComboSelection(Me.cmbRalneren.Name.ToString, Me.cmbRalneren.SelectedIndex)
                End If
                ' This branch also runs when no monitor is chosen; lblT2 and lblT3 always show
                ' here, and lblT4 is not changed.
                If iTermMonitors <> -1 Then lblT1.Visible = True
                lblT2.Visible = True
                lblT3.Visible = True

                ' Tested on the Sidewinder result alone, without the Ralneren fallback: a 0 hides
                ' and unchecks the Sidewinder boxes.
                If frmMain.fComboSelection(Me.cmbSidewinder.Name.ToString, Me.cmbSidewinder.SelectedIndex) = 0 Then
                    lblT1.Visible = False
                    cbSidewinderT.Visible = False
                    cbSidewinderTD1.Visible = False
                    cbSidewinderT.Checked = False
                Else
                    ' The Sidewinder monitor box is checked even when it stays hidden because no
                    ' Sidewinder or Ralneren result was found.
                    cbSidewinderT.Checked = True
                    ' Each Sidewinder box shows only beside a visible text box, and only when a
                    ' Sidewinder or Ralneren result exists.
                    If tbSidewinderSerNum.Visible = True And iTermMonitors <> -1 Then cbSidewinderT.Visible = True Else cbSidewinderT.Visible = False
                    If tbSidewinderDevice1.Visible = True And iTermMonitors <> -1 Then cbSidewinderTD1.Visible = True Else cbSidewinderTD1.Visible = False
                End If

                ' These lines only ever show boxes: a box whose text box is hidden keeps whatever
                ' visibility it had, such as False from an earlier one-monitor pass.
                If tbScorpionSerNum.Visible = True Then cbScorpionT.Visible = True
                If tbScorpionDevice1.Visible = True Then cbScorpionTD1.Visible = True

                If tbSkyStreamSerNum.Visible = True Then cbSkyStreamMonT.Visible = True
                If tbSkyStreamDevice1.Visible = True Then cbSkyStream1T.Visible = True

                If tbCobraSerNum.Visible = True Then cbCobraT.Visible = True
                If tbCobraDevice1.Visible = True Then cbCobraTD1.Visible = True
            End If
            ' Cleared so the next call runs its body again.
            bInSetPackageTermination = False
        End If
    End Sub

End Class
