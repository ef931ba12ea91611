Partial Public Class frmPackage
    Inherits System.Windows.Forms.Form

#Region " Form Controls "
    'in this region, forms are manipulated based on specific control events in the form such as button clicks

#Region " Form Panel and ComboBox Functions for Ralneren "

    'called from when the combo box is selected (cmbRalneren.SelectedIndexChange event). this procedure
    'makes the panels visible for the device panels(labels, textboxes, and thermistor combo boxes), then
    'finds how many items to put into the panel.
    'this is called whenever a selected index change occurs in the combo boxes that enable that panel.
    'Take that combo box and get the index value of the combo box. this matches with the enabled items in the
    'combo box and shows, and enables, all of those controls, as needed
    Private Sub cmbRalneren_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRalneren.SelectedIndexChanged, cmbRosenbauer.SelectedIndexChanged
        'this function takes this combo box and sets the others to the initialized values, clearing it
        If (cmbRalneren.SelectedIndex <> -1) And ((cmbSidewinder.SelectedIndex <> -1) Or (cmbScorpion.SelectedIndex <> -1) Or (cmbSkyStream.SelectedIndex <> -1) Or (cmbCobra.SelectedIndex <> -1)) Then
            ' Each assignment that changes an index raises that box's SelectedIndexChanged. The
            ' reset runs only while this box has a selection, and cmbCobra's handler clears
            ' cmbRalneren only while its own index is not -1. Clearing cmbCobra here therefore
            ' does not bounce back and clear this box, and its handler just hides gbCobra.
            cmbSidewinder.SelectedIndex = -1
            cmbScorpion.SelectedIndex = -1
            cmbSkyStream.SelectedIndex = -1
            cmbCobra.SelectedIndex = -1
        End If
        Dim iRalnerenIndex As Integer = 0    'variable to call as the selected index on this form, to point to selection within the itemarray

        'set the panel containing the controls on the main form visible
        pnlSerNum.Visible = True
        'set the panel containing the controls for the Sidewinder, its visible
        gbSidewinder.Visible = True
        'clear values, set text to index 0 of the selected array
        lblSidewinderDevice1.Text = ""
        lblSidewinderDevice2.Text = ""
        lblSidewinderDevice3.Text = ""
        lblSidewinderDevice4.Text = ""
        'turn off popup screen. This says Do you want to save...?
        pnlSavePopup.Visible = False
        'vanity labels on the sidewinder panel and textbox controls, item visibility
        Me.lblSidewinderSerNum.Visible = True
        Me.tbSidewinderSerNum.Visible = True

        'item visibility, set visible to light up the combo box so that the user knows he clicked something
        'if the amount of items in the combo box is less than or equal to 10, then dropdownheight is the
        'number of items times (2 times the font size)
        If cmbRalneren.Items.Count <= 10 Then
            ' For example, 5 items at a font size of 8.25 give 5 × 16.5 = 82.5, which is rounded
            ' to 82 when stored in the integer DropDownHeight. A list with no items gives 0, which
            ' DropDownHeight rejects with an ArgumentException.
            cmbRalneren.DropDownHeight = cmbRalneren.Items.Count * (2 * cmbRalneren.Font.Size)
            'else ten items times font*2 equals the dropdownheight
            'this logic applies to all combo box functions
        Else
            cmbRalneren.DropDownHeight = 10 * (2 * cmbRalneren.Font.Size)
        End If
        cmbRalneren.DropDownHeight = cmbRalneren.Items.Count * (2 * cmbRalneren.Font.Size)
        ' An index of -1 matches no Case below, so the device labels and boxes keep their previous
        ' visibility. Only the label texts cleared above change.
        iRalnerenIndex = cmbRalneren.SelectedIndex         'set index


        'janky switch statement
        'the big logic here is that depending on the index of the combo box (iRalnerenIndex are the indexes of the elements of the selected combo box)
        'call the part label, set the text and which box is visible to the user so that only the useful boxes are available
        Select Case iRalnerenIndex
            'index 0 is the first in the array. light up the first few boxes, set the text of the controls for those boxes, and collapse the others
            '(2nd, 3rd, and 4th)
            Case 0
                ' Cases 0 to 2 set the same layout: one device field labelled OEM Serial Number
                ' plus the T and TD1 thermistor boxes. An index above 2 matches no Case and
                ' changes nothing here. Each model pick empties the serial and device boxes, so
                ' switching models discards anything already typed.
                lblSidewinderDevice1.Visible = True
                lblSidewinderDevice1.Text = "OEM Serial Number"
                lblSidewinderDevice2.Visible = False
                lblSidewinderDevice3.Visible = False
                lblSidewinderDevice4.Visible = False
                'clear the values of the textboxes on the sidewinder panel
                tbSidewinderSerNum.Text = ""
                tbSidewinderDevice1.Text = ""

                'turn on visibility of the four textboxes on the panel that correspond to devices
                tbSidewinderDevice1.Visible = True
                tbSidewinderDevice2.Visible = False
                tbSidewinderDevice3.Visible = False
                tbSidewinderDevice4.Visible = False
                'if the index of the selected item is GREATER THAN ZERO OR -1, then light up the combo boxes and the label for its The visibility of the thermostat combo boxes
                'then light up the match combo box
                If cmbRalneren.SelectedIndex >= -1 Then
                    cbSidewinderT.Visible = True
                    cbSidewinderTD1.Visible = True
                    cbSidewinderTD2.Visible = False
                    cbSidewinderTD3.Visible = False
                    cbSidewinderTD4.Visible = False
                    lblT1.Visible = True
                    'else don't light up the other combo boxes and hide the label
                Else
                    cbSidewinderT.Visible = False
                    cbSidewinderTD1.Visible = False
                    cbSidewinderTD2.Visible = False
                    cbSidewinderTD3.Visible = False
                    cbSidewinderTD4.Visible = False
                    lblT1.Visible = False
                End If
            Case 1
                lblSidewinderDevice1.Visible = True
                lblSidewinderDevice1.Text = "OEM Serial Number"
                lblSidewinderDevice2.Visible = False
                lblSidewinderDevice3.Visible = False
                lblSidewinderDevice4.Visible = False
                tbSidewinderSerNum.Text = ""
                tbSidewinderDevice1.Text = ""

                tbSidewinderDevice1.Visible = True
                tbSidewinderDevice2.Visible = False
                tbSidewinderDevice3.Visible = False
                tbSidewinderDevice4.Visible = False
                If cmbRalneren.SelectedIndex >= -1 Then
                    cbSidewinderT.Visible = True
                    cbSidewinderTD1.Visible = True
                    cbSidewinderTD2.Visible = False
                    cbSidewinderTD3.Visible = False
                    cbSidewinderTD4.Visible = False
                    lblT1.Visible = True

                Else
                    cbSidewinderT.Visible = False
                    cbSidewinderTD1.Visible = False
                    cbSidewinderTD2.Visible = False
                    cbSidewinderTD3.Visible = False
                    cbSidewinderTD4.Visible = False
                    lblT1.Visible = False
                End If
            Case 2
                lblSidewinderDevice1.Visible = True
                lblSidewinderDevice1.Text = "OEM Serial Number"
                lblSidewinderDevice2.Visible = False
                lblSidewinderDevice3.Visible = False
                lblSidewinderDevice4.Visible = False
                tbSidewinderSerNum.Text = ""
                tbSidewinderDevice1.Text = ""

                tbSidewinderDevice1.Visible = True
                tbSidewinderDevice2.Visible = False
                tbSidewinderDevice3.Visible = False
                tbSidewinderDevice4.Visible = False
                If cmbRalneren.SelectedIndex >= -1 Then
                    cbSidewinderT.Visible = True
                    cbSidewinderTD1.Visible = True
                    cbSidewinderTD2.Visible = False
                    cbSidewinderTD3.Visible = False
                    cbSidewinderTD4.Visible = False
                    lblT1.Visible = True
                Else
                    cbSidewinderT.Visible = False
                    cbSidewinderTD1.Visible = False
                    cbSidewinderTD2.Visible = False
                    cbSidewinderTD3.Visible = False
                    cbSidewinderTD4.Visible = False
                    lblT1.Visible = False
                End If
        End Select

        'name the group box after the model that belongs to the selected index, then put the cursor
        'at the end of the serial number textbox
        Try
            ' Items 0 and 1 title the group Ralneren 7100 and item 2 titles it Ralneren 7300. Any
            ' other index leaves the previous title.
            If ((cmbRalneren.SelectedIndex = 0) Or (cmbRalneren.SelectedIndex = 1)) Then
                Me.gbSidewinder.Text = "Ralneren 7100"
                ' Focus followed by SelectionStart at TextLength puts the caret at the end of the
                ' serial box. The Cases above have just emptied that box.
                Me.tbSidewinderSerNum.Focus()
                tbSidewinderSerNum.SelectionStart = Me.tbSidewinderSerNum.TextLength
                'this is the same for all the other eexternal form combo box selects
            ElseIf cmbRalneren.SelectedIndex = 2 Then
                Me.gbSidewinder.Text = "Ralneren 7300"
                Me.tbSidewinderSerNum.Focus()
                tbSidewinderSerNum.SelectionStart = Me.tbSidewinderSerNum.TextLength
            End If
        Catch ex As Exception                       'this error occurred once when the form title was set to itemarray(15), which is out of bounds. I changed the array item index to 14 and there was no crash. Try and catch fix
            ' Any exception while titling blanks the group title but still moves focus to the
            ' serial box.
            Me.gbSidewinder.Text = ""
            Me.tbSidewinderSerNum.Focus()
            tbSidewinderSerNum.SelectionStart = Me.tbSidewinderSerNum.TextLength
        End Try
        'this hides the whole panel that contains the combo boxes
        If cmbRalneren.SelectedIndex = -1 Then
            ' With no selection the group is hidden again after being made visible above. Its
            ' fields are not reset, since no Case ran.
            Me.gbSidewinder.Visible = False
        End If

        'call void function that configures the layout of the new panel. see that function for its definitions and purposes
        fPanelResize()

        'change the height of this form to the original form height, plus height of the panel declared in fPanelResize(),
        ' plus about 25 pixels of spacing at the bottom
        Me.Height = giScreenheight + pnlSerNum.Height + 25

        'set width of this form to width of picture box (width of window) plus 75
        Me.Width = PictureBox1.Width + 75
        'if the bottom of the form is bigger than the height of the screen, change the height to fit the screen
        If Me.Bottom > Screen.PrimaryScreen.WorkingArea.Height Then
            ' This caps the form so its bottom sits 15 pixels above the working area height. For
            ' example, a working height of 1040 and a Top of 100 give 1040 − (100 + 15) = 925, so
            ' Bottom becomes 1025.
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - (Me.Top + 15)
        End If

        'set Termination for this device
        SetPackageTermination()

        'set panel for the scorpion, same as everything above
        Dim iScorpionIndex As Integer = 0
        ' The Scorpion group is driven by the same cmbRalneren index, so one Ralneren choice fills
        ' both the Sidewinder and Scorpion groups.
        pnlSerNum.Visible = True
        gbScorpion.Visible = True
        lblScorpionDevice1.Text = ""
        lblScorpionDevice2.Text = ""
        lblScorpionDevice3.Text = ""
        lblScorpionDevice4.Text = ""
        pnlSavePopup.Visible = False
        If cmbRalneren.Items.Count <= 10 Then
            cmbRalneren.DropDownHeight = cmbRalneren.Items.Count * (2 * cmbRalneren.Font.Size)
        Else
            cmbRalneren.DropDownHeight = 10 * (2 * cmbRalneren.Font.Size)
        End If
        cmbRalneren.DropDownHeight = cmbRalneren.Items.Count * (2 * cmbRalneren.Font.Size)        'set index

        'this part will set the second device. the sidewinder and the scorpion panels
        'work identically
        'see function above for descriptions of code this is commented and works exactly the same in all other
        'form panel functions like this one for both combo boxes
        If cmbRalneren.SelectedIndex = -1 Then
            ' The group is hidden only after being shown above, so an empty selection leaves
            ' gbScorpion hidden but still clears its label texts.
            Me.gbScorpion.Visible = False
        End If
        Me.lblScorpionSerNum.Visible = True
        Me.tbScorpionSerNum.Visible = True


        ' Again, -1 or an index above 2 matches no Case and leaves the Scorpion fields as they
        ' were.
        iScorpionIndex = cmbRalneren.SelectedIndex
        Select Case iScorpionIndex
            Case 0
                lblScorpionDevice1.Visible = True
                lblScorpionDevice1.Text = "OEM Serial Number"
                lblScorpionDevice2.Visible = False
                lblScorpionDevice3.Visible = False
                lblScorpionDevice4.Visible = False
                tbScorpionSerNum.Text = ""
                tbScorpionDevice1.Text = ""
                tbScorpionDevice2.Text = ""
                tbScorpionDevice1.Visible = True
                tbScorpionDevice2.Visible = False
                tbScorpionDevice3.Visible = False
                tbScorpionDevice4.Visible = False
                If cmbRalneren.SelectedIndex >= 0 Then
                    cbScorpionT.Visible = True
                    cbScorpionTD1.Visible = True
                    cbScorpionTD2.Visible = False
                    cbScorpionTD3.Visible = False
                    cbScorpionTD4.Visible = False
                    lblT2.Visible = True
                Else
                    cbScorpionT.Visible = False
                    cbScorpionTD1.Visible = False
                    cbScorpionTD2.Visible = False
                    cbScorpionTD3.Visible = False
                    cbScorpionTD4.Visible = False
                    lblT2.Visible = False
                End If
            Case 1
                lblScorpionDevice1.Visible = True
                lblScorpionDevice1.Text = "OEM Serial Number"
                lblScorpionDevice2.Visible = False
                lblScorpionDevice3.Visible = False
                lblScorpionDevice4.Visible = False
                tbScorpionSerNum.Text = ""
                tbScorpionDevice1.Text = ""
                tbScorpionDevice2.Text = ""

                tbScorpionDevice1.Visible = True
                tbScorpionDevice2.Visible = False
                tbScorpionDevice3.Visible = False
                tbScorpionDevice4.Visible = False
                If cmbRalneren.SelectedIndex >= 0 Then
                    cbScorpionT.Visible = True
                    cbScorpionTD1.Visible = True
                    cbScorpionTD2.Visible = False
                    cbScorpionTD3.Visible = False
                    cbScorpionTD4.Visible = False
                    lblT2.Visible = True
                Else
                    cbScorpionT.Visible = False
                    cbScorpionTD1.Visible = False
                    cbScorpionTD2.Visible = False
                    cbScorpionTD3.Visible = False
                    cbScorpionTD4.Visible = False
                    lblT2.Visible = False
                End If
            Case 2
                lblScorpionDevice1.Visible = True
                lblScorpionDevice1.Text = "OEM Serial Number"
                lblScorpionDevice2.Visible = False
                lblScorpionDevice3.Visible = False
                lblScorpionDevice4.Visible = False
                tbScorpionSerNum.Text = ""
                tbScorpionDevice1.Text = ""
                tbScorpionDevice2.Text = ""

                tbScorpionDevice1.Visible = True
                tbScorpionDevice2.Visible = False
                tbScorpionDevice3.Visible = False
                tbScorpionDevice4.Visible = False
                If cmbRalneren.SelectedIndex >= 0 Then
                    cbScorpionT.Visible = True
                    cbScorpionTD1.Visible = True
                    cbScorpionTD2.Visible = False
                    cbScorpionTD3.Visible = False
                    cbScorpionTD4.Visible = False
                    lblT2.Visible = True
                Else
                    cbScorpionT.Visible = False
                    cbScorpionTD1.Visible = False
                    cbScorpionTD2.Visible = False
                    cbScorpionTD3.Visible = False
                    cbScorpionTD4.Visible = False
                    lblT2.Visible = False
                End If
        End Select

        Try
            ' Here item 0 titles the group Ralneren 7100, and items 1 and 2 title it Ralneren
            ' 7300.
            If cmbRalneren.SelectedIndex = 0 Then
                Me.gbScorpion.Text = "Ralneren 7100"
                Me.tbSidewinderSerNum.Focus()
                tbSidewinderSerNum.SelectionStart = Me.tbScorpionSerNum.TextLength
            ElseIf ((cmbRalneren.SelectedIndex = 2) Or (cmbRalneren.SelectedIndex = 1)) Then
                Me.gbScorpion.Text = "Ralneren 7300"
                Me.tbSidewinderSerNum.Focus()
                tbSidewinderSerNum.SelectionStart = Me.tbScorpionSerNum.TextLength
            End If
        Catch ex As Exception
            Me.gbScorpion.Text = ""
            Me.tbSidewinderSerNum.Focus()
            tbSidewinderSerNum.SelectionStart = Me.tbScorpionSerNum.TextLength
        End Try

        'call void method containing sizing information. see the function itself for an explanation
        fPanelResize()

        'set the height and width of this form the same as above
        Me.Width = PictureBox1.Width + 75
        ' This starts from giScreenheight rather than the current height, so it replaces the size
        ' set after the Sidewinder layout instead of adding to it.
        Me.Height = giScreenheight + pnlSerNum.Height + 25
        If Me.Bottom > Screen.PrimaryScreen.WorkingArea.Height Then
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - (Me.Top + 15)
        End If

        SetPackageTermination()
    End Sub

#End Region

#Region " Form Panel and ComboBox Functions for Cobra "

    'called from when the combo box is selected (cmbCobra.SelectedIndexChange event). this procedure
    'makes the panels visible for the device panels(labels, textboxes, and thermistor combo boxes), then
    'finds how many items to put into the panel.
    'this is called whenever a selected index change occurs in the combo boxes that enable that panel.
    Private Sub cmbCobra_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCobra.SelectedIndexChanged

        ' This handler is bound only to cmbCobra, so cmbSelect is that box. The implicit cast from
        ' Object relies on that.
        Dim cmbSelect As ComboBox = sender          'get the combo box information out of this object called sender
        If cmbSelect.SelectedIndex <> -1 Then
            ' Clearing cmbRalneren raises its handler with index -1. That handler skips its own
            ' reset and hides gbSidewinder and gbScorpion. The clear happens only while cmbCobra
            ' has a selection, so when the Ralneren handler clears cmbCobra it does not loop back
            ' here.
            cmbRalneren.SelectedIndex = -1
        End If
        'see big description above
        Dim iPackageType As Integer = 0
        pnlSerNum.Visible = True
        gbCobra.Visible = True
        lblCobraDevice1.Text = ""
        lblCobraDevice2.Text = ""
        lblCobraDevice3.Text = ""
        lblCobraDevice4.Text = ""
        pnlSavePopup.Visible = False
        Me.lblCobraSerNum.Visible = True
        Me.tbCobraSerNum.Visible = True
        If cmbSelect.Items.Count <= 10 Then
            cmbSelect.DropDownHeight = cmbSelect.Items.Count * (2 * cmbSelect.Font.Size)
        Else
            cmbSelect.DropDownHeight = 10 * (2 * cmbSelect.Font.Size)
        End If
        cmbSelect.DropDownHeight = cmbSelect.Items.Count * (2 * cmbSelect.Font.Size)        'set index

        'this function reads all the combo boxes in a list to find out what kind of controller is selected. this is either modape or v2
        'if that controller box is shown, then it shows
        iPackageType = frmMain.fComboSelection(cmbSelect.Name.ToString, cmbSelect.SelectedIndex)

        ' The Cases are the codes returned by frmMain.fComboSelection for this box and index, not
        ' raw list positions. Any other code leaves the Cobra fields unchanged.
        Select Case iPackageType
            ' Codes 0 and 2 label the first device PM Serial Number and code 1 labels it OEM
            ' Serial Number. All three show a second field labelled HH Serial Number.
            Case 0
                lblCobraDevice1.Visible = True
                lblCobraDevice1.Text = "PM Serial Number"
                lblCobraDevice2.Text = "HH Serial Number"
                lblCobraDevice2.Visible = True
                lblCobraDevice3.Visible = False
                lblCobraDevice4.Visible = False
                tbCobraSerNum.Text = ""
                tbCobraDevice1.Text = ""
                tbCobraDevice2.Text = ""
                tbCobraDevice1.Visible = True
                tbCobraDevice2.Visible = True
                tbCobraDevice3.Visible = False
                tbCobraDevice4.Visible = False
                If cmbCobra.SelectedIndex >= -1 Then
                    cbCobraT.Visible = True
                    cbCobraTD1.Visible = True
                    cbCobraTD2.Visible = False
                    cbCobraTD3.Visible = False
                    cbCobraTD4.Visible = False
                    ' lblT1 is also toggled by the Ralneren handler for the Sidewinder group, so
                    ' whichever handler runs last decides its visibility.
                    lblT1.Visible = True
                Else
                    cbCobraT.Visible = False
                    cbCobraTD1.Visible = False
                    cbCobraTD2.Visible = False
                    cbCobraTD3.Visible = False
                    cbCobraTD4.Visible = False
                    lblT1.Visible = False
                End If
            Case 1
                lblCobraDevice1.Visible = True
                lblCobraDevice1.Text = "OEM Serial Number"
                lblCobraDevice2.Text = "HH Serial Number"
                lblCobraDevice2.Visible = True
                lblCobraDevice3.Visible = False
                lblCobraDevice4.Visible = False
                tbCobraSerNum.Text = ""
                tbCobraDevice1.Text = ""
                tbCobraDevice2.Text = ""
                tbCobraDevice1.Visible = True
                tbCobraDevice2.Visible = True
                tbCobraDevice3.Visible = False
                tbCobraDevice4.Visible = False
                If cmbCobra.SelectedIndex >= -1 Then
                    cbCobraT.Visible = True
                    cbCobraTD1.Visible = True
                    cbCobraTD2.Visible = False
                    cbCobraTD3.Visible = False
                    cbCobraTD4.Visible = False
                    lblT1.Visible = True

                Else
                    cbCobraT.Visible = False
                    cbCobraTD1.Visible = False
                    cbCobraTD2.Visible = False
                    cbCobraTD3.Visible = False
                    cbCobraTD4.Visible = False
                    lblT1.Visible = False
                End If
            Case 2
                lblCobraDevice1.Visible = True
                lblCobraDevice1.Text = "PM Serial Number"
                lblCobraDevice2.Text = "HH Serial Number"
                lblCobraDevice2.Visible = True
                lblCobraDevice3.Visible = False
                lblCobraDevice4.Visible = False
                tbCobraSerNum.Text = ""
                tbCobraDevice1.Text = ""
                tbCobraDevice2.Text = ""
                tbCobraDevice1.Visible = True
                tbCobraDevice2.Visible = True
                tbCobraDevice3.Visible = False
                tbCobraDevice4.Visible = False
                If cmbCobra.SelectedIndex >= -1 Then
                    cbCobraT.Visible = True
                    cbCobraTD1.Visible = True
                    cbCobraTD2.Visible = False
                    cbCobraTD3.Visible = False
                    cbCobraTD4.Visible = False
                    lblT1.Visible = True
                Else
                    cbCobraT.Visible = False
                    cbCobraTD1.Visible = False
                    cbCobraTD2.Visible = False
                    cbCobraTD3.Visible = False
                    cbCobraTD4.Visible = False
                    lblT1.Visible = False
                End If
        End Select

        'this will read the selected item and name the groupbox based on what is selected in the combo box
        Try
            ' With nothing selected, Items.Item(-1) throws ArgumentOutOfRangeException, so the
            ' catch leaves the title blank. Otherwise the selected item is converted to the group
            ' title text.
            Me.gbCobra.Text = cmbSelect.Items.Item(cmbSelect.SelectedIndex)
            Me.tbCobraSerNum.Focus()
            tbCobraSerNum.SelectionStart = Me.tbCobraSerNum.TextLength
        Catch ex As Exception
            Me.gbCobra.Text = ""
            Me.tbCobraSerNum.Focus()
            tbCobraSerNum.SelectionStart = Me.tbCobraSerNum.TextLength
        End Try

        ' This runs after the title step, so a cleared box hides gbCobra even though the steps
        ' above showed it.
        If cmbSelect.SelectedIndex = -1 Then
            Me.gbCobra.Visible = False
        End If

        'call void method containing sizing information. see the function itself for an explanation
        fPanelResize()
        Me.Height = giScreenheight + pnlSerNum.Height + 25
        Me.Width = PictureBox1.Width + 75
        If Me.Bottom > Screen.PrimaryScreen.WorkingArea.Height Then
            ' This is the same cap as in the Ralneren handler: the form's bottom ends 15 pixels
            ' above the working area height.
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - (Me.Top + 15)
        End If
        SetPackageTermination()

    End Sub

#End Region

#End Region

End Class
