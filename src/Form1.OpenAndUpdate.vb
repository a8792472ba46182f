Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Version string read from the downloaded check file by UpgradeCheck; TPUpgrade puts it into
    ''' every download URL as a folder segment, so it is only meaningful after UpgradeCheck has run
    ''' in the same session.
    ''' </summary>
    Public Check As String

    ''' <summary>
    ''' Dialog used only by the loader for a saved preselection; its FileName is cleared before each
    ''' use so a cancelled dialog can be detected as an empty name.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' When its text is exactly "runindebugtp", the update check switches to the debug check file
    ''' and debug behaviour.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Colours the rows of both lists by the pair of Ja/Nein values in sub-item 1 and sub-item 6:
    ''' Ja/Nein is blue, Nein/Ja red, Nein/Nein green and Ja/Ja dark goldenrod. Rows holding any
    ''' other values keep their current colour while the box is checked. Unchecking resets each row
    ''' to black and to the list's own font.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        For n As Integer = 0 To ListView1.Items.Count - 1
            With ListView1
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Ja" And .Items(n).SubItems(6).Text = "Nein" Then .Items(n).ForeColor = Color.Blue
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Nein" And .Items(n).SubItems(6).Text = "Ja" Then .Items(n).ForeColor = Color.Red
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Nein" And .Items(n).SubItems(6).Text = "Nein" Then .Items(n).ForeColor = Color.Green
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Ja" And .Items(n).SubItems(6).Text = "Ja" Then .Items(n).ForeColor = Color.DarkGoldenrod
                If CheckBox4.Checked = False Then .Items(n).ForeColor = Color.Black
                If CheckBox4.Checked = False Then .Items(n).Font = .Font

            End With

        Next
        ' The same colouring as above, repeated for the second list so both views always follow
        ' the checkbox.
        For n As Integer = 0 To ListView2.Items.Count - 1
            With ListView2
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Ja" And .Items(n).SubItems(6).Text = "Nein" Then .Items(n).ForeColor = Color.Blue
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Nein" And .Items(n).SubItems(6).Text = "Ja" Then .Items(n).ForeColor = Color.Red
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Nein" And .Items(n).SubItems(6).Text = "Nein" Then .Items(n).ForeColor = Color.Green
                If CheckBox4.Checked = True And .Items(n).SubItems(1).Text = "Ja" And .Items(n).SubItems(6).Text = "Ja" Then .Items(n).ForeColor = Color.DarkGoldenrod
                If CheckBox4.Checked = False Then .Items(n).ForeColor = Color.Black
                If CheckBox4.Checked = False Then .Items(n).Font = .Font
            End With
        Next
    End Sub
    ''' <summary>
    ''' CheckBox2 stays disabled for as long as this box is checked. After that, the lists are
    ''' reloaded and the TextBox1 handler is rerun so the filtered view matches the new setting.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            CheckBox2.Enabled = False
        End If
        If CheckBox5.Checked = False Then
            CheckBox2.Enabled = True
        End If
        LoadTP()
        TextBox1_TextChanged(sender, e)
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Asks for confirmation only when the preselection list has rows; a Yes answer clears the list
    ''' and reruns the ComboBox1 handler to rebuild the view.
    ''' </summary>
    Private Sub NeueVorsortierungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeueVorsortierungToolStripMenuItem.Click
        Dim abfrage As MsgBoxResult
        If ListView3.Items.Count <> 0 Then
            abfrage = MsgBox("Achtung ! Durch das löschen der alten Vorsortierung gehen nicht gespeicherte Daten verloren ! Möchten Sie fortfahren ?", MsgBoxStyle.YesNo)
        End If
        If abfrage = MsgBoxResult.Yes Then
            ListView3.Items.Clear()
            ComboBox1_SelectedIndexChanged(sender, e)
        End If
    End Sub
    Private Sub VorsortierungSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorsortierungSpeichernToolStripMenuItem.Click
        Button7_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Rebuilds the preselection list from a comma-separated file whose first line is a header
    ''' beginning with NAME. The reader is opened with UTF-8 encoding. Any failure is appended to
    ''' DDCGLog.txt beside the executable.
    ''' </summary>
    Private Sub VorsortierungLadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorsortierungLadenToolStripMenuItem.Click
        Dim Splits() As String
        Dim Kanalnummer As String
        Dim Laenge, NummerLaenge As Integer
        Dim abfrage As MsgBoxResult
        ' An empty list needs no confirmation, so the answer is preset to Yes.
        If ListView3.Items.Count = 0 Then
            abfrage = MsgBoxResult.Yes
        Else

            abfrage = MsgBox("Achtung ! Durch das öffnen einer Vorsortierung gehen nicht gespeicherte Daten verloren ! Möchten Sie fortfahren ?", MsgBoxStyle.YesNo)
        End If
        If abfrage = MsgBoxResult.Yes Then
            ListView3.Items.Clear()
            With OpenFileDialog1
                .Filter = "CSV Datei (*.csv)|*.csv|Alle Dateien (*.*)|*.*"

                .FilterIndex = 1
                .FileName = ""
                .Title = "Bestehende Vorsortierung öffnen..."
                .ShowDialog()
            End With
            ' A cancelled dialog leaves FileName empty because it was cleared before showing.
            If OpenFileDialog1.FileName = "" Then
                Exit Sub
            End If
            ' The test is a substring match, so any path containing ".csv" anywhere passes, not
            ' only paths that end with that extension.
            If OpenFileDialog1.FileName.Contains(".csv") = False Then
                MsgBox("Keine CSV Datei ausgewählt ! Bitte wählen Sie eine Vorsortierung im CSV Dateiformat aus !", MsgBoxStyle.Critical, "Falscher Datei Typ")
                Exit Sub
            End If
            Dim DatenHandle As IO.StreamReader
            Try
                DatenHandle = New IO.StreamReader(OpenFileDialog1.FileName, System.Text.Encoding.UTF8)
            Catch ex As Exception
                Dim logging As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                logging.WriteLine(Now & ": " & ex.ToString)
                logging.Close()
                MsgBox("Datei konnte nicht geöffnet werden")
                Exit Sub
            End Try
            Try
                Dim s As String
                Dim Kommentar() As String
                Dim x As Integer

                ' x counts lines read: 0 is the header, and each later line adds exactly one row
                ' to the cleared list.
                x = -1
                Do
                x = x + 1
                s = DatenHandle.ReadLine
                ' A null from ReadLine marks end of file and is the only way out of the loop.
                If s Is Nothing Then Exit Do
                ' A plain comma split; quoted values that contain commas are rejoined further down
                ' for field 9 only.
                Splits = s.Split(",")


                ' Fields 0 and 8 are quoted in the file, so the first and last characters are cut
                ' off. For example, "\"ARD\"" becomes "ARD". A line with fewer than nine fields
                ' throws here, which ends the whole load; rows already added stay in the list.
                Splits(0) = Splits(0).Remove(0, 1)
                Laenge = Splits(0).Length
                Laenge = Laenge - 1
                Splits(0) = Splits(0).Remove(Laenge)

                Splits(8) = Splits(8).Remove(0, 1)
                Laenge = Splits(8).Length
                Laenge = Laenge - 1
                Splits(8) = Splits(8).Remove(Laenge)
                ' Field 5 may be empty, in which case Remove throws; the empty catch lets the line
                ' continue with the field only partly stripped or unchanged.
                Try
                    Splits(5) = Splits(5).Remove(0, 1)
                    Laenge = Splits(5).Length
                    Laenge = Laenge - 1
                    Splits(5) = Splits(5).Remove(Laenge)
                Catch
                End Try
                ' Stored flags "0" and "1" are shown as Nein and Ja; any other value is kept as it
                ' is.
                If Splits(4) = "0" Then
                    Splits(4) = "Nein"
                End If
                If Splits(4) = "1" Then
                    Splits(4) = "Ja"
                End If

                ' Only the first line is checked against the header name; a mismatch aborts the
                ' load and closes the file.
                If Splits(0) <> "NAME" And x = 0 Then
                    MsgBox("Die ausgewählte Datei hat ein Inkompatibeles Dateiformat !", MsgBoxStyle.Critical)
                    ListView1.Enabled = True
                    DatenHandle.Close()
                    Exit Sub
                End If
                If x <> 0 Then

                    ' Channel numbers are zero-padded to four digits so they sort as text, for
                    ' example "7" becomes "0007" and "42" becomes "0042". Numbers with four or
                    ' more digits are left unchanged.
                    Kanalnummer = Splits(6)
                    NummerLaenge = Kanalnummer.Length
                    If NummerLaenge = 1 Then
                        Kanalnummer = Kanalnummer.Insert(0, "000")
                    End If
                    If NummerLaenge = 2 Then
                        Kanalnummer = Kanalnummer.Insert(0, "00")
                    End If
                    If NummerLaenge = 3 Then
                        Kanalnummer = Kanalnummer.Insert(0, "0")
                    End If

                    ' Column order: padded number, name, field 5, Ja/Nein flag, a placeholder
                    ' filled below, fields 1, 2, 3 and 7, the comment part and a rebuilt tail
                    ' string.
                    With ListView3.Items.Add(Kanalnummer)
                        .SubItems.Add(Splits(0))
                        .SubItems.Add(Splits(5))
                        .SubItems.Add(Splits(4))
                        .SubItems.Add("")
                        .SubItems.Add(Splits(1))
                        .SubItems.Add(Splits(2))
                        .SubItems.Add(Splits(3))
                        .SubItems.Add(Splits(7))
                        Try
                            ' If field 9 does not end with a quote, its quoted value contained a
                            ' comma. Field 10 is appended back onto it, and every later field is
                            ' shifted one slot to the left. For example, "\"a" and "b\"" become
                            ' "\"a,b\"".
                            If Not Splits(9).EndsWith(ControlChars.Quote) Then
                                Splits(9) = Splits(9) & "," & Splits(10)
                                Array.Copy(Splits, 11, Splits, 10, Splits.Length - 11)
                            End If
                            ' Field 8 holds two parts joined by "@". The text before it becomes
                            ' its own column, and the text after it starts the rebuilt tail.
                            ' Without an "@", or with fewer than twenty fields, this throws; the
                            ' error is logged and the row keeps only the columns added so far.
                            Kommentar = Splits(8).Split("@")
                            .SubItems.Add(Kommentar(0))
                            .SubItems.Add(Kommentar(1) & """," & Splits(9) & "," & Splits(10) & "," & Splits(11) & "," & Splits(12) & "," & Splits(13) & "," & Splits(14) & "," & Splits(15) & "," & Splits(16) & "," & Splits(17) & "," & Splits(18) & "," & Splits(19) & ",")

                            ' Index x - 1 is the row just added, because the header adds no row
                            ' and each data line adds one. Its placeholder column receives field
                            ' 10.
                            ListView3.Items(x - 1).SubItems(4).Text = Splits(10)
                        Catch ex As Exception
                            Dim logging As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                            logging.WriteLine(Now & ": " & ex.ToString)
                            logging.Close()
                        End Try
                    End With
                End If


            Loop Until s Is Nothing
            Catch ex As Exception
                ' A failure outside the per-row handler is logged, and the reader is closed; rows
                ' read so far are kept.
                Dim logging As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                logging.WriteLine(Now & ": " & ex.ToString)
                logging.Close()
                DatenHandle.Close()
            End Try


            DatenHandle.Close()
            ' After loading, the lists are reloaded and the two handlers are rerun so filters and
            ' the selection view reflect the new preselection.
            LoadTP()
            Try
                ' Setting the value throws if it lies outside the bar's range; the empty catch
                ' ignores that.
                ToolStripProgressBar2.Value = 100
            Catch
            End Try
            TextBox1_TextChanged(sender, e)
            ComboBox1_SelectedIndexChanged(sender, e)

        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick a different transponder list file. Its full path is stored in both
    ''' TransponderListeLaden and FremdListe, and Label15 is set to the text "True".
    ''' </summary>
    Private Sub TranponderlisteLadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TranponderlisteLadenToolStripMenuItem.Click

        With OpenFileDialog2
            .Filter = "CSV - VelviBex/DVBViewer Transponderliste (*.csv)|*.csv|INI - DVBViewer/Transedit Senderexport (*.ini)|*.ini|Alle Dateien (*.*)|*.*"
            .FilterIndex = 1
            .FileName = ""
            .Title = "Andere Transponderliste öffnen..."
            .ShowDialog()
        End With
        If OpenFileDialog2.FileName = "" Then
            Exit Sub
        End If
        TransponderListeLaden = OpenFileDialog2.FileName
        Dim Splits() As String = TransponderListeLaden.Split("\")
        ' The file name is the last segment after splitting the path on backslashes.
        Dim Dateiname As String = Splits(Splits.GetUpperBound(0))
        Label15.Text = "True"
        FremdListe = OpenFileDialog2.FileName
        Dim result As MsgBoxResult
        result = MsgBoxResult.No
        If result = MsgBoxResult.Yes Then
            If Dateiname = "Astra192.csv" Then
                Dim key1 As Microsoft.Win32.RegistryKey
                key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key1.SetValue("ASTRA192", TransponderListeLaden)
            End If
            If Dateiname = "HotBird130.csv" Then
                Dim key1 As Microsoft.Win32.RegistryKey
                key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key1.SetValue("HB130", TransponderListeLaden)
            End If
            If Dateiname = "Astra235.csv" Then
                Dim key1 As Microsoft.Win32.RegistryKey
                key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key1.SetValue("ASTRA235", TransponderListeLaden)
            End If
            If Dateiname = "Astra282.csv" Then
                Dim key1 As Microsoft.Win32.RegistryKey
                key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key1.SetValue("ASTRA282", TransponderListeLaden)
            End If
            If Dateiname = "KabelBW.csv" Then
                Dim key1 As Microsoft.Win32.RegistryKey
                key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key1.SetValue("KABELBW", TransponderListeLaden)
            End If
            If Dateiname = "KabelDeutschland.csv" Then
                Dim key1 As Microsoft.Win32.RegistryKey
                key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key1.SetValue("KABELDE", TransponderListeLaden)
            End If
            If Dateiname = "UnityMedia.csv" Then
                Dim key1 As Microsoft.Win32.RegistryKey
                key1 = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key1.SetValue("KABELUM", TransponderListeLaden)
            End If
            If Dateiname <> "KabelDeutschland.csv" And Dateiname <> "UnityMedia.csv" And Dateiname <> "KabelBW.csv" And Dateiname <> "Astra282.csv" And Dateiname <> "Astra235.csv" And Dateiname <> "Astra192.csv" Then

                Form6.ShowDialog()
                Dim key2 As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                key2.SetValue(TPMapping, TransponderListeLaden)

            End If

        End If
        ' After reloading, pending window messages are processed, the ComboBox1 selection is
        ' cleared, and the chosen path is put back into the dialog before focus returns to
        ' TextBox1.
        LoadTP()
        Application.DoEvents()
        ComboBox1.SelectedItem = Nothing
        OpenFileDialog2.FileName = FremdListe
        Application.DoEvents()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Printing is refused when the preselection list is empty; otherwise the drucken form is shown
    ''' modally.
    ''' </summary>
    Private Sub KanallisteDruckenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KanallisteDruckenToolStripMenuItem.Click
        If ListView3.Items.Count = 0 Then
            MsgBox("Es sind keine Daten zum drucken vorhanden !", MsgBoxStyle.Critical)
            Exit Sub
        End If
        drucken.ShowDialog()
    End Sub
    Private Sub TransponderlisteUpdatenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TransponderlisteUpdatenToolStripMenuItem.Click
        NeueTransponderlistenDownloadenToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub AlgemeinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlgemeinToolStripMenuItem.Click
        ' Opens the manual with whatever program the system associates with PDF files; this throws
        ' if the file is missing.
        Process.Start(Application.StartupPath & "\Help\manual.pdf")
    End Sub
    Private Sub AboutToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem1.Click
        Form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts the update chain: this method, then DownloadItem, then UpgradeCheck, then TPUpgrade.
    ''' The debug flag chosen here decides which check file is fetched and read later, so it must be
    ''' set before anything else.
    ''' </summary>
    Private Sub NeueTransponderlistenDownloadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeueTransponderlistenDownloadenToolStripMenuItem.Click
        If TextBox4.Text = "runindebugtp" Then
            TPUpdateDebug = True
        Else
            TPUpdateDebug = False
        End If
        Dim connected As Boolean
        Try
            ' A ping that throws, for example when the name cannot be resolved, counts as no
            ' connection.
            connected = My.Computer.Network.Ping("vendor.example")
        Catch
            connected = False
        End Try
        If connected = False Then
            MsgBox("Um diese Funktion nutzen zu können, benötigen Sie aktive Internetverbindung. Es konnte keine Verbindung zum Internet gefunden werden !", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Strfile As String
        Dim Splits() As String
        Dim strURL As String
        If TPUpdateDebug = False Then
            strURL = "http://download.vendor.example/download/ddtool/ddcg/upgradeCheck.txt"
        Else
            strURL = "http://download.vendor.example/download/ddtool/ddcg/upgradeCheckdebug.txt"
        End If

        ' The local file name is the last URL segment, either upgradeCheck.txt or
        ' upgradeCheckdebug.txt. This is exactly the name that UpgradeCheck opens.
        Splits = strURL.Split("/")
        Strfile = Splits(Splits.GetUpperBound(0))
        Dim strFolder As String = Application.StartupPath & "\TPUpdate\"
        If DownloadItem(strURL, Strfile, strFolder) Then UpgradeCheck()
    End Sub


    ''' <summary>
    ''' Compares the installed version number in lastUpgrade.txt with the downloaded one. For
    ''' example, with 5 installed and "7" downloaded, the user is offered the update. Equal numbers
    ''' report up to date and delete the check file. A lower downloaded number does nothing. A
    ''' non-numeric line makes CInt or CDbl throw.
    ''' </summary>
    Private Sub UpgradeCheck()
        'Check if version is newer

        Dim TPHand As IO.StreamReader = New IO.StreamReader(Application.StartupPath & "\TPUpdate\lastUpgrade.txt")
        Dim Last As Integer = CInt(TPHand.ReadLine)
        TPHand.Close()
        If TPUpdateDebug = False Then
            TPHand = New IO.StreamReader(Application.StartupPath & "\TPUpdate\upgradeCheck.txt")
        Else
            TPHand = New IO.StreamReader(Application.StartupPath & "\TPUpdate\upgradeCheckdebug.txt")
        End If
        Check = TPHand.ReadLine
        TPHand.Close()
        If Last = CDbl(Check) Then
            MsgBox("Transponderlisten sind auf dem aktuellsten Stand !", MsgBoxStyle.Information)
            If TPUpdateDebug = False Then
                IO.File.Delete(Application.StartupPath & "\TPUpdate\upgradeCheck.txt")
            Else
                IO.File.Delete(Application.StartupPath & "\TPUpdate\upgradeCheckdebug.txt")
            End If
        ElseIf Last < CDbl(Check) Then
            Dim result As MsgBoxResult
            result = MsgBox("Neue Transponderlisten stehen zum Download bereit !" & vbCrLf & vbCrLf & "Jetzt herunterladen ?", MsgBoxStyle.YesNo)
            If result = MsgBoxResult.Yes Then
                TPUpgrade()
            End If
        End If

    End Sub
    ''' <summary>
    ''' In debug mode, Stop breaks into an attached debugger before anything is downloaded.
    ''' </summary>
    Private Sub TPUpgrade()
        If TPUpdateDebug = True Then
            Stop
        End If
        Dim Strfile As String
        Dim Splits() As String
        ' The file list for the version stored in Check is fetched first; each of its lines names
        ' one file to download from the same version folder.
        Dim strURL As String = "http://download.vendor.example/download/ddtool/ddcg/" & Check & "/filelist.ddc"
        Splits = strURL.Split("/")
        Strfile = Splits(Splits.GetUpperBound(0))
        Dim strFolder As String = Application.StartupPath & "\TPUpdate\"
        If DownloadItem(strURL, Strfile, strFolder) = False Then Exit Sub
        Dim Dateiliste As IO.StreamReader = New IO.StreamReader(Application.StartupPath & "\TPUpdate\filelist.ddc")
        ' The new lists are gathered in TPUpdate\TPLists; they replace TPLists only when all have come.
        IO.Directory.CreateDirectory(Application.StartupPath & "\TPUpdate\TPLists")
        Dim NextFile As String
        Try
            Do
                NextFile = Dateiliste.ReadLine
                If NextFile Is Nothing Then
                    Exit Do
                End If
                ' Names that resolve outside the staging folder, such as "..\x.csv", fail this
                ' test and are skipped without downloading.
                If IsInFolder(Application.StartupPath & "\TPUpdate\TPLists\", NextFile) Then
                    ' A failed download is turned into an exception so that the catch below
                    ' removes the staging folder and the current lists stay untouched.
                    If DownloadItem("http://download.vendor.example/download/ddtool/ddcg/" & Check & "/" & NextFile, NextFile, Application.StartupPath & "\TPUpdate\TPLists\") = False Then Throw New IO.IOException(NextFile)
                End If
            Loop
        Catch
            Dateiliste.Close()
            IO.Directory.Delete(Application.StartupPath & "\TPUpdate\TPLists", True)
            Exit Sub
        End Try
        Dateiliste.Close()
        ' The current lists are replaced only after every listed file has arrived.
        IO.Directory.Delete(Application.StartupPath & "\TPLists", True)
        IO.Directory.Move(Application.StartupPath & "\TPUpdate\TPLists", Application.StartupPath & "\TPLists")
        ' Outside debug mode, the downloaded check file becomes lastUpgrade.txt, so the next
        ' comparison starts from the newly installed version.
        If TPUpdateDebug = False Then
            IO.File.Delete(Application.StartupPath & "\TPUpdate\lastUpgrade.txt")
            IO.File.Move(Application.StartupPath & "\TPUpdate\upgradeCheck.txt", Application.StartupPath & "\TPUpdate\lastUpgrade.txt")
        End If
        IO.File.Delete(Application.StartupPath & "\TPUpdate\filelist.ddc")
        ' Each line of info.txt in the new lists is appended to Form4's text box, which is then
        ' shown modally before the lists are reloaded.
        Dim Info As IO.StreamReader = New IO.StreamReader(Application.StartupPath & "\TPLists\info.txt")
        Dim Zeile As String
        Try
            Do Until Info.Peek = -1
                Zeile = Info.ReadLine
                Form4.TextBox1.Text = Form4.TextBox1.Text & Zeile & vbCrLf
            Loop
        Catch
        End Try
        Info.Close()
        Form4.ShowDialog()
        LoadTP()

    End Sub
    ''' <summary>
    ''' Resolves the name against the folder and accepts it only if the result lies strictly inside
    ''' that folder. The trailing separator stops "TPListsX" from matching "TPLists", and the length
    ''' test rejects names that resolve to the folder itself, such as ".". Paths that cannot be
    ''' resolved throw, and the catch turns that into False.
    ''' </summary>
    Private Function IsInFolder(ByVal strFolder As String, ByVal strFile As String) As Boolean
        Try
            Dim basePath As String = IO.Path.GetFullPath(strFolder)
            If Not basePath.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
                basePath = basePath & IO.Path.DirectorySeparatorChar
            End If
            Dim fullPath As String = IO.Path.GetFullPath(IO.Path.Combine(basePath, strFile))
            Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) AndAlso fullPath.Length > basePath.Length
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Streams the response body into strFolder\strFile, replacing any existing file, and returns
    ''' True on success. On any error it logs the exception and returns False. If Hardcore is set,
    ''' it shows a message and then ends the whole application instead.
    ''' </summary>
    Private Function DownloadItem(ByVal sURL As String, ByVal strFile As String, ByVal strFolder As String) As Boolean
        Dim bin As IO.BinaryReader
        Dim output As IO.FileStream
        ' The array has 1025 elements, since the bound given is the upper index; reads use only
        ' the first 1024.
        Dim sBuffer As Byte() = New Byte(1024) {}
        Try
            Dim request As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(sURL), System.Net.HttpWebRequest)
            Dim response As System.Net.HttpWebResponse = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            output = New IO.FileStream(strFolder & "\" & strFile, IO.FileMode.Create)
            bin = New IO.BinaryReader(response.GetResponseStream())
            Dim writer As IO.BinaryWriter = New IO.BinaryWriter(output)
            Dim size As Integer
            Do
                ' A read of zero bytes signals the end of the stream. That final zero-length write
                ' changes nothing, and the loop then stops.
                size = bin.Read(sBuffer, 0, 1024)
                writer.Write(sBuffer, 0, size)
            Loop While Not size = 0
            writer.Close()
            bin.Close()
            output.Close()
            Return True
        Catch ex As Exception
            If bin IsNot Nothing Then bin.Close()
            If output IsNot Nothing Then output.Close()
            Dim logging As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            logging.WriteLine(Now & ": " & ex.ToString)
            logging.Close()
            If Hardcore = True Then
                MessageBox.Show("Zum Fortfahren benötigen Sie eine aktive Internetverbindung ! Das Programm wird beendet...", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End
            End If
            If Hardcore = False Then
                MessageBox.Show("Updateüberprüfung fehlgeschlagen ! Um automatische Updates zu erhalten, benötigen Sie eine aktive Internetverbindung !", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
            Return False

        End Try
    End Function
End Class
