' Handles the calibration and record fields of the main form. It range-checks the entered
' calibration and travel values and reloads the saved left and right limits from EBDIAG.CSV
' whenever the save path changes. It also builds little-endian hex strings from integers and
' computes a one-byte checksum over hex digit pairs.
Option Explicit On
Imports System
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.VisualBasic


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub btnSaveCancel_Click(sender As Object, e As EventArgs)
        pnlSavePopup.Visible = False
        btnSave.BackColor = Color.DimGray
        btnSave.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Clearing the box raises TextChanged again, but Val("") is 0, so the second pass passes both
    ''' checks and does not loop.
    ''' </summary>
    Private Sub tbVerCal_TextChanged(sender As Object, e As EventArgs) Handles tbVerCal.TextChanged
        If Val(tbVerCal.Text) > 4095 Then
            tbVerCal.Text = ""
            MsgBox("Exceeded max value - Please enter a value less than 4096")
        End If
        If Val(tbVerCal.Text) < 0 Then
            tbVerCal.Text = ""
            MsgBox("Exceeded max value - Please enter a value greater than 0")
        End If

    End Sub
    ''' <summary>
    ''' Writes the value as hex bytes, low byte first, then a closing "E0" byte. For example, 300 is
    ''' "12C", which gives "2C" &amp; "01" &amp; "E0" = "2C01E0". From 65536 up, the top nibble goes
    ''' after an "E" (up to 1048575) or an "F" (up to 2097151), so 0x12345 gives "4523E1". Anything
    ''' above 2097151 returns "".
    ''' </summary>
    Private Function fReturnSerByteString(ByVal iTemp As Integer) As String
        Dim sRET As String = ""
        Dim sTemp As String = ""
        Select Case iTemp
            Case Is <= 15
                sRET = Hex(iTemp)
                sRET = "0" & sRET & "00E0"
            Case 16 To 255
                sRET = Hex(iTemp)
                sRET = sRET & "00E0"
            Case 256 To 4095
                sRET = Hex(iTemp)
                sTemp = sRET.Substring(sRET.Length - 2, 2)
                sRET = sTemp & "0" & sRET.Substring(sRET.Length - 3, 1)
                sRET = sRET & "E0"
            Case 4096 To 65535
                sRET = Hex(iTemp)
                sTemp = sRET.Substring(sRET.Length - 2, 2)
                sTemp = sTemp & sRET.Substring(sRET.Length - 4, 2)
                sRET = sTemp & "E0"
            Case 65536 To 1048575
                sRET = Hex(iTemp)
                sTemp = sRET.Substring(sRET.Length - 2, 2)
                sTemp = sTemp & sRET.Substring(sRET.Length - 4, 2)
                sTemp = sTemp & "E" & sRET.Substring(sRET.Length - 5, 1)
                sRET = sTemp
            Case 1048576 To 2097151
                sRET = Hex(iTemp)
                sTemp = sRET.Substring(sRET.Length - 2, 2)
                sTemp = sTemp & sRET.Substring(sRET.Length - 4, 2)
                sTemp = sTemp & "F" & sRET.Substring(sRET.Length - 5, 1)
                sRET = sTemp
        End Select
        Return sRET
    End Function
    ''' <summary>
    ''' Uses the same low-byte-first layout as fReturnSerByteString but has no suffix and stops at
    ''' 65535. For example, 4660 (hex "1234") gives "3412". Larger values return "".
    ''' </summary>
    Private Function fReturnByteString(ByVal iTemp As Integer) As String
        Dim sTemp As String = ""
        Dim sRET As String = ""
        Select Case iTemp
            Case Is <= 15
                sRET = Hex(iTemp)
                sRET = "0" & sRET & "00"
            Case 16 To 255
                sRET = Hex(iTemp)
                sRET = sRET & "00"
            Case 256 To 4095
                sRET = Hex(iTemp)
                sTemp = sRET.Substring(sRET.Length - 2, 2)
                sRET = sTemp & "0" & sRET.Substring(sRET.Length - 3, 1)
            Case 4096 To 65535
                sRET = Hex(iTemp)
                sTemp = sRET.Substring(sRET.Length - 2, 2)
                sTemp = sTemp & sRET.Substring(sRET.Length - 4, 2)
                sRET = sTemp
        End Select
        Return sRET
    End Function
    ''' <summary>
    ''' Skips the first character and sums each following pair of hex digits as a byte. It then
    ''' returns 256 minus the low byte of the sum as two hex digits. For example, "x0500E0" sums to
    ''' 05+00+E0 = 229, and 256-229 = 27 gives "1B". A low byte of 0 gives 256, or "100", which is
    ''' trimmed to "00".
    ''' </summary>
    Private Function fGetCRC(ByVal sStringIn As String) As String
        Dim sHexValue As String = ""
        Dim iSum As Integer = 0
        Dim iLoopInt As Integer = 0
        Dim iLength As Integer = 0
        Dim sFinalCRC As String

        iSum = 0
        ' The division is floating point, and the result is rounded when stored in the Integer.
        ' The input is expected to hold an even number of hex digits after the first character.
        iLength = (((sStringIn.Length - 1) / 2)) - 1
        For iLoopInt = 0 To iLength
            sHexValue = "&H" & sStringIn.Substring((iLoopInt * 2) + 1, 2)
            iSum = iSum + sHexValue
        Next
        sStringIn = Hex(iSum)
        If sStringIn.Length > 2 Then
            sHexValue = sStringIn.Substring(sStringIn.Length - 2, 2)
            iSum = 256 - ("&H" & sHexValue)
        Else
            iSum = 256 - ("&H" & sStringIn)

        End If
        sFinalCRC = Hex(iSum).ToString.PadLeft(2, "0")
        If sFinalCRC.Length > 2 Then
            sFinalCRC = sFinalCRC.Substring(sFinalCRC.Length - 2, 2)
        End If
        Return sFinalCRC
    End Function

    ''' <summary>
    ''' Always returns 0; its real output is the two calibration text boxes. Any error, such as a
    ''' missing file or an out-of-range Substring, jumps to erret and clears both boxes.
    ''' </summary>
    Public Function fGetCurrentLimitValues() As Integer

        fGetCurrentLimitValues = 0
        On Error GoTo erret

        ' The path text is joined directly to the file name, so it must already end with a
        ' separator.
        Dim fsPath As String = tbPathForSave.Text
        Dim fsdata As String

        Dim psData As String = ""
        Dim plData As String = ""
        Dim psStart As String = ""
        Dim piStart As Integer = 0
        Dim piFinish As Integer = 0

        Dim sArySplitString() As String
        sArySplitString = System.IO.File.ReadAllLines(fsPath & "EBDIAG.CSV")


        ' If several lines contain SWLIMIT, the last one wins.
        For Each fsdata In sArySplitString
            If InStr(fsdata.ToString, "SWLIMIT") > 0 Then
                psStart = fsdata.ToString
            End If

        Next
        If psStart <> "" Then
            piStart = InStr(psStart.ToString, "R=")
            piFinish = InStr(psStart.ToString, "L=")
            ' InStr positions are 1-based and Substring is 0-based, so piStart+1 is the first
            ' character after "R=". For "SWLIMIT,R=1234,L=5678,", R= is at 9 and L= at 16. This
            ' gives Substring(10, 4) = "1234" and Substring(17, 22-16-2) = "5678". It assumes one
            ' character between the right value and "L=", and one trailing character after the
            ' left value.
            psData = psStart.Substring(piStart + 1, piFinish - piStart - 3)
            plData = psStart.Substring(piFinish + 1, psStart.Length - piFinish - 2)
        End If
        ' Both values must be positive. If either equals 65535, both boxes are blanked.
        If Val(plData.ToString) > 0 And Val(psData.ToString) > 0 Then
            If Val(plData.ToString) = 65535 Or Val(psData.ToString) = 65535 Then
                plData = ""
                psData = ""

            End If

            tbLeftCal.Text = plData
            tbRightCal.Text = psData
            Exit Function
        Else
            tbLeftCal.Text = ""
            tbRightCal.Text = ""
        End If


        Exit Function
erret:
        tbLeftCal.Text = ""
        tbRightCal.Text = ""

    End Function

    ''' <summary>
    ''' The calibration limits follow the chosen drive.
    ''' </summary>
    Private Sub tbPathForSave_TextChanged(sender As Object, e As EventArgs) Handles tbPathForSave.TextChanged
        ' This runs on every keystroke, so a partial path fails to read and clears both boxes
        ' until a valid folder is typed.
        fGetCurrentLimitValues()
    End Sub

    Private Sub btnEBDiagInstrct_Click(sender As Object, e As EventArgs) Handles btnEBDiagInstrct.Click
        ' The picture name is set before ShowDialog, which blocks until the popup closes.
        frmPopup.gsPicture = "EBDiagInstructions.png"
        frmPopup.ShowDialog()
    End Sub

    ''' <summary>
    ''' The checks run in order, and only the first match acts. The first four clamp the text to the
    ''' limit, while the last two only warn and refocus. The Scorpion 8294 checks use Val without
    ''' CInt, so 350.4 trips them, while the CInt checks round it to 350 and let it pass.
    ''' </summary>
    Private Sub tbHorTvl_LostFocus(sender As Object, e As EventArgs) Handles tbHorTvl.LostFocus
        'Check Scorpion EXM's and Hero Pipes for max degrees - don't count with others as some are x2 with Travel plates (Scorpion)
        If CInt(Val(tbHorTvl.Text.ToString)) > 180 And (sMonitorTypeOut = HP_EXM Or sMonitorTypeOut = LANDATRO_HP_EXM) Then
            MsgBox("Enter values less than 180 for the degrees of travel on the High Pressure Sidewinder.")
            tbHorTvl.Text = "180"
            tbHorTvl.Focus()
        ElseIf Val(tbHorTvl.Text.ToString) > 350 And (sMonitorTypeOut = SCORPION_EXM_8294) Then
            MsgBox("Enter values less than 350 for the degrees of travel on the 8294 Scorpion EXM")
            tbHorTvl.Text = "350"
            tbHorTvl.Focus()
        ElseIf Val(tbHorTvl.Text.ToString) > 350 And (sMonitorTypeOut = SCORPION_8294_FFFP) Then
            MsgBox("Enter values less than 350 for the degrees of travel on the 8294 Scorpion FFFP")
            tbHorTvl.Text = "350"
            tbHorTvl.Focus()
        ElseIf CInt(Val(tbHorTvl.Text.ToString)) > 40 And sMonitorTypeOut = HERO_PIPE_SIDEWINDER Then
            MsgBox("Enter values less than 40 for the degrees of travel on the Hero Pipe Sidewinder.")
            tbHorTvl.Text = "40"
            tbHorTvl.Focus()
        ElseIf CInt(Val(tbHorTvl.Text.ToString)) > 350 And sMonitorTypeOut = LANDATRO_SCORPION_EXM_LA Then
            MsgBox("Enter values less than 350 for the degrees of travel for the Scorpion EXM LA.")
            tbHorTvl.Focus()
        ElseIf CInt(Val(tbHorTvl.Text.ToString)) > 350 Then
            MsgBox("Enter values less than 350 for the degrees of travel.")
            tbHorTvl.Focus()
        End If
    End Sub

End Class
