''' <summary>
''' Shows Form1's default instance whenever Open_Button is clicked; it only shows it and never
''' creates one.
''' </summary>
Public Class launcher

    Private Sub Open_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open_Button.Click
        Form1.Show()
    End Sub

End Class
