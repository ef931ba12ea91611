''' <summary>
''' Checks the main form once it has loaded start.ini, and checks the checksum guard on that file.
''' The first test builds the form through Ui.MainForm. On the UI thread it reads the valve model
''' list and the private flags bSS and bVC, sets the primary serial to 0, and reads whether
''' cmbPIType is still enabled. The second test copies start.ini to a temp file, confirms
''' fverifyChecksum accepts the copy, then swaps one odd digit for 2 and expects rejection.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartAppliesStartFileThenHandlersAct()
        Dim f = Ui.MainForm()
        Dim items As String() = Nothing
        Dim ss As Boolean, vc As Boolean, typeEnabled As Boolean
        ' Reads and edits happen inside Ui.Run so they run on the thread that owns the form; the
        ' captured locals are asserted only after Invoke returns.
        Ui.Run(Sub()
                   items = f.cmbValveModel.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray()
                   ss = Ui.Field(f, "bSS") : vc = Ui.Field(f, "bVC")
                   ' A primary serial of 0 disables its row once the load has finished.
                   f.tbCurrPCSN.Text = "0"
                   typeEnabled = f.cmbPIType.Enabled
               End Sub)
        Assert.Equal({"No Valve", "E3F and E4F Electric Valves", "UICS2 CAF Controller", "E10F and E11F Electric Valves"}, items)
        Assert.True(ss)
        Assert.True(vc)
        Assert.False(typeEnabled)
    End Sub

    <Fact>
    Public Sub ChangedStartFileFailsItsChecksum()
        Dim ini = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "start.ini")
        Dim copy = Path.GetTempFileName()
        Dim lines = File.ReadAllLines(ini)
        File.WriteAllLines(copy, lines)
        ' The untouched copy must pass first, so the later failure comes from the changed digit
        ' alone.
        Assert.True(BrataVan.Security.fverifyChecksum(copy))
        ' One odd digit turned even in an encoded line.
        Dim i = lines(1).IndexOfAny("13579".ToCharArray())
        ' A line such as "x7y" becomes "x2y". An odd digit never equals 2, so the content always
        ' changes.
        lines(1) = lines(1).Substring(0, i) & "2" & lines(1).Substring(i + 1)
        File.WriteAllLines(copy, lines)
        Assert.False(BrataVan.Security.fverifyChecksum(copy))
    End Sub
End Class
