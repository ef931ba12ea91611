Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread with a message loop, the way the program runs, and answers the
''' modal boxes it opens: message boxes are recorded in Messages and closed, file dialogs get the
''' next path of FileAnswers, and other modal forms are kept in Opened and closed.
''' </summary>
Friend Module Ui
    Private invoker As Control
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly FileAnswers As New Queue(Of String)
    Public ReadOnly Opened As New List(Of Form)

    Public Sub Run(ByVal action As Action)
        If invoker Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    invoker = New Control()
                                    invoker.CreateControl()
                                    Dim tmr As New System.Windows.Forms.Timer With {.Interval = 50}
                                    AddHandler tmr.Tick, AddressOf AnswerModalForms
                                    tmr.Start()
                                    ready.Set()
                                    Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
        End If
        invoker.Invoke(action)
    End Sub

    ''' <summary>The main form as the program creates it, loaded with start.ini.</summary>
    Public Function MainForm() As BrataVan.frmMain
        Dim f As BrataVan.frmMain = Nothing
        ' The program reads start.ini and its help picture beside the running executable, which is
        ' the test host here.
        For Each name In {"start.ini", Path.Combine("Resources", "EBDiagInstructions.png")}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Application.StartupPath, name)))
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Application.StartupPath, name), True)
        Next
        Run(Sub()
                BrataVan.My.MyProject.Forms.frmMain = Nothing
                BrataVan.My.MyProject.Forms.frmPackage = Nothing
                f = BrataVan.My.MyProject.Forms.frmMain
                f.Show()
            End Sub)
        Messages.Clear()
        Return f
    End Function

    ''' <summary>A config.hex data record: its bytes and checksum add up to 0 modulo 256.</summary>
    Public Sub AssertRecordSumsToZero(ByVal record As String)
        Dim sum = 0
        For i = 1 To record.Length - 2 Step 2
            sum += Integer.Parse(record.Substring(i, 2), Globalization.NumberStyles.HexNumber)
        Next
        Assert.True(sum Mod 256 = 0, record)
    End Sub

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Public Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    Private Sub AnswerModalForms(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim dialog = TryCast(f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), FileDialog)
                If dialog IsNot Nothing AndAlso FileAnswers.Count > 0 Then
                    ' Types the path into the file name box and presses Open / Save.
                    Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                    DirectCast(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = FileAnswers.Dequeue()
                    GetType(FileDialog).GetMethod("OnClickOpenSaveButton", flags).Invoke(dialog, {Nothing, EventArgs.Empty})
                Else
                    f.Close()
                End If
            ElseIf f.Modal AndAlso Not Opened.Contains(f) Then
                ' Ends the form's modal loop without disposing it, so the test can look at it.
                Opened.Add(f)
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Module
