' Handles the Scorpion part of the package form and the checks shared by all four product groups.
' Picking a Scorpion model asks frmMain.fComboSelection for a package code, which decides which
' serial number fields and termination boxes appear, then sizes the form and calls
' SetPackageTermination. Every serial box filters keys to digits and, on each text change, reruns
' OpenSavePanel, which shows the save popup only when each visible box in each visible group holds
' six characters. Each termination check box routes through cbCheckChanges, which uses
' fCountTerminations to keep at most two boxes checked across visible groups. ClearSelections
' resets all four groups and shrinks the form back to giScreenheight.
Partial Public Class frmPackage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Delegates to ClearSelections, which is Public and so can also be called from outside the
    ''' form.
    ''' </summary>
    Private Sub btnClearSelections_Click(sender As System.Object, e As System.EventArgs) Handles btnClearSelections.Click
        ClearSelections()
    End Sub
    ''' <summary>
    ''' Acts only once a model is already chosen; with no selection nothing here changes. The height
    ''' allows two font sizes per item and caps at ten items, so with a font size of 8.25 and 4
    ''' items it is 4 * 16.5 = 66 pixels, and with 14 items it stops at 10 * 16.5 = 165.
    ''' </summary>
    Private Sub cmbScorpion_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmbScorpion.MouseDown
        If cmbScorpion.SelectedIndex <> -1 Then
            If cmbScorpion.Items.Count <= 10 Then
                cmbScorpion.DropDownHeight = cmbScorpion.Items.Count * (cmbScorpion.Font.Size * 2)
            Else
                cmbScorpion.DropDownHeight = 10 * (cmbScorpion.Font.Size * 2)
            End If
            cmbScorpion.DropDownStyle = ComboBoxStyle.DropDownList 'Lock combobox selection width to box width
            cmbScorpion.DroppedDown = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the Scorpion group for the chosen model: it resets the labels, gets a package code,
    ''' shows the matching serial and termination fields, resizes the form and finally reapplies the
    ''' terminations.
    ''' </summary>
    Private Sub cmbScorpion_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbScorpion.SelectedIndexChanged
        ' The Scorpion and Ralneren selections exclude each other, so picking a Scorpion model
        ' clears any Ralneren choice.
        If (cmbScorpion.SelectedIndex <> -1) And (cmbRalneren.SelectedIndex <> -1) Then
            cmbRalneren.SelectedIndex = -1
        End If

        Dim iPackageType As Integer = 0

        ' The serial panel and group are shown and the four device labels wiped before the branch
        ' below relabels only the ones its package code needs. The save popup is hidden because
        ' every branch also empties the serial boxes.
        pnlSerNum.Visible = True
        gbScorpion.Visible = True
        lblScorpionDevice1.Text = ""
        lblScorpionDevice2.Text = ""
        lblScorpionDevice3.Text = ""
        lblScorpionDevice4.Text = ""
        pnlSavePopup.Visible = False

        ' Same ten-item cap as the mouse-down handler, at two font sizes of height per item.
        If cmbScorpion.Items.Count <= 10 Then
            cmbScorpion.DropDownHeight = cmbScorpion.Items.Count * (cmbScorpion.Font.Size * 2)
        Else
            cmbScorpion.DropDownHeight = 10 * (cmbScorpion.Font.Size * 2)
        End If

        cmbScorpion.DropDownHeight = cmbScorpion.Items.Count * (cmbScorpion.Font.Size * 2)
        ' With no model chosen (index -1, as after ClearSelections) the group is hidden, but the
        ' code below still runs and relabels its fields.
        If cmbScorpion.SelectedIndex = -1 Then
            gbScorpion.Visible = False
        End If

        lblScorpionSerNum.Visible = True
        tbScorpionSerNum.Visible = True
        ' The combo's name and selected index go to frmMain.fComboSelection, whose returned
        ' package code picks one of the branches below. A code outside 0 to 8 matches none, which
        ' leaves the device labels blank and field visibility as it was.
        iPackageType = frmMain.fComboSelection(cmbScorpion.Name.ToString(), cmbScorpion.SelectedIndex)

        ' Code 0 shows a single device field, labelled for the HH serial number. Codes 1 to 8 each
        ' show two fields: the first is labelled PM or OEM and the second HH.
        If iPackageType = 0 Then ' Lt, T or TD1 Device Configuration Option - HH serial number only
            lblScorpionDevice1.Visible = True
            lblScorpionDevice1.Text = "HH Serial Number"
            lblScorpionDevice2.Text = ""
            lblScorpionDevice2.Visible = False
            lblScorpionDevice3.Visible = False
            lblScorpionDevice4.Visible = False

            ' Clearing the serial boxes raises TextChanged for any box whose text actually
            ' changes, which reruns OpenSavePanel and keeps the save popup hidden until new
            ' serials are typed. The device 3 and 4 boxes are hidden but not cleared.
            tbScorpionSerNum.Text = "" : tbScorpionDevice1.Text = "" : tbScorpionDevice2.Text = ""
            tbScorpionDevice1.Visible = True
            tbScorpionDevice2.Visible = False
            tbScorpionDevice3.Visible = False
            tbScorpionDevice4.Visible = False

            ' In every branch only the T and TD1 termination boxes appear, and only while a model
            ' is selected; TD2 to TD4 stay hidden.
            If cmbScorpion.SelectedIndex >= 0 Then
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

        ElseIf iPackageType = 1 Or iPackageType = 7 Then 'T or TD1 Device Coniguration - Pump serial number and HH serial number
            lblScorpionDevice1.Visible = True
            lblScorpionDevice1.Text = "PM Serial Number"
            lblScorpionDevice2.Text = "HH Serial Number"
            lblScorpionDevice2.Visible = True
            lblScorpionDevice3.Visible = False
            lblScorpionDevice4.Visible = False

            tbScorpionSerNum.Text = "" : tbScorpionDevice1.Text = "" : tbScorpionDevice2.Text = ""
            tbScorpionDevice1.Visible = True
            tbScorpionDevice2.Visible = True
            tbScorpionDevice3.Visible = False
            tbScorpionDevice4.Visible = False

            If cmbScorpion.SelectedIndex >= 0 Then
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

        ElseIf iPackageType = 2 Or iPackageType = 8 Then ' OEM and T, OEM and TD1
            lblScorpionDevice1.Visible = True
            lblScorpionDevice1.Text = "OEM Serial Number"
            lblScorpionDevice2.Text = "HH Serial Number"
            lblScorpionDevice2.Visible = True
            lblScorpionDevice3.Visible = False
            lblScorpionDevice4.Visible = False

            tbScorpionSerNum.Text = "" : tbScorpionDevice1.Text = "" : tbScorpionDevice2.Text = ""
            tbScorpionDevice1.Visible = True
            tbScorpionDevice2.Visible = True
            tbScorpionDevice3.Visible = False
            tbScorpionDevice4.Visible = False

            If cmbScorpion.SelectedIndex >= 0 Then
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
        ElseIf iPackageType = 3 Then 'OEM serial number, HH serial number
            lblScorpionDevice1.Visible = True
            lblScorpionDevice1.Text = "OEM Serial Number"
            lblScorpionDevice2.Text = "HH Serial Number"
            lblScorpionDevice2.Visible = True
            lblScorpionDevice3.Visible = False
            lblScorpionDevice4.Visible = False

            tbScorpionSerNum.Text = "" : tbScorpionDevice1.Text = "" : tbScorpionDevice2.Text = ""
            tbScorpionDevice1.Visible = True
            tbScorpionDevice2.Visible = True
            tbScorpionDevice3.Visible = False
            tbScorpionDevice4.Visible = False

            If cmbScorpion.SelectedIndex >= 0 Then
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
        ElseIf iPackageType = 4 Then 'PM serial number, HH serial number
            lblScorpionDevice1.Visible = True
            lblScorpionDevice1.Text = "PM Serial Number"
            lblScorpionDevice2.Text = "HH Serial Number"
            lblScorpionDevice2.Visible = True
            lblScorpionDevice3.Visible = False
            lblScorpionDevice4.Visible = False

            tbScorpionSerNum.Text = "" : tbScorpionDevice1.Text = "" : tbScorpionDevice2.Text = ""
            tbScorpionDevice1.Visible = True
            tbScorpionDevice2.Visible = True
            tbScorpionDevice3.Visible = False
            tbScorpionDevice4.Visible = False

            If cmbScorpion.SelectedIndex >= 0 Then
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
        ElseIf iPackageType = 5 Then 'PM serial number, HH serial number
            lblScorpionDevice1.Visible = True
            lblScorpionDevice1.Text = "PM Serial Number"
            lblScorpionDevice2.Text = "HH Serial Number"
            lblScorpionDevice2.Visible = True
            lblScorpionDevice3.Visible = False
            lblScorpionDevice4.Visible = False

            tbScorpionSerNum.Text = "" : tbScorpionDevice1.Text = "" : tbScorpionDevice2.Text = ""
            tbScorpionDevice1.Visible = True
            tbScorpionDevice2.Visible = True
            tbScorpionDevice3.Visible = False
            tbScorpionDevice4.Visible = False

            If cmbScorpion.SelectedIndex >= 0 Then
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
        ElseIf iPackageType = 6 Then 'PM serial number, HH serial number
            lblScorpionDevice1.Visible = True
            lblScorpionDevice1.Text = "PM Serial Number"
            lblScorpionDevice2.Text = "HH Serial Number"
            lblScorpionDevice2.Visible = True
            lblScorpionDevice3.Visible = False
            lblScorpionDevice4.Visible = False

            tbScorpionSerNum.Text = "" : tbScorpionDevice1.Text = "" : tbScorpionDevice2.Text = ""
            tbScorpionDevice1.Visible = True
            tbScorpionDevice2.Visible = True
            tbScorpionDevice3.Visible = False
            tbScorpionDevice4.Visible = False

            If cmbScorpion.SelectedIndex >= 0 Then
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
        End If

        ' When SelectedIndex is -1, Items(-1) throws an ArgumentOutOfRangeException, so the Catch
        ' path blanks the group title instead. Both paths move focus to the main serial box and
        ' put the caret at the end of its text.
        Try
            gbScorpion.Text = cmbScorpion.Items(cmbScorpion.SelectedIndex)
            tbScorpionSerNum.Focus()
            tbScorpionSerNum.SelectionStart = tbScorpionSerNum.TextLength
        Catch ex As Exception
            gbScorpion.Text = ""
            tbScorpionSerNum.Focus()
            tbScorpionSerNum.SelectionStart = tbScorpionSerNum.TextLength
        End Try

        fPanelResize()
        ' Width follows the picture box plus 75, and height is giScreenheight plus the serial
        ' panel plus 25. If that pushes the bottom past the primary screen's working area, the
        ' height is cut back: with a working area 1040 tall and the form's Top at 100, the height
        ' becomes 1040 - 115 = 925.
        Me.Width = PictureBox1.Width + 75
        Me.Height = giScreenheight + pnlSerNum.Height + 25
        ' A height change raises Resize, where frmPackage_Resize may add a vertical scroll bar
        ' when the form ends up shorter than the serial panel.
        If Me.Bottom > Screen.PrimaryScreen.WorkingArea.Height Then
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - (Me.Top + 15)
        End If
        ' This runs after the layout and field visibility are final, because fCountTerminations
        ' counts only boxes in visible groups.
        SetPackageTermination()
    End Sub
    ''' <summary>
    ''' Every serial and device box of all four products shares this filter. Digits, Tab, Backspace
    ''' and Chr(127) pass; for any other key InStr returns 0, and the handler replaces the key with
    ''' Chr(0).
    ''' </summary>
    Private Sub tbNumeric_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tbScorpionSerNum.KeyPress, tbSkyStreamSerNum.KeyPress, tbCobraSerNum.KeyPress, tbSidewinderSerNum.KeyPress, tbScorpionDevice1.KeyPress, tbCobraDevice1.KeyPress, tbSidewinderDevice1.KeyPress, tbScorpionDevice2.KeyPress, tbSkyStreamDevice1.KeyPress, tbCobraDevice2.KeyPress, tbSidewinderDevice2.KeyPress, tbScorpionDevice3.KeyPress, tbSkyStreamDevice2.KeyPress, tbCobraDevice3.KeyPress, tbSidewinderDevice3.KeyPress, tbScorpionDevice4.KeyPress, tbSkyStreamDevice3.KeyPress, tbCobraDevice4.KeyPress, tbSidewinderDevice4.KeyPress, tbSkyStreamDevice4.KeyPress
        If InStr("0123456789" & vbTab & vbBack & Chr(127), e.KeyChar.ToString) = 0 Then e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Sets a six-character limit on the box whose text changed, matching the length OpenSavePanel
    ''' requires, then rechecks whether the save popup may appear. Assigning sender to a TextBox
    ''' variable relies on every handled control being a TextBox.
    ''' </summary>
    Private Sub tbNumeric_TextChanged(sender As Object, e As System.EventArgs) Handles tbScorpionSerNum.TextChanged, tbSkyStreamSerNum.TextChanged, tbCobraSerNum.TextChanged, tbSidewinderSerNum.TextChanged, tbScorpionDevice1.TextChanged, tbCobraDevice1.TextChanged, tbSidewinderDevice1.TextChanged, tbScorpionDevice2.TextChanged, tbSkyStreamDevice1.TextChanged, tbCobraDevice2.TextChanged, tbSidewinderDevice2.TextChanged, tbScorpionDevice3.TextChanged, tbSkyStreamDevice2.TextChanged, tbCobraDevice3.TextChanged, tbSidewinderDevice3.TextChanged, tbScorpionDevice4.TextChanged, tbSkyStreamDevice3.TextChanged, tbCobraDevice4.TextChanged, tbSidewinderDevice4.TextChanged, tbSkyStreamDevice4.TextChanged
        Dim tbSerial As TextBox
        tbSerial = sender
        tbSerial.MaxLength = 6
        OpenSavePanel()
    End Sub
    ''' <summary>
    ''' Returns the form to its no-selection state. Setting a combo's SelectedIndex to -1 can raise
    ''' that combo's SelectedIndexChanged handler, and the Scorpion handler makes pnlSerNum visible.
    ''' For that reason, the panel is hidden only after every combo has been reset.
    ''' </summary>
    Public Sub ClearSelections()
        ' All four groups start hidden so that no product's fields stay on screen after the reset.
        gbSidewinder.Visible = False : gbScorpion.Visible = False : gbSkyStream.Visible = False : gbCobra.Visible = False
        If cmbSidewinder.Items.Count <= 10 Then
            cmbSidewinder.DropDownHeight = cmbSidewinder.Items.Count * (cmbSidewinder.Font.Size * 2)
        Else
            cmbSidewinder.DropDownHeight = 10 * (cmbSidewinder.Font.Size * 2)
        End If
        cmbSidewinder.SelectedIndex = -1
        If cmbScorpion.Items.Count <= 10 Then
            cmbScorpion.DropDownHeight = cmbScorpion.Items.Count * (cmbScorpion.Font.Size * 2)
        Else
            cmbScorpion.DropDownHeight = 10 * (cmbScorpion.Font.Size * 2)
        End If
        cmbScorpion.SelectedIndex = -1
        If cmbSkyStream.Items.Count <= 10 Then
            cmbSkyStream.DropDownHeight = cmbSkyStream.Items.Count * (cmbSkyStream.Font.Size * 2)
        Else
            cmbSkyStream.DropDownHeight = 10 * (cmbSkyStream.Font.Size * 2)
        End If
        cmbSkyStream.SelectedIndex = -1
        cmbRalneren.SelectedIndex = -1
        ' The Cobra list is only touched when it has items; with an empty list its dropdown height
        ' and selection are left alone.
        If cmbCobra.Items.Count <> 0 Then
            If cmbCobra.Items.Count <= 10 Then
                cmbCobra.DropDownHeight = cmbCobra.Items.Count * (cmbCobra.Font.Size * 2)
            Else
                cmbCobra.DropDownHeight = 10 * (cmbCobra.Font.Size * 2)
            End If
            cmbCobra.SelectedIndex = -1
        End If
        pnlSerNum.Visible = False
        ' Height returns to giScreenheight alone, without the extra serial panel height that is
        ' added when a model is picked.
        Me.Height = giScreenheight
        Me.Width = PictureBox1.Width + 75

        ' Hides the per-device labels, serial boxes and termination check boxes for each product
        ' so the next selection starts from nothing visible. Text in the boxes is kept here; the
        ' Scorpion handler clears its own boxes when a model is picked.
        lblSidewinderDevice1.Visible = False : lblSidewinderDevice2.Visible = False : lblSidewinderDevice3.Visible = False : lblSidewinderDevice4.Visible = False : lblSidewinderSerNum.Visible = False : tbSidewinderSerNum.Visible = False
        tbSidewinderDevice1.Visible = False : tbSidewinderDevice2.Visible = False : tbSidewinderDevice3.Visible = False : tbSidewinderDevice4.Visible = False
        lblScorpionDevice1.Visible = False : lblScorpionDevice2.Visible = False : lblScorpionDevice3.Visible = False : lblScorpionDevice4.Visible = False : lblScorpionSerNum.Visible = False : tbScorpionSerNum.Visible = False
        tbScorpionDevice1.Visible = False : tbScorpionDevice2.Visible = False : tbScorpionDevice3.Visible = False : tbScorpionDevice4.Visible = False
        cbScorpionT.Visible = False : cbScorpionTD1.Visible = False : cbScorpionTD2.Visible = False : cbScorpionTD3.Visible = False : cbScorpionTD4.Visible = False
        cbSidewinderT.Visible = False : cbSidewinderTD1.Visible = False : cbSidewinderTD2.Visible = False : cbSidewinderTD3.Visible = False : cbSidewinderTD4.Visible = False
        lblT1.Visible = False : lblT2.Visible = False
        lblSkyStreamDevice1.Visible = False : lblSkyStreamDevice2.Visible = False : lblSkyStreamDevice3.Visible = False : lblSkyStreamDevice4.Visible = False : lblSkyStreamSerNum.Visible = False
        tbSkyStreamDevice1.Visible = False : tbSkyStreamDevice2.Visible = False : tbSkyStreamDevice3.Visible = False : tbSkyStreamDevice4.Visible = False : tbSkyStreamSerNum.Visible = False
        cbSkyStream1T.Visible = False : cbSkyStream2T.Visible = False : cbSkyStream3T.Visible = False : cbSkyStream4T.Visible = False

        lblCobraDevice1.Visible = False : lblCobraDevice2.Visible = False : lblCobraDevice3.Visible = False : lblCobraDevice4.Visible = False : lblCobraSerNum.Visible = False
        tbCobraDevice1.Visible = False : tbCobraDevice2.Visible = False : tbCobraDevice3.Visible = False : tbCobraDevice4.Visible = False : tbCobraSerNum.Visible = False
        cbCobraTD1.Visible = False : cbCobraTD2.Visible = False : cbCobraTD3.Visible = False : cbCobraTD4.Visible = False
    End Sub
    ''' <summary>
    ''' Decides whether the save popup appears. The flag starts true and turns false if no product
    ''' group is visible, or if any visible TextBox directly inside a visible group has fewer than
    ''' six characters. Boxes nested in other containers within a group are not examined, since only
    ''' each group's own Controls collection is walked.
    ''' </summary>
    Private Sub OpenSavePanel()
        Dim subControl As Control
        Dim tbEmpty As TextBox
        Dim bShowSavePanel As Boolean = True
        If (gbSidewinder.Visible = False) And (gbScorpion.Visible = False) And (gbCobra.Visible = False) And (gbSkyStream.Visible = False) Then
            bShowSavePanel = False
        Else
            If gbSidewinder.Visible = True Then
                For Each subControl In gbSidewinder.Controls
                    ' The type is matched by its full name string, so only plain TextBox controls
                    ' count; a class derived from TextBox would be skipped.
                    If subControl.GetType.ToString = "System.Windows.Forms.TextBox" Then
                        tbEmpty = subControl
                        ' A hidden box, such as device 3 or 4 in the Scorpion layouts, does not
                        ' block saving however short its text is.
                        If tbEmpty.Visible = True And tbEmpty.Text.ToString.Length < 6 Then bShowSavePanel = False
                    End If
                Next
            End If
            If gbScorpion.Visible = True Then
                For Each subControl In gbScorpion.Controls
                    If subControl.GetType.ToString = "System.Windows.Forms.TextBox" Then
                        tbEmpty = subControl
                        If tbEmpty.Visible = True And tbEmpty.Text.ToString.Length < 6 Then bShowSavePanel = False
                    End If
                Next
            End If
            If gbSkyStream.Visible = True Then
                For Each subControl In gbSkyStream.Controls
                    If subControl.GetType.ToString = "System.Windows.Forms.TextBox" Then
                        tbEmpty = subControl
                        If tbEmpty.Visible = True And tbEmpty.Text.ToString.Length < 6 Then bShowSavePanel = False
                    End If
                Next
            End If
            If gbCobra.Visible = True Then
                For Each subControl In gbCobra.Controls
                    If subControl.GetType.ToString = "System.Windows.Forms.TextBox" Then
                        tbEmpty = subControl
                        If tbEmpty.Visible = True And tbEmpty.Text.ToString.Length < 6 Then bShowSavePanel = False
                    End If
                Next
            End If
        End If
        ' The popup sits 15 pixels right of the serial panel, and the form widens to 50 past the
        ' popup. For a panel ending at x = 400 and a popup 200 wide, Left is 415, Right is 615 and
        ' the form width is 665.
        If bShowSavePanel = True Then
            pnlSavePopup.Visible = True
            pnlSavePopup.Left = pnlSerNum.Right + 15
            Me.Width = pnlSavePopup.Right + 50
        Else
            pnlSavePopup.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shared by every termination check box. A change that would make fCountTerminations exceed
    ''' two is flipped straight back. The flip raises CheckedChanged again on the same box, so the
    ''' Static flag, which keeps its value across calls, makes that nested call exit at once. For
    ''' example, with two boxes checked, checking a third gives a count of 3: the box is unchecked
    ''' and, unless bInSetPackageTermination is set, a message explains the limit.
    ''' </summary>
    Private Sub cbCheckChanges(sender As System.Object, e As System.EventArgs) Handles cbSidewinderT.CheckedChanged, cbSidewinderTD1.CheckedChanged, cbSidewinderTD2.CheckedChanged, cbSidewinderTD3.CheckedChanged, cbSidewinderTD4.CheckedChanged, cbCobraT.CheckedChanged, cbCobraTD1.CheckedChanged, cbCobraTD2.CheckedChanged, cbCobraTD3.CheckedChanged, cbCobraTD4.CheckedChanged, cbScorpionT.CheckedChanged, cbScorpionTD1.CheckedChanged, cbScorpionTD2.CheckedChanged, cbScorpionTD3.CheckedChanged, cbScorpionTD4.CheckedChanged, cbSkyStreamMonT.CheckedChanged, cbSkyStream1T.CheckedChanged, cbSkyStream2T.CheckedChanged, cbSkyStream3T.CheckedChanged, cbSkyStream4T.CheckedChanged
        Static bAvoidMultipleTrueEvents = False
        Dim chk As CheckBox
        If bAvoidMultipleTrueEvents = True Then Exit Sub
        bAvoidMultipleTrueEvents = True
        chk = CType(sender, CheckBox)
        If fCountTerminations() > 2 Then
            ' The toggle reverses whichever change was made, so while more than two boxes are
            ' counted an uncheck is undone as well.
            chk.Checked = Not chk.Checked
            If Not bInSetPackageTermination Then  '.... Local validation should not generate error messages
                MsgBox("No more than two devices can be terminated." & vbNewLine & "Please uncheck one of the other devices and then check this device.", MsgBoxStyle.Information)
            End If

        End If
        ' Clearing the flag last re-enables the handler for the next click.
        bAvoidMultipleTrueEvents = False
    End Sub
    ''' <summary>
    ''' Counts checked termination boxes only in groups that are visible. Boxes left checked inside
    ''' a hidden group are ignored.
    ''' </summary>
    Private Function fCountTerminations() As Integer
        ' Sidewinder, Scorpion and Cobra each contribute up to five boxes (T and TD1 to TD4), and
        ' SkyStream up to five (MonT and 1T to 4T), so the result ranges from 0 to 20.
        Dim iCount As Integer = 0
        If gbSidewinder.Visible = True Then
            If cbSidewinderT.Checked = True Then iCount = iCount + 1
            If cbSidewinderTD1.Checked = True Then iCount = iCount + 1
            If cbSidewinderTD2.Checked = True Then iCount = iCount + 1
            If cbSidewinderTD3.Checked = True Then iCount = iCount + 1
            If cbSidewinderTD4.Checked = True Then iCount = iCount + 1
        End If
        If gbScorpion.Visible = True Then
            If cbScorpionT.Checked = True Then iCount = iCount + 1
            If cbScorpionTD1.Checked = True Then iCount = iCount + 1
            If cbScorpionTD2.Checked = True Then iCount = iCount + 1
            If cbScorpionTD3.Checked = True Then iCount = iCount + 1
            If cbScorpionTD4.Checked = True Then iCount = iCount + 1
        End If
        If gbSkyStream.Visible = True Then
            If cbSkyStreamMonT.Checked = True Then iCount = iCount + 1
            If cbSkyStream1T.Checked = True Then iCount = iCount + 1
            If cbSkyStream2T.Checked = True Then iCount = iCount + 1
            If cbSkyStream3T.Checked = True Then iCount = iCount + 1
            If cbSkyStream4T.Checked = True Then iCount = iCount + 1
        End If
        If gbCobra.Visible = True Then
            If cbCobraT.Checked = True Then iCount = iCount + 1
            If cbCobraTD1.Checked = True Then iCount = iCount + 1
            If cbCobraTD2.Checked = True Then iCount = iCount + 1
            If cbCobraTD3.Checked = True Then iCount = iCount + 1
            If cbCobraTD4.Checked = True Then iCount = iCount + 1
        End If
        Return iCount
    End Function
    ''' <summary>
    ''' Keeps the form on screen: if a resize pushes its bottom past the primary working area, the
    ''' form moves to Top 0, which changes its location only. When the form is shorter than the
    ''' bottom of pnlSerNum, the vertical scroll bar is switched on so the lower fields can be
    ''' reached; it is not switched off again here.
    ''' </summary>
    Private Sub frmPackage_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        If Me.Bottom > Screen.PrimaryScreen.WorkingArea.Height Then Me.Top = 0
        If Me.Height < pnlSerNum.Bottom Then
            If Not Me.VerticalScroll.Visible Then
                Me.VerticalScroll.Enabled = True
                Me.VerticalScroll.Visible = True
            End If
        End If

    End Sub

End Class
