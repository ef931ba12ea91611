' Designer-generated partial form class that declares the controls of a package form and the
' form's own state. The constructor calls InitializeComponent, which must run before any control
' field is used. Dispose releases the designer's component container and then the base form. The
' fields hold a screen height and two Boolean flags, one named for resizing and one for setting
' package termination. They also hold two parallel groups of controls, SkyStream and Cobra, each
' with checkboxes, device text boxes, labels and a serial number box, plus a Rosenbauer combo box.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPackage
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

    ''' <summary>
    ''' Starts at 0 until some code assigns a height.
    ''' </summary>
    Private giScreenheight As Int32 = 0
    ''' <summary>
    ''' Both flags start False, so when the form is built neither resizing nor setting package
    ''' termination counts as under way.
    ''' </summary>
    Private bInResize As Boolean = False
    Private bInSetPackageTermination As Boolean = False
#End Region

    ''' <summary>
    ''' Until InitializeComponent runs, every WithEvents control field below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check keeps Dispose from throwing when no components were added. When
        ' disposing is False, as on the finalizer path, managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed last, after the component container has been released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents cbSidewinderT As System.Windows.Forms.CheckBox
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSkyStream As System.Windows.Forms.ComboBox
    Friend WithEvents gbSkyStream As System.Windows.Forms.GroupBox
    Friend WithEvents cbSkyStream4T As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkyStream3T As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkyStream2T As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkyStream1T As System.Windows.Forms.CheckBox
    Friend WithEvents cbSkyStreamMonT As System.Windows.Forms.CheckBox
    Friend WithEvents lblT3 As System.Windows.Forms.Label
    Friend WithEvents lblSkyStreamDevice4 As System.Windows.Forms.Label
    Friend WithEvents tbSkyStreamDevice4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSkyStreamDevice3 As System.Windows.Forms.Label
    Friend WithEvents tbSkyStreamDevice3 As System.Windows.Forms.TextBox
    Friend WithEvents lblSkyStreamDevice2 As System.Windows.Forms.Label
    Friend WithEvents tbSkyStreamDevice2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSkyStreamDevice1 As System.Windows.Forms.Label
    Friend WithEvents tbSkyStreamDevice1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSkyStreamSerNum As System.Windows.Forms.Label
    Friend WithEvents tbSkyStreamSerNum As System.Windows.Forms.TextBox
    Friend WithEvents pnlSerNum As System.Windows.Forms.Panel
    Friend WithEvents lblRosenbaur As System.Windows.Forms.Label
    Friend WithEvents cmbRosenbauer As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCobra As System.Windows.Forms.ComboBox
    Friend WithEvents lblCobra As System.Windows.Forms.Label
    ''' <summary>
    ''' The Cobra group has the same layout as the SkyStream group. tbCobraDevice4 is declared after
    ''' lblT4's neighbours, and declaration order does not set where a control appears on the form.
    ''' </summary>
    Friend WithEvents gbCobra As System.Windows.Forms.GroupBox
    Friend WithEvents cbCobraTD4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCobraTD3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCobraTD2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCobraTD1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbCobraT As System.Windows.Forms.CheckBox
    Friend WithEvents lblCobraDevice4 As System.Windows.Forms.Label
    Friend WithEvents lblCobraDevice3 As System.Windows.Forms.Label
    Friend WithEvents tbCobraDevice3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCobraDevice2 As System.Windows.Forms.Label
    Friend WithEvents tbCobraDevice2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCobraDevice1 As System.Windows.Forms.Label
    Friend WithEvents tbCobraDevice1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCobraSerNum As System.Windows.Forms.Label
    Friend WithEvents tbCobraSerNum As System.Windows.Forms.TextBox
    Friend WithEvents tbCobraDevice4 As System.Windows.Forms.TextBox
    Friend WithEvents lblT4 As System.Windows.Forms.Label

End Class
