Public Class Form9

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen list into TPLists, registers it in TPLoad.ini and providers.dat and
    ''' offers it in Form1.ComboBox1. Without a file, without a name or with a name already
    ''' listed it shows a message and stays open.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Quelle As String = TextBox1.Text
        Dim Anzeigename As String = TextBox2.Text.Trim()

        If Quelle = "" OrElse Not IO.File.Exists(Quelle) Then
            MsgBox("Bitte wählen Sie eine Transponderliste aus !", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Anzeigename = "" Then
            MsgBox("Bitte geben Sie einen Namen für die Transponderliste ein !", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Form1.ComboBox1.Items.Contains(Anzeigename) Then
            MsgBox("Eine Transponderliste mit diesem Namen ist bereits vorhanden !", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim Dateiname As String = IO.Path.GetFileName(Quelle)
        Dim Ziel As String = Application.StartupPath & "\TPLists\" & Dateiname
        ' Copying a file onto itself would throw; a list already in TPLists is used as it is.
        If IO.Path.GetFullPath(Quelle) <> IO.Path.GetFullPath(Ziel) Then
            IO.File.Copy(Quelle, Ziel, True)
        End If

        ZeileAnhängen(Application.StartupPath & "\TPLists\TPLoad.ini", Anzeigename & "=" & Dateiname)
        ZeileAnhängen(Application.StartupPath & "\TPLists\providers.dat", Anzeigename)

        Form1.ComboBox1.Items.Add(Anzeigename)

        TextBox1.Text = ""
        TextBox2.Text = ""
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ' Appends Zeile as a line of its own, also when the file's last line has no line break.
    Private Sub ZeileAnhängen(ByVal Datei As String, ByVal Zeile As String)
        Dim Inhalt As String = ""
        If IO.File.Exists(Datei) Then
            Inhalt = IO.File.ReadAllText(Datei, System.Text.Encoding.UTF8)
        End If
        If Inhalt <> "" AndAlso Not Inhalt.EndsWith(vbLf) AndAlso Not Inhalt.EndsWith(vbCr) Then
            Zeile = vbCrLf & Zeile
        End If
        IO.File.AppendAllText(Datei, Zeile & vbCrLf, System.Text.Encoding.UTF8)
    End Sub

End Class
