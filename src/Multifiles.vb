''' <summary>
''' Shows the multi files list, kept as learnyfiles.txt in My Documents, for editing. Loading fills
''' the box from the file when the file exists, and the button overwrites the file with the box's
''' text.
''' </summary>
Public Class Multifiles
    ''' <summary>
    ''' learnyfiles.txt in My Documents, the list that Form1.domulti plays.
    ''' </summary>
    Dim file_path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + "learnyfiles.txt"

    Private Sub Multifiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Computer.FileSystem.FileExists(file_path) Then
            TextBox1.Text = My.Computer.FileSystem.ReadAllText(file_path)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' False overwrites instead of appending, so the file afterwards holds exactly the box's
        ' text.
        My.Computer.FileSystem.WriteAllText(file_path, TextBox1.Text, False)
    End Sub
End Class
