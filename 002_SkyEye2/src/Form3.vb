''' <summary>
''' Dialog that keeps a typed name in the public NewFolderName field, calls Form2.CreateNewFolder,
''' then hides itself; Cancel only hides it.
''' </summary>
Public Class Form3

    Public NewFolderName As String
    Private Sub SaveFolderNameButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFolderNameButton.Click

        ' An empty box leaves NewFolderName as it was, yet CreateNewFolder is still called.
        If Newfoldernametextbox.Text <> "" Then
            NewFolderName = Newfoldernametextbox.Text
        End If
        Form2.CreateNewFolder()

        Me.Visible = False


    End Sub

    Private Sub Cancelfoldernamebutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelfoldernamebutton.Click
        Me.Visible = False
    End Sub
End Class
