Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub fApplyStart()
        Dim sFile As String = ""
        Dim sFileName As String = ""
        If CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Melsarel Brass\EXM Configuration Tool", "PromptMode", Nothing)) = "Y" Then
            PromptStartFile = True
        Else
            PromptStartFile = False
        End If

        If PromptStartFile = True Then
            Dim theDialog As New OpenFileDialog
            If tbPathForSave.Text.ToString <> "" Then theDialog.InitialDirectory = tbPathForSave.Text.ToString
            theDialog.Filter = "ini files (*.ini)|*.ini|All files (*.*)|*.*"
            theDialog.FilterIndex = 1
            theDialog.RestoreDirectory = True
            theDialog.Title = "Encoded Start File to Use"
            If theDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                sFile = theDialog.FileName.ToString
            Else
                MsgBox("The file cannot run without a start file. Default 'start.ini' will be used.")
                sFile = Application.StartupPath.ToString & "\start.ini"
            End If
            sFileName = theDialog.SafeFileName.ToString
            Me.Text = Me.Text.ToString & " (" & sFileName & ")"
        Else
            sFile = Application.StartupPath.ToString & "\start.ini"
        End If

        Dim sString As String = ""
        Dim sPreviousControlName As String = ""
        Dim iLine As Integer = 0
        Dim iLineCount As Integer = 0
        Dim start1 As Integer
        Dim start2 As Integer
        Dim start3 As Integer
        Dim start4 As Integer
        Dim start5 As Integer

        Try
            If Dir(sFile) <> "" Then 'If start in directory

                If Not (Security.fverifyChecksum(sFile)) Then 'Verify start file integrity
                    MessageBox.Show("The start file is invalid.  Uninstall and reinstall the program to fix.", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                             MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification, False)
                    End
                End If

                FileOpen(1, sFile, OpenMode.Input)

                Call SetScreenDefaults()

                sString = LineInput(1)
                Do While Not EOF(1) 'While there are lines to be processed, do the following:
                    sString = LineInput(1)
                    sString = Security.fConvertFromHex(sString)
                    sString = Security.fUnJumble(sString)

                    If sString <> "" Then
                        If sString.ToString.Substring(0, 1) <> ";" Then 'If not a comment
                            iLine = iLine + 1
                            ReDim Preserve sFormName(0 To iLine)
                            ReDim Preserve sControlType(0 To iLine)
                            ReDim Preserve sControlName(0 To iLine)
                            ReDim Preserve sControlProperty(0 To iLine)
                            ReDim Preserve sControlValue(0 To iLine)
                            ReDim Preserve iChoiceNumber(0 To iLine)
                            start1 = InStr(1, sString, ",")
                            start2 = InStr(start1 + 1, sString, ",")
                            start3 = InStr(start2 + 1, sString, ",")
                            start4 = InStr(start3 + 1, sString, ",")
                            sFormName(iLine) = sString.ToString.Substring(0, start1 - 1)
                            sControlType(iLine) = sString.ToString.Substring(start1, (start2 - (start1 + 1)))
                            sControlName(iLine) = sString.ToString.Substring(start2, (start3 - (start2 + 1)))
                            sControlProperty(iLine) = sString.ToString.Substring(start3, (start4 - (start3 + 1)))
                            If sControlProperty(iLine) = "Items" Then
                                start5 = InStr(start4 + 1, sString, ",")
                                sControlValue(iLine) = sString.ToString.Substring(start4, (start5 - (start4 + 1)))
                                iChoiceNumber(iLine) = sString.ToString.Substring(start5, (Len(sString) - start5))
                            Else
                                sControlValue(iLine) = sString.ToString.Substring(start4, (Len(sString) - start4))
                            End If
                        End If 'if comment
                    End If 'if stringempty
                Loop 'loop while not eof
                FileClose()

                iLineCount = iLine

                If iLineCount <> 0 Then
                    For iLine = 1 To iLineCount
                        If sFormName(iLine) = "frmMain" And sControlType(iLine) <> "" And sControlName(iLine) <> "" And sControlValue(iLine) <> "" And sControlProperty(iLine) <> "" Then

                            If sControlProperty(iLine).ToString = "Visible" Then
                                If sControlName(iLine) = "btnDecode" Then
                                    btnDecode.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                If sControlName(iLine) = "btnEncode" Then
                                    btnEncode.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                If sControlName(iLine) = "tsSave" Then
                                    tsSave.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                If sControlName(iLine) = "tsOpen" Then
                                    tsOpen.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                Dim cCont As Control = Controls(sControlName(iLine))
                                If Not IsNothing(cCont) Then
                                    cCont.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                    If sControlName(iLine) = "GroupBox1" Then
                                        If sControlValue(iLine) = "False" Then
                                            gbByDevice.Left = PictureBox1.Left
                                            btnStartOver.Top = gbByDevice.Top + 14
                                            btnStartOver.Left = gbByDevice.Right
                                            btnExit.Top = gbByDevice.Top + 14
                                            btnExit.Left = btnStartOver.Right + 5
                                        Else
                                            gbByDevice.Left = GroupBox1.Right + 10
                                            GroupBox1.Top = PictureBox1.Bottom
                                        End If
                                        gbByDevice.Top = PictureBox1.Bottom
                                        If bInFormLoad Then
                                            If sControlValue(iLine) = "False" Then
                                                gbByDevice.Left = PictureBox1.Left
                                                btnStartOver.Top = gbByDevice.Top + 14
                                                btnStartOver.Left = gbByDevice.Right
                                                btnExit.Top = gbByDevice.Top + 14
                                                btnExit.Left = btnStartOver.Right + 5
                                                gbByDevice.Width = gbByDevice.Width + (btnExit.Right - gbByDevice.Right) + 10
                                            Else
                                                gbByDevice.Left = GroupBox1.Right + 10
                                            End If
                                            gbByDevice.Top = PictureBox1.Bottom
                                        End If 'If bInFormLoad
                                        btnExit.BringToFront()
                                        btnStartOver.BringToFront()
                                    End If
                                End If
                                cCont = Me.pnlMonConfig.Controls(sControlName(iLine))
                                If Not IsNothing(cCont) Then
                                    cCont.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                    If sControlName(iLine) = "tbMonitorSourceAddress" And sControlValue(iLine) = "False" Then
                                        bNoMonSource = True 'There is no monitor id in the addressing table
                                    End If
                                End If
                                cCont = Me.pnlValve.Controls(sControlName(iLine))
                                If Not IsNothing(cCont) Then
                                    cCont.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                cCont = Me.pnlPrimaryInput.Controls(sControlName(iLine))
                                If Not IsNothing(cCont) Then
                                    cCont.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                cCont = Me.pnlSavePopup.Controls(sControlName(iLine))
                                If Not IsNothing(cCont) Then
                                    cCont.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                            End If 'sControlProperty(iLine).ToString = "Visible"

                            If sControlProperty(iLine).ToString = "Checked" Then
                                Dim cCB As CheckBox = Controls(sControlName(iLine))
                                If Not IsNothing(cCB) Then
                                    cCB.Checked = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                cCB = Me.pnlMonConfig.Controls(sControlName(iLine))
                                If Not IsNothing(cCB) Then
                                    cCB.Checked = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                cCB = Me.pnlValve.Controls(sControlName(iLine))
                                If Not IsNothing(cCB) Then
                                    cCB.Checked = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                cCB = Me.pnlPrimaryInput.Controls(sControlName(iLine))
                                If Not IsNothing(cCB) Then
                                    cCB.Checked = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                                cCB = Me.pnlSavePopup.Controls(sControlName(iLine))
                                If Not IsNothing(cCB) Then
                                    cCB.Checked = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                            End If 'If sControlProperty(iLine).ToString = "Checked"

                            If sControlType(iLine).ToString = "Button" Then
                                Dim cButt As Button
                                cButt = Me.gbByDevice.Controls(sControlName(iLine))
                                If Not IsNothing(cButt) Then
                                    cButt.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                    If cButt.Name.ToString = "btnValveConfig" Then
                                        btnSave.Left = btnValveConfig.Left
                                        gbByDevice.Width = 260
                                    End If
                                End If ' If Not IsNothing(Control)
                            End If ' if ctype Button
                            If sControlType(iLine) = "ComboBox" And sControlProperty(iLine).ToString = "Items" Then
                                Dim cCombo As ComboBox
                                cCombo = Controls(sControlName(iLine))
                                If Not IsNothing(cCombo) Then
                                    If sPreviousControlName <> sControlName(iLine) Then
                                        cCombo.Items.Clear()
                                    End If
                                    cCombo.Items.Add(sControlValue(iLine).ToString) 'Pull value and use it in each combo.
                                End If ' If ctype combobox
                                cCombo = Me.pnlMonConfig.Controls(sControlName(iLine))
                                If Not IsNothing(cCombo) Then
                                    If sPreviousControlName <> sControlName(iLine) Then
                                        cCombo.Items.Clear()
                                    End If
                                    cCombo.Items.Add(sControlValue(iLine).ToString)
                                End If ' if not isnothing *MON
                                cCombo = Me.pnlValve.Controls(sControlName(iLine))
                                If Not IsNothing(cCombo) Then
                                    If sPreviousControlName <> sControlName(iLine) Then
                                        cCombo.Items.Clear()
                                    End If
                                    cCombo.Items.Add(sControlValue(iLine).ToString)
                                End If ' if not isnothing * VALVE
                                cCombo = Me.pnlPrimaryInput.Controls(sControlName(iLine))
                                If Not IsNothing(cCombo) Then
                                    If sPreviousControlName <> sControlName(iLine) Then
                                        cCombo.Items.Clear()
                                    End If
                                    cCombo.Items.Add(sControlValue(iLine).ToString)
                                End If
                                cCombo = Me.pnlSavePopup.Controls(sControlName(iLine))
                                If Not IsNothing(cCombo) Then
                                    If sPreviousControlName <> sControlName(iLine) Then
                                        cCombo.Items.Clear()
                                    End If
                                    cCombo.Items.Add(sControlValue(iLine).ToString)
                                End If
                                sPreviousControlName = sControlName(iLine)
                            End If ' if control type = combobox

                        End If 'if form is main screen

                        'Start of package/valve selection section 
                        If sFormName(iLine) = "frmPackage" And sControlType(iLine) <> "" And sControlName(iLine) <> "" And sControlValue(iLine) <> "" And sControlProperty(iLine) <> "" Then
                            If sControlProperty(iLine).ToString = "Visible" Then
                                Dim cCont As Control = frmPackage.Controls(sControlName(iLine))
                                If Not IsNothing(cCont) Then
                                    cCont.Visible = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                            ElseIf sControlProperty(iLine).ToString = "Checked" Then
                                Dim cCB As CheckBox = frmPackage.Controls(sControlName(iLine))
                                If Not IsNothing(cCB) Then
                                    cCB.Checked = IIf(sControlValue(iLine) = "False", False, True)
                                End If
                            ElseIf sControlType(iLine) = "ComboBox" Then
                                Dim cCombo As ComboBox
                                cCombo = frmPackage.Controls(sControlName(iLine))
                                If Not IsNothing(cCombo) Then
                                    If sPreviousControlName <> sControlName(iLine) Then
                                        cCombo.Items.Clear()
                                    End If
                                    cCombo.Items.Add(sControlValue(iLine).ToString)
                                End If
                                sPreviousControlName = sControlName(iLine)
                            End If ' Combobox.
                        End If ' If frmpackage
                        'End of package/valve selection section 
                    Next
                End If 'If iLineCount..

                'refresh primary input control
                ipanel = 1
                Call RefreshPanels(False)
                cmbPIType.SelectedIndex = 0
                cmbMonType.SelectedIndex = 0

            Else 'If start.ini exists
                MessageBox.Show("Startup configuration file not found.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                         MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)

                End
            End If
        Catch ex As Exception
            FileClose()
            If ex.Message.ToString <> "Could not find any recognizable digits." Then
                MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                                                MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
                MessageBox.Show("The configuration file is incorrectly formatted.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                                                MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
            End If
        End Try

    End Sub

    Private Sub btnEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncode.Click
        Dim theDialog As New OpenFileDialog
        Dim saveDialog As New SaveFileDialog
        Dim sOpenFile As String = ""
        Dim sSaveFile As String = ""
        Dim sArray() As String
        Dim iLoop As Integer = 1

        If tbPathForSave.Text.ToString <> "" Then theDialog.InitialDirectory = tbPathForSave.Text.ToString
        theDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        theDialog.FilterIndex = 1
        theDialog.RestoreDirectory = True
        theDialog.Title = "File to Encode"
        If theDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            sOpenFile = theDialog.FileName.ToString
            If Not (sOpenFile Is Nothing) Then
                saveDialog.Filter = "ini files (*.ini)|*.ini|All files (*.*)|*.*"
                saveDialog.FilterIndex = 1
                saveDialog.RestoreDirectory = True
                saveDialog.Title = "Output File"
                If saveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    sSaveFile = saveDialog.FileName.ToString
                    If Not (sSaveFile Is Nothing) Then

                        FileClose(1)
                        FileOpen(1, sOpenFile, OpenMode.Input)
                        FileOpen(2, sSaveFile, OpenMode.Output)
                        Do While Not EOF(1)
                            ReDim Preserve sArray(0 To iLoop)
                            sArray(iLoop) = LineInput(1)
                            sArray(iLoop) = Security.fEncode(sArray(iLoop))
                            Print(2, sArray(iLoop) & vbNewLine)
                            iLoop = iLoop + 1
                        Loop
                        FileClose(1)
                        FileClose(2)
                    End If
                End If
            End If
        End If

        If sSaveFile <> "" AndAlso Not Security.fCreateChecksum(sSaveFile) Then
            MsgBox("There was an error encoding the file.")
        End If

    End Sub

    Private Sub btnDecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecode.Click
        'What do they want to open?
        Dim theDialog As New OpenFileDialog
        Dim saveDialog As New SaveFileDialog
        Dim sOpenFile As String = ""
        Dim sSaveFile As String = ""
        Dim sArray() As String
        Dim iLoop As Integer = 1

        If tbPathForSave.Text.ToString <> "" Then theDialog.InitialDirectory = tbPathForSave.Text.ToString
        theDialog.Filter = "txt files (*.ini)|*.ini|All files (*.*)|*.*"
        theDialog.FilterIndex = 1
        theDialog.RestoreDirectory = True
        theDialog.Title = "File to Decode"
        If theDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            sOpenFile = theDialog.FileName.ToString
            If Not (sOpenFile Is Nothing) Then
                saveDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                saveDialog.FilterIndex = 1
                saveDialog.RestoreDirectory = True
                saveDialog.Title = "Output File"
                If saveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    sSaveFile = saveDialog.FileName.ToString
                    If Not (sSaveFile Is Nothing) Then
                        'Verify file integrity
                        If Not (Security.fverifyChecksum(sOpenFile)) Then
                            MsgBox("The ini checksum is invalid.  The file has likely been tampered with.")
                        End If

                        Try
                            FileOpen(1, sOpenFile, OpenMode.Input)
                            FileOpen(2, sSaveFile, OpenMode.Output)
                            ReDim Preserve sArray(0 To iLoop)
                            sArray(iLoop) = LineInput(1)

                            Print(2, sArray(iLoop) & " - Checksum. Remove this line if creating a new .ini from this file." & vbNewLine)

                            Do While Not EOF(1)
                                ReDim Preserve sArray(0 To iLoop)
                                sArray(iLoop) = LineInput(1)
                                sArray(iLoop) = Security.fConvertFromHex(sArray(iLoop))
                                sArray(iLoop) = Security.fUnJumble(sArray(iLoop))
                                Print(2, sArray(iLoop) & vbNewLine)
                                iLoop = iLoop + 1
                            Loop
                            FileClose(1)
                            FileClose(2)
                        Catch ex As Exception  ' Report error.
                            MsgBox(ex.ToString)
                            FileClose(1)
                            FileClose(2)
                        End Try
                    End If
                End If
            End If
        End If

    End Sub

    'Permanent part of code. DO NOT EDIT.
    'Purpose: when filling the valve selection combobox, processes the method the data is filled in various points of the instance.
    Function fComboSelection(ByVal sComboBoxName As String, ByVal iSelectedIndex As Integer) As Integer
        'Compare the items in sControlName with sComboBoxName.
        Dim iLoop1 As Integer
        Dim iInstance As Integer

        If bInFormLoad = False Then

            iInstance = -1

            If iSelectedIndex = -1 Then
                'This function was called because someone deselected the currently selected item
                'by clicking the dropdown box and leaving it.
                fComboSelection = -1
            Else
                'Loop through every ocntrol in the control index.
                For iLoop1 = 0 To UBound(sControlName, 1)
                    'When you find one that matches the name of the control you called the fComboSelection for,
                    If sControlName(iLoop1) = sComboBoxName Then
                        'Increment the isntance counter.
                        iInstance = iInstance + 1
                        'When you find the one that matches the selected index of the control
                        If iSelectedIndex = iInstance Then 'When both match conditions
                            'Return the choice number given for that item in the configuration file.
                            fComboSelection = iChoiceNumber(iLoop1)
                        End If
                    End If
                Next
                If iInstance = -1 Then
                    fComboSelection = iSelectedIndex
                End If
            End If
        Else
            'If it is form load, we are just changing unselected -> first item.
            fComboSelection = iSelectedIndex
        End If
    End Function

    Private Sub chkPIRF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPIRF.Click
        If DirectCast(sender, CheckBox).Checked And chkPICAN.Checked And Not (cmbPIType.SelectedIndex = 4) Then
            MsgBox(RFGatewayMsg, vbExclamation, "RF Gateway Information")
        End If
    End Sub

End Class
