Imports Microsoft.Win32

''' <summary>
''' Encodes a short plain start file into an .ini with the Encode button, decodes it back with
''' Decode, and starts a new main form in prompt mode on the encoded file. The helpers answer each
''' button's two file choices from Ui.FileAnswers in order, source first and destination second. The
''' prompt test sets a current-user registry value and sets it back in Finally even when an
''' assertion fails.
''' </summary>
Public Class EncodeTests
    Private Const PromptKey As String = "HKEY_CURRENT_USER\Software\Melsarel Brass\EXM Configuration Tool"
    ''' <summary>
    ''' The first line starts with a semicolon and must come back unchanged after decoding, like the
    ''' setting lines.
    ''' </summary>
    Private Shared ReadOnly Plain As String() = {";A start file of one monitor type and one valve model", "frmMain,ComboBox,cmbMonType,Items,Test Ralneren ARFF,8", "frmMain,ComboBox,cmbValveModel,Items,Only Valve,0", "frmMain,ComboBox,cmbValveModel,Visible,True", "frmMain,CheckBox,tbCE,Visible,True"}

    Private Shared Function NewPath(ByVal ext As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
    End Function

    ''' <summary>Encodes the plain lines with the toolbar's Encode button and returns the .ini path.</summary>
    Private Shared Function Encode(ByVal f As BrataVan.frmMain) As String
        Dim txt = NewPath(".txt"), ini = NewPath(".ini")
        File.WriteAllLines(txt, Plain)
        Ui.FileAnswers.Enqueue(txt) : Ui.FileAnswers.Enqueue(ini)
        Ui.Run(Sub() f.btnEncode.PerformClick())
        Return ini
    End Function

    Private Shared Function Decode(ByVal f As BrataVan.frmMain, ByVal ini As String) As String()
        Dim txt = NewPath(".txt")
        Ui.FileAnswers.Enqueue(ini) : Ui.FileAnswers.Enqueue(txt)
        Ui.Run(Sub() f.btnDecode.PerformClick())
        Return File.ReadAllLines(txt)
    End Function

    <Fact>
    Public Sub EncodeThenDecodeGivesTheTextBack()
        Dim f = Ui.MainForm()
        Dim ini = Encode(f)
        Assert.True(BrataVan.Security.fverifyChecksum(ini))
        Dim decoded = Decode(f, ini)
        ' Decode puts a checksum line first, so the original text starts at the second line.
        Assert.EndsWith(" - Checksum. Remove this line if creating a new .ini from this file.", decoded(0))
        Assert.Equal(Plain, decoded.Skip(1))
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub DecodeWarnsOnAChangedFile()
        Dim f = Ui.MainForm()
        Dim ini = Encode(f)
        Dim lines = File.ReadAllLines(ini)
        ' The first line of the encoded file parses as an integer; adding one changes it without
        ' touching the rest of the file.
        lines(0) = CStr(CInt(lines(0)) + 1)
        File.WriteAllLines(ini, lines)
        Decode(f, ini)
        Assert.Equal({"The ini checksum is invalid.  The file has likely been tampered with."}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub PromptModeStartsOnTheChosenEncodedFile()
        Dim ini = Encode(Ui.MainForm())
        Registry.SetValue(PromptKey, "PromptMode", "Y")
        Try
            Ui.FileAnswers.Enqueue(ini)
            Dim f = Ui.MainForm()
            ' The encoded start file replaced the valve list with its single item and put the file
            ' name in parentheses at the end of the title.
            Assert.Equal({"Only Valve"}, f.cmbValveModel.Items.Cast(Of Object).Select(Function(o) o.ToString))
            Assert.EndsWith("(" & Path.GetFileName(ini) & ")", f.Text)
            ' The first monitor item's choice 8 (Ralneren ARFF) gives its own defaults at start.
            Assert.Equal("1106", Ui.Field(f, "sMonitorTypeOut"))
            Assert.Equal("165", f.tbVerTravel.Text)
        Finally
            ' Setting it back to N lets later tests start the main form without prompt mode.
            Registry.SetValue(PromptKey, "PromptMode", "N")
        End Try
    End Sub
End Class
