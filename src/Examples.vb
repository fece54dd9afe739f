Public Class Examples

    Private Sub Examples_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Owner = Form1
        ' The example configurations ship in the Examples folder beside the program.
        If FileIO.FileSystem.DirectoryExists(FileIO.FileSystem.CurrentDirectory + "\Examples") Then
            For Each file As String In FileIO.FileSystem.GetFiles(FileIO.FileSystem.CurrentDirectory + "\Examples")
                ListBox1.Items.Add(FileIO.FileSystem.GetName(file))
            Next
        End If
    End Sub

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        ' A click loads the chosen example, also when it is chosen again after a run.
        If ListBox1.SelectedIndex = -1 Then Return
        Form1.LoadFromFile(FileIO.FileSystem.CurrentDirectory + "\Examples\" + ListBox1.SelectedItem)
    End Sub
End Class
