Public Class provider

    ''' <summary>
    ''' Offers the names of the standard lists and the providers already in column 9 of
    ''' Form1.ListView3, each once. Runs on every ShowDialog, so the offer is always current.
    ''' </summary>
    Private Sub provider_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        ComboBox1.Text = ""
        For Each Eintrag As Object In Form1.ComboBox1.Items
            NameAnbieten(CStr(Eintrag))
        Next
        For Each item As ListViewItem In Form1.ListView3.Items
            If item.SubItems.Count > 9 Then NameAnbieten(item.SubItems(9).Text)
        Next
    End Sub

    Private Sub NameAnbieten(ByVal Eintrag As String)
        If Eintrag Is Nothing OrElse Eintrag.Trim = "" Then Exit Sub
        If ComboBox1.Items.Contains(Eintrag) = False Then ComboBox1.Items.Add(Eintrag)
    End Sub

    ''' <summary>
    ''' Sets column 9 of every marked channel in Form1.ListView3 to the chosen or typed name.
    ''' An empty name is refused and the form stays open.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim NeuerName As String = ComboBox1.Text.Trim
        If NeuerName = "" Then
            MsgBox("Bitte wählen Sie einen Provider / Satelliten aus oder geben Sie einen Namen ein !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        For Each item As ListViewItem In Form1.ListView3.SelectedItems
            item.SubItems(9).Text = NeuerName
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
