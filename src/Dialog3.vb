Public Class Dialog3

    ''' <summary>
    ''' Stores the selected provider in TPLChoice and closes with OK. With nothing selected it
    ''' says so and stays open.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("Bitte wählen Sie einen Provider / Satelliten aus !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        TPLChoice = ListView1.SelectedItems(0).Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
