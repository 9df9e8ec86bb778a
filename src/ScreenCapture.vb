''' <summary>
''' On load, grabs the whole primary screen into a bitmap and shows it with the main form's support
''' phone number; save writes that bitmap to a user-chosen file, close dismisses the form.
''' </summary>
Public Class ScreenCapture

    Private Sub ScreenCapture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bounds As Rectangle = Screen.PrimaryScreen.Bounds
        Dim shot As New Bitmap(bounds.Width, bounds.Height)
        Using g As Graphics = Graphics.FromImage(shot)
            g.CopyFromScreen(bounds.Location, Point.Empty, bounds.Size)
        End Using
        PictureBox1.Image = shot
        phone_lbl.Text = "שמור את התמונה ושלח לתמיכה. טלפון:" & My.Forms.DaldeRelInfo.VelrovikPhoneNo
    End Sub

    Private Sub save_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_btn.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Always PNG data, whatever extension the chosen name carries; cancelling the dialog
            ' saves nothing.
            PictureBox1.Image.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Png)
        End If
    End Sub

    Private Sub close_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles close_btn.Click
        Me.Close()
    End Sub

End Class
