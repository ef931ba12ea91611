' Lays out the Sidewinder package entry area when a package is picked, and writes a configuration
' file of checksummed hex records for every monitor group shown on the form. Picking a package
' decides which serial-number boxes, labels and termination checkboxes are visible, and what the
' device labels say. The save handler later reads exactly that visibility and label text to decide
' which blocks to write and how, so the layout is the state the two handlers share. The browse
' button fills the folder path that the save appends the file name to. The save opens file number
' 1 and the record helpers write to it, so they work only between that open and its close.
Partial Public Class frmPackage
    Inherits System.Windows.Forms.Form

    Private Sub cmbSidewinder_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSidewinder.SelectedIndexChanged
        Dim iPackageType As Integer = 0

        ' Choosing a Sidewinder package clears any Ralneren choice, so only one of the two lists
        ' holds a selection at a time; when Sidewinder itself has no selection, the Ralneren list
        ' is left alone.
        If cmbSidewinder.SelectedIndex <> -1 And cmbRalneren.SelectedIndex <> -1 Then
            cmbRalneren.SelectedIndex = -1
        End If

        ' The serial panel and the group are shown first, and the group is hidden again near the
        ' end of the method if nothing is selected.
        pnlSerNum.Visible = True
        gbSidewinder.Visible = True
        '------------------------------clean up labels------------------------------------------------
        lblSidewinderDevice1.Text = ""
        lblSidewinderDevice2.Text = ""
        lblSidewinderDevice3.Text = ""
        lblSidewinderDevice4.Text = ""
        '---------------------------------------------------------------------------------------------
        pnlSavePopup.Visible = False
        lblSidewinderSerNum.Visible = True
        tbSidewinderSerNum.Visible = True

        '-----------------------------------set combo box length----------------------------------------------
        'Package cbo
        If cmbSidewinder.Items.Count <= 10 Then
            cmbSidewinder.DropDownHeight = cmbSidewinder.Items.Count * (2 * cmbSidewinder.Font.Size)
        Else
            cmbSidewinder.DropDownHeight = 10 * (2 * cmbSidewinder.Font.Size)
        End If

        ' The drop-down height finally comes from two font sizes per item over all items, e.g. 12
        ' items at 8.25 points gives 12 × 16.5 = 198 pixels.
        cmbSidewinder.DropDownHeight = cmbSidewinder.Items.Count * (2 * cmbSidewinder.Font.Size)
        '----------------------------------------------------------------------------------------------------

        iPackageType = frmMain.fComboSelection(cmbSidewinder.Name.ToString, cmbSidewinder.SelectedIndex)


        ' Types 0 and 9 give a single handheld box, type 2 an OEM box then a handheld box, and
        ' types 1 and 3 to 8 a single OEM box. Each branch also empties the monitor and device
        ' text, so serials typed for the previous package are not saved with the new one.
        If iPackageType = 0 Then
            lblSidewinderDevice1.Visible = True
            lblSidewinderDevice1.Text = "HH Serial Number"
            lblSidewinderDevice2.Visible = False
            lblSidewinderDevice3.Visible = False
            lblSidewinderDevice4.Visible = False
            tbSidewinderSerNum.Text = ""
            tbSidewinderDevice1.Text = ""
            tbSidewinderDevice1.Visible = True
            tbSidewinderDevice2.Visible = False
            tbSidewinderDevice3.Visible = False
            tbSidewinderDevice4.Visible = False

            ' Here the terminator checkboxes appear only when a package is actually selected, so
            ' clearing the list hides them.
            If cmbSidewinder.SelectedIndex >= 0 Then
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
        ElseIf iPackageType = 1 Then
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


            ' SelectedIndex is never below -1, so for this and the following OEM types the test
            ' holds for every index and the checkboxes are shown even with no selection.
            If cmbSidewinder.SelectedIndex >= -1 Then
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
        ElseIf iPackageType = 2 Then
            ' Type 2 is the only layout with two device boxes, OEM first and handheld second; the
            ' save writes the first as the primary input control and the second as a secondary.
            lblSidewinderDevice1.Visible = True
            lblSidewinderDevice1.Text = "OEM Serial Number"
            lblSidewinderDevice2.Text = "HH Serial Number"
            lblSidewinderDevice2.Visible = True
            lblSidewinderDevice3.Visible = False
            lblSidewinderDevice4.Visible = False
            tbSidewinderSerNum.Text = ""
            tbSidewinderDevice1.Text = ""
            tbSidewinderDevice2.Text = ""
            tbSidewinderDevice1.Visible = True
            tbSidewinderDevice2.Visible = True
            tbSidewinderDevice3.Visible = False
            tbSidewinderDevice4.Visible = False

            If cmbSidewinder.SelectedIndex >= -1 Then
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
        ElseIf iPackageType = 3 Then
            lblSidewinderDevice1.Visible = True
            lblSidewinderDevice1.Text = "OEM Serial Number"
            lblSidewinderDevice2.Visible = False
            lblSidewinderDevice3.Visible = False
            lblSidewinderDevice4.Visible = False
            tbSidewinderSerNum.Text = ""
            tbSidewinderDevice1.Text = ""
            tbSidewinderDevice2.Text = ""
            tbSidewinderDevice1.Visible = True
            tbSidewinderDevice2.Visible = False
            tbSidewinderDevice3.Visible = False
            tbSidewinderDevice4.Visible = False


            If cmbSidewinder.SelectedIndex >= -1 Then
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
        ElseIf iPackageType = 4 Then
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


            If cmbSidewinder.SelectedIndex >= -1 Then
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

        ElseIf iPackageType = 5 Then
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


            If cmbSidewinder.SelectedIndex >= -1 Then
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

        ElseIf iPackageType = 6 Then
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


            If cmbSidewinder.SelectedIndex >= -1 Then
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
        ElseIf iPackageType = 7 Then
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


            If cmbSidewinder.SelectedIndex >= -1 Then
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
        ElseIf iPackageType = 8 Then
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


            If cmbSidewinder.SelectedIndex >= -1 Then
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
        ElseIf iPackageType = 9 Then
            ' Type 9 gets the same handheld layout and checkbox rule as type 0.
            lblSidewinderDevice1.Visible = True
            lblSidewinderDevice1.Text = "HH Serial Number"
            lblSidewinderDevice2.Visible = False
            lblSidewinderDevice3.Visible = False
            lblSidewinderDevice4.Visible = False
            tbSidewinderSerNum.Text = ""
            tbSidewinderDevice1.Text = ""
            tbSidewinderDevice1.Visible = True
            tbSidewinderDevice2.Visible = False
            tbSidewinderDevice3.Visible = False
            tbSidewinderDevice4.Visible = False

            If cmbSidewinder.SelectedIndex >= 0 Then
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
        End If
        ' With no selection, Items.Item(-1) throws, and the catch blanks the group title instead;
        ' both paths then put the caret at the end of the monitor serial box.
        Try
            gbSidewinder.Text = Me.cmbSidewinder.Items.Item(cmbSidewinder.SelectedIndex)
            tbSidewinderSerNum.Focus()
            tbSidewinderSerNum.SelectionStart() = tbSidewinderSerNum.TextLength
        Catch ex As Exception
            gbSidewinder.Text = ""
            tbSidewinderSerNum.Focus()
            tbSidewinderSerNum.SelectionStart() = tbSidewinderSerNum.TextLength
        End Try

        ' btnSaveCont_Click skips a hidden group entirely, so clearing the list drops this monitor
        ' and its devices from the saved file.
        If cmbSidewinder.SelectedIndex = -1 Then
            gbSidewinder.Visible = False
        End If

        '----------------------------------------------
        fPanelResize()
        ' The height is the form's first height plus the serial panel's height as it stands after
        ' fPanelResize, plus 25 pixels. The width follows the picture plus 75 pixels.
        Me.Height = giScreenheight + pnlSerNum.Height + 25
        Me.Width = PictureBox1.Width + 75

        ' If the resized form would run past the bottom of the primary screen's working area, it
        ' is cut down to fit; e.g. a working area 1040 pixels high with the form's top at 100
        ' gives 1040 − 115 = 925 pixels.
        If Me.Bottom > Screen.PrimaryScreen.WorkingArea.Height Then
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - (Me.Top + 15)
        End If
        SetPackageTermination()
        '----------------------------------------------
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim oFolderBrowse As New System.Windows.Forms.FolderBrowserDialog
        Dim Result As DialogResult

        oFolderBrowse.ShowNewFolderButton = True

        ' Starting the dialog at the current path lets the user adjust an earlier choice; an empty
        ' box leaves the dialog's default start.
        If tbPathForSave.Text.ToString <> "" Then
            oFolderBrowse.SelectedPath = tbPathForSave.Text.ToString
        End If


        Result = oFolderBrowse.ShowDialog()
        If Result = DialogResult.OK Then
            Try
                If oFolderBrowse.SelectedPath IsNot Nothing Then
                    tbPathForSave.Text = oFolderBrowse.SelectedPath

                    ' A separator is added when missing because the save appends "config.hex"
                    ' directly to this text; a drive root such as "E:\" already ends in one and is
                    ' left as is. An empty path would make Substring(-1) throw, and the catch
                    ' would show the exception text.
                    If tbPathForSave.Text.ToString.Substring(tbPathForSave.Text.ToString.Length - 1, 1) <> "\" Then
                        tbPathForSave.Text = tbPathForSave.Text.ToString & "\"
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the value as four hex digits with the low byte first; the callers keep only the
    ''' first two characters to get the low byte. Examples: 10 gives "0A00", 200 gives "C800", 2748
    ''' (ABC) gives "BC0A" and 4660 (1234) gives "3412". A value above 65535 matches no case and
    ''' returns an empty string.
    ''' </summary>
    Private Function fReturnByteString(ByVal iTemp As Integer) As String
        Dim sTemp As String = ""

        Select Case iTemp
            ' Pads the single digit to two, so the low byte is always two characters; e.g. 7
            ' becomes "0700".
            Case Is <= 15
                sTemp = Hex(iTemp)
                sTemp = "0" & sTemp & "00"
            Case Is <= 255
                sTemp = Hex(iTemp)
                sTemp = sTemp & "00"
            ' Three hex digits leave a lone high digit, which gets a leading zero after the low
            ' byte is moved to the front.
            Case Is <= 4095
                sTemp = Hex(iTemp)
                sTemp = sTemp.Substring(sTemp.Length - 2, 2) & "0" & sTemp.Substring(sTemp.Length - 3, 1)
            Case Is <= 65535
                sTemp = Hex(iTemp)
                sTemp = sTemp.Substring(sTemp.Length - 2, 2) & sTemp.Substring(sTemp.Length - 4, 2)
        End Select

        Return sTemp
    End Function

    ''' <summary>
    ''' Returns the two hex digits that bring the record's byte sum to zero modulo 256, the checksum
    ''' of an Intel HEX record. Example: "0100A80041" sums 01+00+A8+00+41 = 234 (EA), and 256 − 234
    ''' = 22 gives "16". The input must be an even number of hex digits without the leading colon.
    ''' </summary>
    Private Function fGetCRC(ByVal sStringIn As String) As String
        Dim iCRC As Integer = 0
        Dim sByteString As String = ""
        Dim iTotal As Integer = 0
        Dim i As Integer = 0
        Dim iByteLen As Integer = 0

        iCRC = 0
        'THIS FUNCTION TAKES A STRING OF TEXT AND PERFORMS A CHECKSUM ON THE BYTES

        '************************PUT THE SUM HERE AND ADD THEM
        '************************CALCULATE THE CRC BYTE AND RETURN IT

        iByteLen = CType((sStringIn.Length / 2) - 1, Integer)

        ' Each pass reads one two-digit byte; for an empty string the upper bound is −1 and the
        ' loop does not run.
        For i = 0 To iByteLen

            sByteString = "&H" & sStringIn.Substring((i * 2), 2)
            ' CDbl parses the "&H"-prefixed text as hex, and the running sum is kept as an integer
            ' across all bytes.
            iTotal = iTotal + CDbl(sByteString)
        Next


        sStringIn = Hex(iTotal)

        ' Only the low byte of the sum counts; a sum of 0x2E5 keeps "E5".
        If sStringIn.Length > 2 Then
            'ONLY THE LAST TWO DIGITS
            sByteString = sStringIn.Substring(sStringIn.Length - 2, 2)
            ' If the low byte is 00, this gives 256, whose hex "100" is cut to "00" below.
            iCRC = 256 - CDbl("&H" & sByteString)
        Else
            iCRC = 256 - CDbl("&H" & sStringIn)
        End If

        ' Pads a one-digit result such as "5" to "05", and the check below drops the carry digit
        ' of 256.
        Dim sTemp As String = Hex(iCRC).ToString.PadLeft(2, "0")
        If sTemp.Length > 2 Then
            sTemp = sTemp.Substring(sTemp.Length - 2, 2)
        End If

        Return sTemp
    End Function

    ''' <summary>
    ''' Writes config.hex for the chosen package into the chosen folder, as frmMain's Save to USB
    ''' does for single devices: a #MR_ block for each shown monitor group, then an #IC_ block for
    ''' each shown device box of that group, or a #PD_ block for a position display.
    ''' </summary>
    Private Sub btnSaveCont_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveCont.Click
        ' These arrays are parallel. Index 0 to 3 of each is the Sidewinder, Scorpion, SkyStream
        ' and Cobra group, and the second index of the 2-D arrays is that group's device slot 1 to
        ' 4. A new group or slot must be added at the same place in every array.
        Dim gbGroups() As GroupBox = {gbSidewinder, gbScorpion, gbSkyStream, gbCobra}
        Dim tbMonitors() As TextBox = {tbSidewinderSerNum, tbScorpionSerNum, tbSkyStreamSerNum, tbCobraSerNum}
        Dim cbMonitorTerms() As CheckBox = {cbSidewinderT, cbScorpionT, cbSkyStreamMonT, cbCobraT}
        ' The monitor type byte of each family: the last two characters of frmMain's SIDEWINDER_EXM,
        ' SCORPION_EXM_7400, SKYSTREAM_7500 and COBRA_EXM_7200SD.
        Dim sTypes() As String = {"05", "02", "20", "11"}
        Dim tbDevices(,) As TextBox = {{tbSidewinderDevice1, tbSidewinderDevice2, tbSidewinderDevice3, tbSidewinderDevice4}, _
            {tbScorpionDevice1, tbScorpionDevice2, tbScorpionDevice3, tbScorpionDevice4}, _
            {tbSkyStreamDevice1, tbSkyStreamDevice2, tbSkyStreamDevice3, tbSkyStreamDevice4}, _
            {tbCobraDevice1, tbCobraDevice2, tbCobraDevice3, tbCobraDevice4}}
        Dim lblDevices(,) As Label = {{lblSidewinderDevice1, lblSidewinderDevice2, lblSidewinderDevice3, lblSidewinderDevice4}, _
            {lblScorpionDevice1, lblScorpionDevice2, lblScorpionDevice3, lblScorpionDevice4}, _
            {lblSkyStreamDevice1, lblSkyStreamDevice2, lblSkyStreamDevice3, lblSkyStreamDevice4}, _
            {lblCobraDevice1, lblCobraDevice2, lblCobraDevice3, lblCobraDevice4}}
        Dim cbDeviceTerms(,) As CheckBox = {{cbSidewinderTD1, cbSidewinderTD2, cbSidewinderTD3, cbSidewinderTD4}, _
            {cbScorpionTD1, cbScorpionTD2, cbScorpionTD3, cbScorpionTD4}, _
            {cbSkyStream1T, cbSkyStream2T, cbSkyStream3T, cbSkyStream4T}, _
            {cbCobraTD1, cbCobraTD2, cbCobraTD3, cbCobraTD4}}
        Dim iGroup As Integer
        Dim iDevice As Integer
        Dim lSerial As Integer
        Dim sType As String
        Dim sComm As String
        Dim sChanID As String
        Dim sSysID As String

        ' The file name is appended straight to this text, so the path must end in a separator.
        If tbPathForSave.Text = "" Then
            MsgBox("Please select the location for the configuration file." & vbCrLf & "Configuration NOT saved.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Try
            ' Output mode replaces any config.hex already in the folder; PrintRecord and
            ' PrintRadio write to this file number 1.
            FileOpen(1, tbPathForSave.Text.ToString & "config.hex", OpenMode.Output)
            ' Print adds no line end itself, so every line carries vbCrLf; a leading semicolon
            ' marks a note line rather than a record.
            Print(1, String.Format(";Created by {0}", My.Application.Info.ProductName.ToString) & vbCrLf)
            Print(1, ";Part Number: 98381000" & vbCrLf)
            Print(1, String.Format(";Version {0}", My.Application.Info.Version.ToString) & vbCrLf)

            For iGroup = 0 To 3
                If gbGroups(iGroup).Visible = True Then
                    ' Channel and system id come from this monitor's serial, as frmMain computes them.
                    lSerial = CInt(Val(tbMonitors(iGroup).Text))
                    ' Example: serial 1000 gives 1000 Mod 254 + 2 = 240, so system id "F0", and
                    ' 1000 Mod 78 + 1 = 65, so channel "41". For non-negative serials the ranges
                    ' are 2 to 255 and 1 to 78, so the low byte alone holds the value. Both are
                    ' computed before the device loop because that loop reuses lSerial for each
                    ' device.
                    sSysID = fReturnByteString((lSerial Mod 254) + 2).Substring(0, 2)
                    sChanID = fReturnByteString((lSerial Mod 78) + 1).Substring(0, 2)

                    ' A group the Ralneren list titled takes the Ralneren type: RALNEREN_7100, or
                    ' RALNEREN_ARFF for the "Ralneren 7300 EXM" entry of frmMain's monitor list.
                    If gbGroups(iGroup).Text = "Ralneren 7100" Then
                        sType = "05"
                    ElseIf gbGroups(iGroup).Text = "Ralneren 7300" Then
                        sType = "06"
                    Else
                        sType = sTypes(iGroup)
                    End If
                    ' Format "###0" writes at least one digit, so serial 0 still gives "#MR_0".
                    Print(1, "#MR_" & Format(lSerial, "###0") & vbCrLf)
                    ' The record writes two data bytes, termination then type, to address 00A0; a
                    ' terminated Sidewinder gives ":0200A000010558".
                    PrintRecord(";Set monitor to " & gbGroups(iGroup).Text.Trim & ".", "0200A000" & IIf(cbMonitorTerms(iGroup).Checked, "01", "00") & sType)
                    ' The monitor is always written as gateway 01 and RF server 01, and its
                    ' devices get the same channel and system id.
                    PrintRadio("01", "01", sChanID, sSysID)

                    ' Device slots are walked in order, so slot 1 is always the one written as
                    ' primary.
                    For iDevice = 0 To 3
                        If tbDevices(iGroup, iDevice).Visible = True Then
                            ' From here lSerial holds the device serial, while the channel and
                            ' system id stay those of the monitor.
                            lSerial = CInt(Val(tbDevices(iGroup, iDevice).Text))
                            If lblDevices(iGroup, iDevice).Text = "PD Serial Number" Then
                                ' Written as frmMain writes the position display, in group 1 with
                                ' source address C0.
                                Print(1, "#PD_" & Format(lSerial, "###0") & vbCrLf)
                                PrintRecord(";The next line configures the position display.", "0403A40000050200")
                                PrintRecord("", "040FA40000050200")
                                PrintRecord(";The next line configures the position display source address.", "100F8000C0C1C2C3C4C5C6C7C8C9CACBCCCDCECF")
                                PrintRecord("", "100F9000D0D1D2D3D4D5D6D7D8D9DADBDCDDDEDF")
                                Print(1, ":00000001FF" & vbCrLf)
                            Else
                                ' A handheld is RF only (04). Panel mounts (type 00) and OEM
                                ' modules (type 01) are RF and CAN, terminated (01) or not (00).
                                If lblDevices(iGroup, iDevice).Text = "HH Serial Number" Then
                                    sComm = "04" : sType = "04"
                                Else
                                    ' Only panel mounts and OEM modules use the terminator
                                    ' checkbox; a handheld's checkbox state is ignored.
                                    sComm = IIf(cbDeviceTerms(iGroup, iDevice).Checked, "01", "00")
                                    ' Any label other than "PM Serial Number" here, such as "OEM
                                    ' Serial Number", gives type 01.
                                    sType = IIf(lblDevices(iGroup, iDevice).Text = "PM Serial Number", "00", "01")
                                End If
                                Print(1, "#IC_" & Format(lSerial, "###0") & vbCrLf)
                                PrintRecord(";The next line sets the " & lblDevices(iGroup, iDevice).Text.Replace(" Serial Number", "") & " input control.", "0200A000" & sComm & sType)
                                ' The first device of a monitor is its primary input control (01),
                                ' the others are secondaries (02), all in group 1.
                                PrintRecord(";The next line configures the unit as an input control of group 1.", "040FA40000" & IIf(iDevice = 0, "01", "02") & "0200")
                                ' A handheld (comm 04) is written as not a gateway, every other
                                ' input control as a gateway, and all of them as RF clients of the
                                ' monitor.
                                PrintRadio(IIf(sComm = "04", "00", "01"), "02", sChanID, sSysID)
                            End If
                        End If
                    Next
                End If
            Next
            ' The file is closed before the success message, so its contents are on the drive when
            ' the message appears.
            FileClose(1)
            MsgBox("The configuration file, CONFIG.HEX, was written to the USB drive." & vbCrLf & "You can now use the USB to configure your EXM system.", MsgBoxStyle.OkOnly, "Success")
        Catch ex As Exception
            ' Closing in the catch releases file number 1 if it was opened; a failure partway
            ' through leaves a partly written config.hex behind.
            FileClose(1)
            MsgBox("An error occurred while saving configuration information." & vbCrLf & "Check that the drive you chose is not read-only.", MsgBoxStyle.Exclamation, "Error Writing to USB")
        End Try
    End Sub

    ''' <summary>
    ''' Prints an optional note line, then the record with ":" in front and its checksum after it.
    ''' </summary>
    Private Sub PrintRecord(ByVal sNote As String, ByVal sRecord As String)
        ' Writes to file number 1, so it may be called only while btnSaveCont_Click has that file
        ' open; an empty note writes the record alone.
        If sNote <> "" Then Print(1, sNote & vbCrLf)
        ' The checksum is computed over the record text without the colon, as fGetCRC expects.
        Print(1, ":" & sRecord & fGetCRC(sRecord) & vbCrLf)
    End Sub

    ''' <summary>
    ''' The radio records that end a block: gateway (0xA7), channel (0xA8), system id (0xA9), RF
    ''' server 01 or client 02 (0xAA), then the end record.
    ''' </summary>
    Private Sub PrintRadio(ByVal sGateway As String, ByVal sServer As String, ByVal sChanID As String, ByVal sSysID As String)
        ' Each record here is one data byte at its address; e.g. channel "41" gives
        ' ":0100A8004116".
        PrintRecord(";For a gateway 0x01 or 0x00 for not gateway to address 0xA7.", "0100A700" & sGateway)
        PrintRecord(";Write the selected channel to address 0xA8.", "0100A800" & sChanID)
        PrintRecord(";Write the selected system id to address 0xA9.", "0100A900" & sSysID)
        PrintRecord(";For a RF server 0x01 or 0x02 for client to address 0xAA.", "0100AA00" & sServer)
        Print(1, ";End command" & vbCrLf)
        ' ":00000001FF" is the Intel HEX end-of-file record, written after every monitor block and
        ' every input control block, so each block ends as a complete record set.
        Print(1, ":00000001FF" & vbCrLf)
    End Sub

End Class
