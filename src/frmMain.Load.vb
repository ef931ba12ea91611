Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Class Variables"
    Dim PromptStartFile As Boolean = False 'If set to true, form load will prompt the user for a file immediately upon being shown.
    Dim bSS As Boolean = False
    Dim bVC As Boolean = False
    Dim bInFormLoad As Boolean = True 'while loading ;)  prevents User UI change handlers from firing

    'for POPUP 
    Dim iLastPI As Integer = 0
    Dim iLastSI1 As Integer = 0
    Dim iLastSI2 As Integer = 0
    Dim iLastSI3 As Integer = 0
    Dim iLastSI4 As Integer = 0
    Dim bNoMonSource As Boolean = False
#End Region

#Region "Form  Variables"

    Private ValvePrioritySelIndex As Integer() = {0, 1, 2, 4, 5}

    Private ValvePriorityNames As String() = {"cmbPIValvePriority", "cmbSI1ValvePriority", "cmbSI2ValvePriority", "cmbSI3ValvePriority", "cmbSI4ValvePriority"}
    ''' <summary>
    ''' Boolean(4) sets the upper bound, so this holds five flags, one per entry in
    ''' ValvePriorityNames, all starting False.
    ''' </summary>
    Private ValvePriorityComboEnabled As Boolean() = New Boolean(4) {}


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Lists the drives, applies the start file, then lets the change handlers act.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DriveList() As String = Environment.GetLogicalDrives()
        tbPathForSave.Items.Clear()
        tbPathForSave.Items.AddRange(DriveList)
        If tbPathForSave.Items.Count > 0 Then tbPathForSave.SelectedIndex = tbPathForSave.Items.Count - 1

        Call fApplyStart()
        ' The secure-setup and close-on-stow records are written only where the start file shows
        ' those options. The form is not shown yet, so the controls' Visible still reads False.
        For iLine As Integer = 1 To If(sControlName Is Nothing, 0, UBound(sControlName))
            If sControlProperty(iLine) = "Visible" And sControlValue(iLine) <> "False" Then
                If sControlName(iLine) = "chkSecureSetup" Then bSS = True
                If sControlName(iLine) = "chkValveClose" Then bVC = True
            End If
        Next

        bInFormLoad = False
        ' During load fComboSelection returned the raw index; apply the start file's monitor type now.
        Call SetDefaultsForMonitorSelection()
        ipanel = 1
        RefreshPanels(False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may still be Nothing, and other managed objects should only be released when
        ' disposing is True, not from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
