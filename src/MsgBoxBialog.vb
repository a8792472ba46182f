''' <summary>
''' Dialog that reports which button closed it by writing a word to the shared MBD value and then
''' closing; callers read MBD afterwards to choose the action.
''' </summary>
Public Class MsgBoxBialog


    Private Sub Verschieben_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verschieben_Button.Click
        MBD = "Verschieben"
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        MBD = "Abbrechen"
        Me.Close()
    End Sub

    Private Sub Tauschen_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tauschen_Button.Click
        MBD = "Tauschen"
        Me.Close()
    End Sub

    Private Sub Gruppieren_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gruppieren_Button.Click
        MBD = "Gruppieren"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Defaulting to Abbrechen on load makes a close without a button, such as from the title bar,
    ''' read as cancel rather than as an earlier choice.
    ''' </summary>
    Private Sub MsgBoxBialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MBD = "Abbrechen"
    End Sub
End Class
