''' <summary>
''' Same pattern with three choices: each button stores Move, Insert or Abbrechen in MBD and closes
''' the dialog.
''' </summary>
Public Class MsgBoxBialog2


    Private Sub Move_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Button.Click
        MBD = "Move"
        Me.Close()
    End Sub


    ''' <summary>
    ''' Button1 acts as the cancel button, giving the same Abbrechen value as the load default.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MBD = "Abbrechen"
        Me.Close()
    End Sub

    Private Sub Insert_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Insert_Button.Click
        MBD = "Insert"
        Me.Close()
    End Sub

    Private Sub MsgBoxBialog2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MBD = "Abbrechen"
    End Sub
End Class
