''' <summary>
''' Shows a picture from the Resources folder under the startup path and asks for confirmation. The
''' caller sets gsPicture before the form loads and reads gbYes after it closes: OK sets it True,
''' while Cancel or closing leaves it False.
''' </summary>
Public Class frmPopup
    Public gbYes As Boolean = False
    Public gsPicture As String = ""
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        gbYes = True
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.ImageLocation = System.IO.Path.Combine(Application.StartupPath.ToString, "Resources", gsPicture)
        PictureBox1.Load()
    End Sub
    Private Sub frmPopup_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    End Sub
    Private Sub frmPopup_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        PictureBox1.Width = Me.Width - 50       'set width of picturebox 50 pixels less than the width of the form
        ' The button is placed at the picture's bottom and 25 pixels left of the form's center; a
        ' 400-pixel form gives Left 175.
        PictureBox1.Height = Me.Height - 85
        btnOK.Top = PictureBox1.Bottom
        btnOK.Left = (Me.Width / 2) - 25
    End Sub
End Class
