' Prepares the package form when it loads: it hides the product group boxes and popup panels,
' sizes the form from its picture box and combo boxes, fills an empty save path list with the
' logical drives, and relabels the Scorpion combo when an item starts with 000073. Clicking the
' Sidewinder combo while it has a selection opens its list, sized to at most ten rows.
Partial Public Class frmPackage
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbRalneren As System.Windows.Forms.ComboBox

  Private Sub tbPathForSave_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim DriveList As Array
    DriveList = Environment.GetLogicalDrives()
  End Sub

  Private Sub frmPackage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim DriveList() As String
    gbSidewinder.Visible = False
    gbScorpion.Visible = False
    gbSkyStream.Visible = False
    gbCobra.Visible = False
    Me.VScroll = True
    Me.Left = frmMain.Left
    Me.Top = frmMain.Top
    pnlSavePopup.Visible = False
    pnlSerNum.Visible = False
    Me.Left = 25
    Me.Top = 10
    Dim iCount As Integer

    ' Drives are listed only when no path is set yet, so an existing path is kept.
    If tbPathForSave.Text.ToString = "" Then
      DriveList = Environment.GetLogicalDrives()
      tbPathForSave.Items.Clear()
      For iCount = 0 To UBound(DriveList)
        tbPathForSave.Items.Add(DriveList(iCount).ToString)
      Next
      ' The guard avoids setting an index when no drives come back; otherwise the last drive is
      ' selected.
      If tbPathForSave.Items.Count > 0 Then
        tbPathForSave.SelectedIndex = tbPathForSave.Items.Count - 1
      End If
    End If

    ' The 200 adds fixed padding beyond the summed control heights.
    giScreenheight = PictureBox1.Height + cmbScorpion.Height + cmbSidewinder.Height + btnClearSelections.Height + 200
    Me.Width = PictureBox1.Width + 75
    Me.Height = giScreenheight
    ClearSelections()
    Dim i As Integer
    Dim iCmbItmsCnt As Integer = cmbScorpion.Items.Count - 1
    For i = 0 To iCmbItmsCnt
      If cmbScorpion.Items(i).ToString.StartsWith("000073") Then
        lblScorpCmb.Text = "Scorpion and 7300"
      End If
    Next
  End Sub


  Private Sub cmbSidewinder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbSidewinder.MouseDown
    If cmbSidewinder.SelectedIndex <> -1 Then
      If cmbSidewinder.Items.Count <= 10 Then
        ' Each row gets twice the font size, so four items at 8.25 pt give 66 pixels; more than
        ' ten items are capped at ten rows.
        cmbSidewinder.DropDownHeight = cmbSidewinder.Items.Count * (2 * cmbSidewinder.Font.Size)
      Else
        cmbSidewinder.DropDownHeight = 10 * (2 * cmbSidewinder.Font.Size)
      End If
      cmbSidewinder.DropDownStyle = ComboBoxStyle.DropDownList
      cmbSidewinder.DroppedDown = True
    End If
  End Sub
End Class
