' Validates operator input on the main form and restyles its navigation buttons. When the
' vertical-travel box loses focus, the entry is checked against a ceiling chosen by
' sMonitorTypeOut; a value over that ceiling shows a message and takes the focus back. The
' serial-number boxes share one pattern: double-click selects everything, KeyPress drops every key
' except digits and backspace, and TextChanged clears any value above 999999. For the PC and
' SC1–SC3 boxes, TextChanged first calls fSetCommunication with index 0–3 and then calls
' RefreshValvePriorities, so both run on every edit, including the one that clears the box.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads only the leading numeric part of the text, so "abc" gives 0 and passes, and
    ''' "120deg" gives 120. CInt then rounds with banker's rounding: "140.4" becomes 140 and passes,
    ''' "140.5" also becomes 140, and "140.6" becomes 141 and is rejected. A value equal to the
    ''' limit is accepted, and negative values are never checked. Text that parses beyond the Int32
    ''' range makes CInt throw OverflowException.
    ''' </summary>
    Private Sub tbVertTravel_LostFocus(sender As Object, e As System.EventArgs) Handles tbVerTravel.LostFocus

        ' The limit comes from sMonitorTypeOut, but the message names cmbMonType.Text. If the two
        ' disagree, the user sees the combo's entry next to the other type's limit.
        Select Case sMonitorTypeOut
            ' This is the 140-degree group. Ten more cases repeat the same check with the same
            ' number (RALNEREN_7100 through SIDEWINDER_SD, plus SIDEWINDER_HD and
            ' AUTO_OSCILLATE_SIDEWINDER).
            Case SIDEWINDER_EXM
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    ' This runs inside the LostFocus handler for the same box, so the cursor
                    ' returns to the box and the user must correct the value before the form moves
                    ' on.
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case RALNEREN_7100
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case RALNEREN_7100_SD
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case RALNEREN_7100_HD
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SELVOLIA_7100
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SELVOLIA_SIDEWINDER_HD
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SELVOLIA_SIDEWINDER_SD
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SELVOLIA_COBRA_7200HD
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SELVOLIA_COBRA_7200HD_FOAM
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SIDEWINDER_SD
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            ' LANDATRO_SIDEWINDER_HD uses 165 rather than the 140 shared by the other Sidewinder
            ' cases. The same 165 applies to the Landatro Sidewinder EXM and SD, RALNEREN_ARFF and
            ' LANDATRO_COBRA_7200HD.
            Case LANDATRO_SIDEWINDER_HD
                If CInt(Val(tbVerTravel.Text.ToString)) > 165 Then
                    MsgBox("Enter values less than 165 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SIDEWINDER_HD
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case AUTO_OSCILLATE_SIDEWINDER
                If CInt(Val(tbVerTravel.Text.ToString)) > 140 Then
                    MsgBox("Enter values less than 140 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            ' This is the 180-degree group: SCORPION_EXM_7400, SCORPION_FFFP, every SKYSTREAM
            ' variant listed here, and RBA_SCORPION_EXM further down.
            Case SCORPION_EXM_7400
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SCORPION_FFFP
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SKYSTREAM
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SKYSTREAM_7500
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SKYSTREAM_7500_FFFP
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SKYSTREAM_7500_2
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case SKYSTREAM_7500_2_FFFP
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case LANDATRO_SIDEWINDER_EXM
                If CInt(Val(tbVerTravel.Text.ToString)) > 165 Then
                    MsgBox("Enter values less than 165 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case LANDATRO_SIDEWINDER_SD
                If CInt(Val(tbVerTravel.Text.ToString)) > 165 Then
                    MsgBox("Enter values less than 165 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            ' This is the 210-degree group, the highest ceiling in this method. It covers the
            ' Landatro Scorpion EXM and FFFP, both LANDATRO_COBRA_EXM_7200 entries and
            ' LANDATRO_SCORPION_EXM_LA.
            Case LANDATRO_SCORPION_EXM
                If CInt(Val(tbVerTravel.Text.ToString)) > 210 Then
                    MsgBox("Enter values less than 210 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case LANDATRO_SCORPION_FFFP
                If CInt(Val(tbVerTravel.Text.ToString)) > 210 Then
                    MsgBox("Enter values less than 210 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case RALNEREN_ARFF
                If CInt(Val(tbVerTravel.Text.ToString)) > 165 Then
                    MsgBox("Enter values less than 165 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            ' HERO_PIPE_SIDEWINDER has the lowest ceiling here, 105. For example, an entry of 110
            ' is rejected for this type but accepted for every other type.
            Case HERO_PIPE_SIDEWINDER
                If CInt(Val(tbVerTravel.Text.ToString)) > 105 Then
                    MsgBox("Enter values less than 105 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case LANDATRO_COBRA_EXM_7200LA
                If CInt(Val(tbVerTravel.Text.ToString)) > 210 Then
                    MsgBox("Enter values less than 210 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case LANDATRO_SCORPION_EXM_LA
                If CInt(Val(tbVerTravel.Text.ToString)) > 210 Then
                    MsgBox("Enter values less than 210 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case LANDATRO_COBRA_EXM_7200SZ
                If CInt(Val(tbVerTravel.Text.ToString)) > 210 Then
                    MsgBox("Enter values less than 210 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case LANDATRO_COBRA_7200HD
                If CInt(Val(tbVerTravel.Text.ToString)) > 165 Then
                    MsgBox("Enter values less than 165 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            Case RBA_SCORPION_EXM
                If CInt(Val(tbVerTravel.Text.ToString)) > 180 Then
                    MsgBox("Enter values less than 180 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            ' MAGNUM has its own 150-degree ceiling, which sits between the 140 and 165 groups.
            Case MAGNUM
                If CInt(Val(tbVerTravel.Text.ToString)) > 150 Then
                    MsgBox("Enter values less than 150 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

            ' Any monitor type not named above, including an unset sMonitorTypeOut, falls back to
            ' 135.
            Case Else
                If CInt(Val(tbVerTravel.Text.ToString)) > 135 Then
                    MsgBox("Enter values less than 135 degrees of vertical travel for the " & cmbMonType.Text.ToString & " monitor.")
                    tbVerTravel.Focus()
                    Exit Sub
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Gives all seven navigation buttons the same dim-grey background and white text, overwriting
    ''' whatever colours they had before. A button added to the form keeps its own colours unless it
    ''' is added here.
    ''' </summary>
    Private Sub fSetButtonColors()

        btnSave.BackColor = Color.DimGray
        btnSave.ForeColor = Color.White

        btnMonitorConfig.BackColor = Color.DimGray
        btnMonitorConfig.ForeColor = Color.White

        btnInputPriConfig.BackColor = Color.DimGray
        btnInputPriConfig.ForeColor = Color.White

        btnPositionDisplay.BackColor = Color.DimGray
        btnPositionDisplay.ForeColor = Color.White

        btnFirmwareUpdates.BackColor = Color.DimGray
        btnFirmwareUpdates.ForeColor = Color.White

        btnValveConfig.BackColor = Color.DimGray
        btnValveConfig.ForeColor = Color.White

        btnSecondaryInput.BackColor = Color.DimGray
        btnSecondaryInput.ForeColor = Color.White

    End Sub

    ''' <summary>
    ''' Selecting the whole serial on double-click lets the next digits replace it instead of being
    ''' appended. That matters because the serial is capped at six digits.
    ''' </summary>
    Private Sub tbCurrMonSN_DoubleClick(sender As Object, e As System.EventArgs) Handles tbCurrMonSN.DoubleClick
        tbCurrMonSN.SelectAll()
    End Sub

    ''' <summary>
    ''' InStr is 1-based and returns 0 when the character is absent, so "&lt;= 0" means "not a
    ''' digit". Asc 8 is backspace, which stays allowed so the user can delete. Setting KeyChar to
    ''' Chr(0) cancels the keystroke. Text set from code or pasted through the context menu does not
    ''' pass through KeyPress, so the TextChanged cap is the only check on it.
    ''' </summary>
    Private Sub tbCurrMon_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCurrMonSN.KeyPress

        ' For example, '7' gives InStr 8 and is kept, 'a' gives 0 with Asc 97 and is dropped, and
        ' backspace gives 0 with Asc 8 and is kept. The non-short-circuit And evaluates both sides
        ' every time.
        If InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' With digits-only typing, the seventh digit trips this check: "1234567" gives Val 1234567,
    ''' which is over 999999, so the box is cleared. Clearing raises TextChanged again with Val("")
    ''' = 0, which passes. Unlike the PC and SC boxes, this box calls neither fSetCommunication nor
    ''' RefreshValvePriorities.
    ''' </summary>
    Private Sub tbCurrMonSN_TextChanged(sender As Object, e As System.EventArgs) Handles tbCurrMonSN.TextChanged

        If Val(tbCurrMonSN.Text.ToString) > 999999 Then
            tbCurrMonSN.Text = ""
            MsgBox("The serial number can not exceed 999999.")
        End If

    End Sub

    Private Sub tbCurrPCSN_DoubleClick(sender As Object, e As System.EventArgs) Handles tbCurrPCSN.DoubleClick
        tbCurrPCSN.SelectAll()
    End Sub

    Private Sub tbCurrPCSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCurrPCSN.KeyPress

        If InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ' Enforce a max length of 6
    Private Sub tbCurrPCSN_TextChanged(sender As Object, e As System.EventArgs) Handles tbCurrPCSN.TextChanged
        ' Index 0 ties this box to fSetCommunication, the same way the SC1–SC3 boxes pass 1, 2 and
        ' 3. The call comes before the cap check, so it also sees an over-limit value before the
        ' box is cleared.
        fSetCommunication(0)
        If Val(tbCurrPCSN.Text.ToString) > 999999 Then
            ' Clearing here re-enters this handler with empty text, which runs
            ' fSetCommunication(0) and RefreshValvePriorities once. Back in the outer call, the
            ' message is shown and RefreshValvePriorities runs a second time.
            tbCurrPCSN.Text = ""
            MsgBox("The serial number can not exceed 999999.")
        End If
        ' This runs after any clearing, so the priorities are rebuilt from the final text of the
        ' box.
        RefreshValvePriorities()
    End Sub

    ''' <summary>
    ''' Double-clicking selects the whole SC1 serial so new typing replaces it, the same as the
    ''' other serial boxes.
    ''' </summary>
    Private Sub tbCurrSC1SN_DoubleClick(sender As Object, e As System.EventArgs) Handles tbCurrSC1SN.DoubleClick
        tbCurrSC1SN.SelectAll()
    End Sub

    ''' <summary>
    ''' This uses the same digit-or-backspace filter as the PC box: any other key becomes Chr(0) and
    ''' is discarded.
    ''' </summary>
    Private Sub tbCurrSC1SN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCurrSC1SN.KeyPress

        If InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' The SC1 box passes index 1 to fSetCommunication. Otherwise it follows the PC box's order:
    ''' communication call, then the 999999 cap, then RefreshValvePriorities.
    ''' </summary>
    Private Sub tbCurrSC1SN_TextChanged(sender As Object, e As System.EventArgs) Handles tbCurrSC1SN.TextChanged
        fSetCommunication(1)
        If Val(tbCurrSC1SN.Text.ToString) > 999999 Then
            tbCurrSC1SN.Text = ""
            MsgBox("The serial number can not exceed 999999.")
        End If
        RefreshValvePriorities()
    End Sub

    ''' <summary>
    ''' Double-clicking selects the whole SC2 serial, matching the other serial boxes.
    ''' </summary>
    Private Sub tbCurrSC2SN_DoubleClick(sender As Object, e As System.EventArgs) Handles tbCurrSC2SN.DoubleClick
        tbCurrSC2SN.SelectAll()
    End Sub

    ''' <summary>
    ''' This is the SC2 keystroke filter, the same as the PC and SC1 filters.
    ''' </summary>
    Private Sub tbCurrSC2SN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCurrSC2SN.KeyPress

        If InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' The SC2 box passes index 2. Entering a seventh digit clears the box and re-enters this
    ''' handler before the message appears.
    ''' </summary>
    Private Sub tbCurrSC2SN_TextChanged(sender As Object, e As System.EventArgs) Handles tbCurrSC2SN.TextChanged
        fSetCommunication(2)
        If Val(tbCurrSC2SN.Text.ToString) > 999999 Then
            tbCurrSC2SN.Text = ""
            MsgBox("The serial number can not exceed 999999.")
        End If
        RefreshValvePriorities()
    End Sub

    ''' <summary>
    ''' Double-clicking selects the whole SC3 serial, matching the other serial boxes.
    ''' </summary>
    Private Sub tbCurrSC3SN_DoubleClick(sender As Object, e As System.EventArgs) Handles tbCurrSC3SN.DoubleClick
        tbCurrSC3SN.SelectAll()
    End Sub

    ''' <summary>
    ''' This is the SC3 keystroke filter: only the ten digits and backspace survive.
    ''' </summary>
    Private Sub tbCurrSC3SN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbCurrSC3SN.KeyPress

        If InStr("0123456789", e.KeyChar.ToString) <= 0 And Asc(e.KeyChar.ToString) <> 8 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' The SC3 box passes index 3. RefreshValvePriorities still runs at the end after an over-limit
    ''' entry has been cleared and reported.
    ''' </summary>
    Private Sub tbCurrSC3SN_TextChanged(sender As Object, e As System.EventArgs) Handles tbCurrSC3SN.TextChanged
        fSetCommunication(3)
        If Val(tbCurrSC3SN.Text.ToString) > 999999 Then
            tbCurrSC3SN.Text = ""
            MsgBox("The serial number can not exceed 999999.")
        End If
        RefreshValvePriorities()
    End Sub

    ''' <summary>
    ''' Double-clicking selects the whole SC4 serial, the same as the SC1–SC3 boxes.
    ''' </summary>
    Private Sub tbCurrSC4SN_DoubleClick(sender As Object, e As System.EventArgs) Handles tbCurrSC4SN.DoubleClick
        tbCurrSC4SN.SelectAll()
    End Sub

End Class
