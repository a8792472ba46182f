' Stand-in for the advertising window: Form1 hides itself and shows this on closing when
' Commerce is True, so this window has to end the program.
Public Class Form7

    Private Sub Beenden_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Beenden_Button.Click
        End
    End Sub

    ' Closing with the title bar's X would otherwise leave the hidden main window running.
    Private Sub Form7_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub
End Class
