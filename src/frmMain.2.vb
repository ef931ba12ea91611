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

    Private ValvePrioritySelIndex As Object = {0, 1, 2, 4, 5}

    Private ValvePriorityNames As Object = {"PI", "SI1", "SI2", "SI3", "SI4"}
    ''' <summary>
    ''' Boolean(4) sets the upper bound, so this holds five flags, one per entry in
    ''' ValvePriorityNames, all starting False.
    ''' </summary>
    Private ValvePriorityComboEnabled As Object = New Boolean(4) {}


#End Region

    Public Sub New()
        InitializeComponent()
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
