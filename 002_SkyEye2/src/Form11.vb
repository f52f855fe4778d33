''' <summary>
''' Clicking OK hides this form rather than closing it, so the form is not disposed.
''' </summary>
Public Class Form11


    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click

        Me.Visible = False

    End Sub
End Class
