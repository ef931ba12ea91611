''' <summary>
''' Turns a string into hex text and back, and stamps or checks a per-character count at the top of
''' a text file. fEncode passes each character through fJumble into a four-character group, then
''' writes every character of the result as two hex digits. Decoding runs fConvertFromHex, then
''' fUnJumble. fCreateChecksum and fverifyChecksum share one counting rule, and both use fixed file
''' numbers 1 and 2, which must not already be open.
''' </summary>
Module Security

    Function fEncode(ByRef sStringIn As String) As String

        Dim si As Short
        Dim iStringLen As Short
        Dim sMiddle As String
        Dim sLast As String
        Dim bytArray() As Byte
        Dim iStart As Short
        Dim sOut As String


        fEncode = ""
        sOut = ""
        sMiddle = sStringIn

        'convert the string to an array of bytes
        bytArray = System.Text.ASCIIEncoding.ASCII.GetBytes(sMiddle.ToString)

        '    jumble the array
        '
        sMiddle = ""
        sLast = ""
        ' Zero bytes are skipped; each other byte is jumbled with its 1-based position, so 'A' at
        ' position 1 gives "^442".
        For si = 0 To UBound(bytArray)
            If bytArray(si) <> 0 Then
                sMiddle = sMiddle & fJumble(bytArray(si), CShort(si + 1))
            End If
        Next si
        bytArray = System.Text.ASCIIEncoding.ASCII.GetBytes(sMiddle.ToString)

        sMiddle = ""
        For si = 0 To UBound(bytArray)
            If bytArray(si) <> 0 Then
                ' Format gives three digits and Hex reads them back as a number, so '^' (94)
                ' becomes "5E" and "^442" becomes "5E343432".
                sMiddle = sMiddle & Hex(Format(bytArray(si), "000;(000)"))
            End If
        Next si

        fEncode = sMiddle

    End Function

    Function fConvertFromHex(ByVal sText As String) As String
        Dim x As Integer
        Dim str As String
        Dim sFinal As String
        Dim sbuf() As Char
        sFinal = ""
        str = ""
        sbuf = sText.ToCharArray()
        ' x also advances inside the loop, so each pass reads two characters; empty input gives
        ' "", and an odd trailing character is dropped.
        For x = 0 To UBound(sbuf) - 1
            str = sbuf(x)
            x = x + 1
            str = str & sbuf(x)
            str = Chr(CShort(Convert.ToInt32(str, 16)))
            sFinal = sFinal & str
        Next
        fConvertFromHex = sFinal

    End Function

    Function fverifyChecksum(ByVal sFileName As String) As Boolean
        Dim lngLineCount As Integer
        Dim lngStoredChecksum As Integer
        Dim lngCalculatedChecksum As Integer
        Dim lngCount As Integer
        Dim strLine As String
        Dim lngCalcCount As Integer
        Dim strCalcString As String
        Const lngChecksum_Line = 1


        fverifyChecksum = False
        lngStoredChecksum = 0
        lngCalculatedChecksum = 0
        Try
            FileOpen(1, sFileName, OpenMode.Input)
            strLine = LineInput(1)

            ' Val reads the leading number of the first line; text with no number gives 0.
            lngStoredChecksum = Int(Val(strLine))


            While Not EOF(1)
                strLine = LineInput(1)
                For lngCalcCount = 0 To Len(strLine) - 1
                    ' Loop through file adding number value of each character
                    strCalcString = strLine.ToString.Chars(lngCalcCount).ToString
                    ' An odd digit counts 1 and anything else counts 2, so "a13" adds 2+1+1 = 4;
                    ' the stored first line is not counted.
                    If (Int(Val(strCalcString) / 2) <> Val(strCalcString) / 2) Then
                        lngCalculatedChecksum = lngCalculatedChecksum + 1
                    Else
                        lngCalculatedChecksum = lngCalculatedChecksum + 2
                    End If
                Next lngCalcCount


            End While
            FileClose(1)
            If lngStoredChecksum = lngCalculatedChecksum Then
                fverifyChecksum = True
            End If
        Catch ex As Exception
            ' Any failure, such as a missing file, reports a failed check.
            fverifyChecksum = False
            FileClose(1)
            Return False
        End Try
        Return fverifyChecksum

    End Function
    Function fCreateChecksum(ByVal sfilename As String) As Boolean
        Dim lngCalcCount As Integer
        Dim lngCalculatedChecksum As Long
        Dim strLine As String
        Dim strCalcString As String
        fCreateChecksum = False

        'first open the file and loop through it counting the numbers
        Try
            FileOpen(1, sfilename, OpenMode.Input)
            While Not EOF(1)
                strLine = LineInput(1)
                For lngCalcCount = 0 To Len(strLine) - 1
                    strCalcString = strLine.ToString.Chars(lngCalcCount).ToString
                    If (Int(Val(strCalcString) / 2) <> Val(strCalcString) / 2) Then
                        lngCalculatedChecksum = lngCalculatedChecksum + 1
                    Else
                        lngCalculatedChecksum = lngCalculatedChecksum + 2
                    End If
                Next lngCalcCount
            End While
            FileClose(1)
        Catch ex As Exception
            fCreateChecksum = False
            FileClose(1)
            Exit Function
        End Try

        Try
            FileOpen(1, sfilename & ".tmp", OpenMode.Output)
            ' The count goes on its own first line ahead of a copy of every original line, the
            ' layout fverifyChecksum reads.
            Print(1, Str(lngCalculatedChecksum).TrimStart & vbCrLf)
            FileOpen(2, sfilename, OpenMode.Input)
            While Not EOF(2)
                strLine = LineInput(2)
                Print(1, strLine & vbCrLf)
            End While

            FileClose(1)
            FileClose(2)

            ' The old backup is deleted first because Rename fails if the target exists; the
            ' original then becomes .OLD and the temp file takes its name.
            If Dir(sfilename & ".OLD", FileAttribute.Normal) <> "" Then
                Kill(sfilename & ".OLD")
            End If
            Rename(sfilename, sfilename & ".OLD")
            Rename(sfilename & ".tmp", sfilename)
            fCreateChecksum = True
        Catch ex As Exception
            fCreateChecksum = False
            FileClose(1)
            FileClose(2)

        End Try

    End Function
    Public Function fJumble(ByRef iNumIn As Byte, ByRef iCharNum As Short) As String
        Dim tmpString As String

        ' Position 2 gives "X2", 3 gives "!5" and 1 gives "^4". The byte plus position follows in
        ' hex, two digits while that sum is 16 to 255.
        If iCharNum / 2 = Int(iCharNum / 2) Then
            tmpString = "X" & Microsoft.VisualBasic.Right$(Hex(iCharNum), 1) & Hex(iNumIn + iCharNum)
        ElseIf iCharNum / 3 = Int(iCharNum / 3) Then
            tmpString = "!" & Microsoft.VisualBasic.Right$(Hex(iCharNum + 2), 1) & Hex(iNumIn + iCharNum)
        Else
            tmpString = "^" & Microsoft.VisualBasic.Right$(Hex(iCharNum + 3), 1) & Hex(iNumIn + iCharNum)
        End If
        fJumble = tmpString
    End Function

    Function fUnJumble(ByRef sStringIn As String) As String

        Dim sMiddle As String
        Dim dbmiddle As Double
        Dim iLoop As Short
        Dim iLength As Short
        Dim iArrayOldCount As Short

        Try
            'For old conversion
            iLength = CShort(Int(Microsoft.VisualBasic.Len(sStringIn) / 4 + 1)) ' add one extra array member, element 0 stays unused
            Dim bytArray(iLength) As String
            Dim iArrayCountOld(iLength) As Short

            fUnJumble = ""

            For iLoop = 1 To UBound(iArrayCountOld)
                ' Characters 3 and 4 of each group hold that hex sum; subtracting the position
                ' restores the code, so "^442" gives 66 - 1 = 65, "A", and an empty trailing slot
                ' reads 0 and adds nothing.
                sMiddle = Mid(sStringIn, (iLoop - 1) * 4 + 3, 2)
                dbmiddle = Val("&h" & sMiddle)
                If dbmiddle > 0 Then
                    dbmiddle = dbmiddle - iLoop
                    iArrayCountOld(iLoop) = CShort(dbmiddle)
                    bytArray(iLoop) = Chr(dbmiddle)
                    fUnJumble = fUnJumble & bytArray(iLoop)
                End If
            Next
        Catch ex As Exception
            ' Any conversion failure returns "A".
            fUnJumble = "A"
        End Try

    End Function

End Module
