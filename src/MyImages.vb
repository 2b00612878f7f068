' Lists the pictures in the user's Pictures folder and shows the selected one.
Public Class MyImages

    Private folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)

    Private Sub MyImages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstImages.Items.Clear()
        If folder = "" OrElse Not Directory.Exists(folder) Then Exit Sub
        ' The kinds that frmMain's Save dialog writes.
        For Each file As String In Directory.GetFiles(folder)
            If {".png", ".jpg", ".gif"}.Contains(Path.GetExtension(file).ToLower()) Then
                lstImages.Items.Add(Path.GetFileName(file))
            End If
        Next
    End Sub

    Private Sub lstImages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstImages.SelectedIndexChanged
        If lstImages.SelectedItem IsNot Nothing Then
            picImage.Load(Path.Combine(folder, lstImages.SelectedItem))
        End If
    End Sub
End Class
