''' <summary>
''' Dialog whose only action is closing itself when OK is clicked.
''' </summary>
Public Class Form12

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub
End Class
