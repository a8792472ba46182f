Imports WindowsApplication1

''' <summary>
''' The program as it runs: its main window, started once from its default instance, and its data
''' folder (the runner starts beside the program's files, so Application.StartupPath is that folder).
''' </summary>
Friend Module App

    Friend Const Astra As String = "19.2 - Astra 1H/1KR/1L/1M/2C"
    Friend Const HotBird As String = "13.0 - Hot Bird 6/8/9"
    Private Started As Boolean
    Friend StartWindows As New List(Of String)

    Friend ReadOnly Property Dir As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>The main window, shown as the program shows it; its start-up windows are answered.</summary>
    Friend Function Main() As Form1
        Dim F As Form1 = WindowsApplication1.My.MyProject.Forms.Form1
        If Not Started Then
            Started = True
            File.WriteAllText(Path.Combine(Dir, "firstrun.ddc"), "1")
            Answer(Sub(w)
                       StartWindows.Add(w.Name)
                       w.Close()
                   End Sub,
                   Sub(w)
                       StartWindows.Add(w.Text & ": " & MessageText(w))
                       w.DialogResult = DialogResult.OK
                   End Sub)
            F.Show()
            Application.DoEvents()
            StartWindows.AddRange(Unanswered)
        End If
        Return F
    End Function

    ''' <summary>The main window with an empty presort and the given standard list chosen.</summary>
    Friend Function WithList(ByVal Liste As String) As Form1
        Dim F = Main()
        F.ListView3.Items.Clear()
        F.ComboBox1.SelectedIndex = -1
        F.ComboBox1.SelectedItem = Liste
        Return F
    End Function

    Friend Function Row(ByVal Liste As ListView, ByVal Name As String) As ListViewItem
        Return Liste.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(0).Text = Name)
    End Function

    ''' <summary>Adds channels from ListView1 by double click, as a user does.</summary>
    Friend Sub Add(ByVal F As Form1, ByVal ParamArray Namen() As String)
        For Each Name In Namen
            F.ListView1.SelectedItems.Clear()
            Row(F.ListView1, Name).Selected = True
            DoubleClick(F.ListView1)
        Next
    End Sub

    Friend Function Presort(ByVal F As Form1) As String()
        Return F.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text).ToArray()
    End Function

    Friend Function TempDir() As String
        Dim D = Path.Combine(Path.GetTempPath(), "kstest-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(D)
        Return D
    End Function

End Module
