Public Class splishsplash

    Private Sub splishsplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Version " & VersionsInfo
    End Sub

    ''' <summary>
    ''' Closes the start screen once, about two seconds after it was created.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub
End Class
