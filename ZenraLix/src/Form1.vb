''' <summary>
''' Opens dialog1 modally, owned by this form, whenever Close_Button is clicked.
''' </summary>
Public Class Form1

    Private Sub Close_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Button.Click
        dialog1.ShowDialog(Me)
    End Sub

End Class
