Imports System.IO
Imports System.Text
Imports System.Math
Imports System.Environment

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs the whole start-up sequence in a fixed order: menu settings from settings.cfg, the
    ''' splash dialog, the first-run notice, the provider list, the online version check, column and
    ''' list layout, and then either the pending setup run (which ends the program) or the optional
    ''' transponder-list download and advanced-options display. The setup launch sits after the
    ''' layout code but before the two follow-up actions, so those never run when an update is
    ''' started.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Settings für das Programm laden

        ' Lade Datei in Readonly Modus und lese sie Zeilenweise durch

        Dim reader = New StreamReader(Application.StartupPath & "\settings.cfg")
        Dim zeile As String
        Dim geteilt() As String
        ' Starts False and becomes True only when the user agrees to run a freshly downloaded
        ' setup; it is acted on at the end of this method.
        Dim ExecuteSetup As Boolean

        ' Reading ends through the Catch: at end of file ReadLine returns Nothing, Split on it
        ' throws, and the reader is closed there. A line without "=" also ends reading early,
        ' because geteilt(1) is then out of range.
        Try

            While True

                zeile = reader.readline()

                geteilt = zeile.split("=")

                ' geteilt(1) is a String compared with a Boolean, so VB converts the text, and
                ' "True" or "False" in either case matches. Other text throws InvalidCastException
                ' and stops reading the remaining lines.
                If geteilt(0) = "TPUpdate" AndAlso geteilt(1) = True Then

                    BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.CheckState = CheckState.Checked

                End If

                If geteilt(0) = "TPUpdate" AndAlso geteilt(1) = False Then

                    BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.CheckState = CheckState.Unchecked

                End If

                If geteilt(0) = "EmptySlots" AndAlso geteilt(1) = True Then

                    LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked

                End If

                If geteilt(0) = "EmptySlots" AndAlso geteilt(1) = False Then

                    LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Unchecked

                End If

                If geteilt(0) = "EncryptedChannels" AndAlso geteilt(1) = True Then

                    VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.CheckState = CheckState.Checked

                End If

                If geteilt(0) = "EncryptedChannels" AndAlso geteilt(1) = False Then

                    VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.CheckState = CheckState.Unchecked

                End If

                If geteilt(0) = "AdvancedOptions" AndAlso geteilt(1) = True Then

                    ErweiterteOptionenAnzeigenToolStripMenuItem.CheckState = CheckState.Checked

                End If

                If geteilt(0) = "AdvancedOptions" AndAlso geteilt(1) = False Then

                    ErweiterteOptionenAnzeigenToolStripMenuItem.CheckState = CheckState.Unchecked

                End If

            End While

        Catch ex As Exception

            reader.Close()

        End Try


        ' Splishsplash anzeigen

        ToolStripStatusLabel3.Text = "Version: " & VersionsInfo

        ' ShowDialog is modal, so the rest of the start-up waits until the splash form is closed.
        splishsplash.ShowDialog()

        ' Programmanbieter Filter setzen

        ComboBox3.SelectedItem = "<<< Kein Programmanbieter Filter >>>"

        ' Dateifilter zurücksetzen

        OpenFileDialog2.FileName = Nothing

        ' Laden von Programmeinstellungen

        LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckOnClick = True

        ' Double Buffering

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        ListView1.View = View.Details

        ' firstrun.ddc einlesen !

        Dim reader2 = New StreamReader(Application.StartupPath & "\firstrun.ddc")

        ' The notice shows only when the first line is exactly "1". The file is then recreated
        ' holding "0", so later starts skip the message until something writes "1" again.
        If reader2.ReadLine = "1" Then

            ' Display Message and set firstrun.ddc to "0"

            MsgBox("Sehr geehrter Kunde," & vbNewLine & vbNewLine & "Danke für Ihr Interesse an unseren Produkten ! Bei Problemen oder Fehlern bei der Verwendung dieses Tools, wären wir über ein kurze Mitteilung dankbar, gerne auch Erweiterungsvorschläge ! " & vbNewLine & vbNewLine & "Ihr VelviBex Team !" & vbNewLine & vbNewLine & vbNewLine & "ChangeLog v0.7.0.1 (22.08.2013):" & vbNewLine & vbNewLine & "[BugFix]: Allgemeiner Bugfix für Senderimport in WMC", MsgBoxStyle.Information, "VelviBex Kanalsortierer")

        End If

        reader2.Close()

        Kill(Application.StartupPath & "\firstrun.ddc")

        Dim writer As StreamWriter

        writer = New StreamWriter(Application.StartupPath & "\firstrun.ddc")

        writer.WriteLine("0")

        writer.Close()

        Dim reader3 As StreamReader
        Dim linereader3 As String

        ' Schalt die Lupe auf Standard Designöberfläche um ! 

        Button1.UseVisualStyleBackColor = True

        ' Suche alle Programm Provider raus und packe sie in eine ComboBox

        reader3 = New StreamReader(Application.StartupPath & "\TPLists\providers.dat", System.Text.Encoding.UTF8)

        ' The loop condition tests the reader, not the line, so it stays true. At end of file
        ' ReadLine returns Nothing, and ComboBox.Items.Add throws ArgumentNullException for
        ' Nothing. That exception ends the loop, so every provider line is added and nothing else
        ' is.
        Try

            Do

                linereader3 = reader3.ReadLine()

                ComboBox1.Items.Add(linereader3)

            Loop While reader3 IsNot Nothing

        Catch ex As Exception

            reader3.Close()

        End Try

        ' Close is also reached after the Catch has closed the reader; closing a StreamReader
        ' twice has no effect.
        reader3.Close()

        ' VersionCheck

        Dim URL As String = "http://download.example/download/channeltool/VersionsCheckServer.ddc"
        ' The local file name is the last segment of the URL after splitting on "/", here
        ' "VersionsCheckServer.ddc".
        Dim Teil() As String = URL.Split("/")
        Dim Dateiname As String = Teil(Teil.GetUpperBound(0))
        Dim strFilePath As String = Application.StartupPath

        ' Lade Datei 

        DownloadItem(URL, Dateiname, strFilePath)

        ' Everything from here to the empty Catch depends on DownloadItem having left the file in
        ' the start-up folder. If opening or reading it throws, the whole version check is skipped
        ' silently. The End statements inside still terminate the process, because End is not an
        ' exception.
        Try

            ' Lese Datei ein

            reader3 = New StreamReader(Application.StartupPath & "\VersionsCheckServer.ddc", System.Text.Encoding.UTF8)

            ' Lese Zeile aus

            Dim VersionsCheckServer As String = reader3.ReadLine()

            ' Dateistream schließen

            reader3.Close()

            ' Datei löschen

            IO.File.Delete(Application.StartupPath & "\VersionsCheckServer.ddc")

            ' Prüfe Readline auf größere String wert

            ' Only a version number such as 0.7.0.2 goes into the setup's download URL.
            If System.Version.TryParse(VersionsCheckServer, Nothing) AndAlso VersionsCheckServer > VersionsCheck Then

                ' The user's answer is kept in MsgNeueVersion so the separate No branch further
                ' down can test the same answer.
                Dim MsgNeueVersion As MsgBoxResult = MsgBox("Es ist eine neue Version vorhanden, bitte laden Sie sich die neue Version herunter ! Möchten Sie die neue Version jetzt herunterladen ?", MsgBoxStyle.YesNo, "Neue Version verfügbar...")

                If MsgNeueVersion = MsgBoxResult.Yes Then

                    ' Prüfe ob setup datei vorhanden ist und lösche diese wenn ja

                    Try

                        ' A setup.exe left from an earlier download is removed first. A failure is
                        ' only shown to the user, and the new download is attempted anyway.
                        If IO.File.Exists(Application.StartupPath & "\setup.exe") Then

                            IO.File.Delete(Application.StartupPath & "\setup.exe")

                        End If

                    Catch ex As Exception

                        MsgBox(ex.Message)

                    End Try

                    ' Downloade setup.exe

                    URL = "http://download.example/download/channeltool/ver" & VersionsCheckServer & "/setup.exe"
                    ' Same last-segment rule as above, so the download is again stored as
                    ' "setup.exe", with the server's version text as a folder in the URL.
                    Teil = URL.Split("/")
                    Dateiname = Teil(Teil.GetUpperBound(0))

                    ' Lade Datei 

                    DownloadItemVersion(URL, Dateiname, strFilePath)

                    Dim Updatestarten As MsgBoxResult = MsgBox("Download abgeschlossen !" & vbNewLine & vbNewLine & "Soll das Update jetzt ausgeführt werden ?", MsgBoxStyle.YesNo)

                    ' Yes does not start the setup here. It only sets ExecuteSetup, which is acted
                    ' on after the form layout below is done.
                    If Updatestarten = MsgBoxResult.Yes Then

                        ExecuteSetup = True

                    Else

                        ' When Hardcore is False, declining keeps the program running with
                        ' setup.exe left in the start-up folder. When Hardcore is True, declining
                        ' ends the process at once.
                        If Hardcore = False Then

                            MsgBox("Das Update kann jederzeit ausgeführt werden. Sie finden die Setup Datei im Programmverzeichnis. Alternativ kann das Update beim nächsten Start des Kanalsortierers durchgeführt werden", MsgBoxStyle.Information)

                            Form5.Close()

                        End If

                        If Hardcore = True Then

                            MsgBox("Das Update ist erforderlich zur Fortführung des Programmes ! Das Programm wird beendet. Bitte führen Sie im Anschluss die ""Setup.exe"" Datei aus, diese finden Sie im Programmverzeichniss vom Kanalsortierer. Alternativ können Sie den Updatevorgang durch erneutes ausführen des Kanalsortierers starten !", MsgBoxStyle.Critical)
                            End

                        End If

                    End If

                End If

                ' Declining the download itself also ends the program, but only when Hardcore is
                ' True; otherwise start-up continues normally.
                If MsgNeueVersion = MsgBoxResult.No Then

                    If Hardcore = True Then

                        MsgBox("Das Update ist erforderlich zur Fortführung des Programmes ! Das Programm wird beendet", MsgBoxStyle.Critical)
                        End

                    End If

                End If

            End If

        Catch ex As Exception

        End Try

        ' A new Bitmap is built from the resource image and stretched to fill the PictureBox.
        PictureBox1.Image = New Bitmap(My.Resources.logo)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        RadioButton3.Checked = True

        ' Weite der Spalten auf Standartbreite anpassen

        ColumnHeader7.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ' Each column is first taken out of automatic sizing, then given a fixed pixel width. The
        ' list widths below are computed from these widths.
        ColumnHeader7.Width = 35
        ColumnHeader8.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader8.Width = 150
        ColumnHeader9.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader9.Width = 150
        ColumnHeader10.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader10.Width = 60
        ColumnHeader11.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader11.Width = 45
        ColumnHeader12.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader12.Width = 45
        ColumnHeader13.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader13.Width = 45
        ColumnHeader14.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader14.Width = 45
        ColumnHeader15.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader15.Width = 60
        ColumnHeader22.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader22.Width = 160
        ColumnHeader4.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader4.Width = 150
        ColumnHeader5.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader5.Width = 60
        ColumnHeader6.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader6.Width = 105
        ColumnHeader19.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader19.Width = 45
        ColumnHeader20.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader20.Width = 45
        ColumnHeader21.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader21.Width = 45
        ColumnHeader23.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader23.Width = 75
        ColumnHeader53.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader53.Width = 100
        ColumnHeader1.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader1.Width = 150
        ColumnHeader2.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader2.Width = 60
        ColumnHeader3.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader3.Width = 105
        ColumnHeader16.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader16.Width = 45
        ColumnHeader17.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader17.Width = 45
        ColumnHeader18.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader18.Width = 45
        ColumnHeader24.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader24.Width = 75
        ColumnHeader54.AutoResize(ColumnHeaderAutoResizeStyle.None)
        ColumnHeader54.Width = 100
        ' Each DisplayIndex assignment shifts the other columns of the same list. Setting position
        ' 2 before position 3 therefore leaves ColumnHeader53 then ColumnHeader23, and likewise
        ' ColumnHeader54 then ColumnHeader24, in those positions.
        ColumnHeader53.DisplayIndex = 2
        ColumnHeader23.DisplayIndex = 3
        ColumnHeader54.DisplayIndex = 2
        ColumnHeader24.DisplayIndex = 3

        ' Example with the widths above: 150+60+105+45+45+45+75 = 525, plus 23 minus 60 gives 488
        ' pixels. ListView2 uses the same widths and also gets 488. ListView3 sums to 795 and,
        ' minus 100, gets 695.
        ListView1.Width = ColumnHeader1.Width + ColumnHeader2.Width + ColumnHeader3.Width + ColumnHeader16.Width + ColumnHeader17.Width + ColumnHeader18.Width + ColumnHeader23.Width + 23 - 60
        ListView2.Width = ColumnHeader4.Width + ColumnHeader5.Width + ColumnHeader6.Width + ColumnHeader19.Width + ColumnHeader20.Width + ColumnHeader21.Width + ColumnHeader24.Width + 23 - 60
        ListView3.Width = ColumnHeader7.Width + ColumnHeader8.Width + ColumnHeader9.Width + ColumnHeader10.Width + ColumnHeader11.Width + ColumnHeader12.Width + ColumnHeader13.Width + ColumnHeader14.Width + ColumnHeader15.Width + ColumnHeader22.Width - 100

        ' Index 0 is set after the earlier SelectedItem assignment, so whichever item is first in
        ' ComboBox3 ends up selected.
        ComboBox3.SelectedIndex = 0

        ' The setup is started with /SILENT and the program ends right after, so the transponder
        ' download and advanced options below are skipped in this case.
        If ExecuteSetup = True Then

            MsgBox("Das Update wird jetzt gestartet, bitte starten Sie im Anschluss das Programm neu !", MsgBoxStyle.Information)

            Dim prozess As New Process

            prozess.StartInfo.FileName = Application.StartupPath & "\setup.exe"
            prozess.StartInfo.Arguments = "/SILENT"
            prozess.Start()

            End

        End If


        ' PerformClick raises the menu item's Click event, so the download runs through that
        ' item's normal handler.
        If BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.CheckState = CheckState.Checked Then

            NeueTransponderlistenDownloadenToolStripMenuItem.PerformClick()

        End If

        If ErweiterteOptionenAnzeigenToolStripMenuItem.CheckState = CheckState.Checked Then

            ErweiterteOptionenAnzeigenToolStripMenuItem_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds ListView2 on every keystroke with all ListView1 rows whose name contains the search
    ''' text, ignoring case. For example, "zdf" matches both "ZDF HD" and "zdfneo". An empty box
    ''' hides the result list and swaps Button8 and Button9 back.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' Sorting is switched off while rows are added. With sorting on, Items.Add would insert
        ' each row at its sorted position, and Items(treffer) below would then point at the wrong
        ' row. Sorting is switched back to Ascending after the fill.
        ListView2.Sorting = SortOrder.None

        ' Textbox gelöscht, also auch Anzeige davon löschen

        Dim searchname As String
        Dim searchradio As String
        Dim searchfrequenz As String
        Dim searchONID As String
        Dim searchTSID As String
        Dim searchSID As String
        Dim searchverschluesselt As String
        Dim searchprovider As String
        Dim i As Integer

        If TextBox1.Text = "" Then

            ListView2.Items.Clear()
            ListView2.Visible = False
            Button8.Visible = True
            Button9.Visible = False

        Else

            If ListView2.Visible = False Then

                ListView2.Visible = True
                Button8.Visible = False
                Button9.Visible = True

            End If

            ' Alle Treffer löschen

            ListView2.Items.Clear()

            ' Treffer -> Senden nach rechts ( #L2) Zähler

            Dim treffer As Integer = -1

            ' Wechsle zur Anzeige mit Details

            ListView2.View = View.Details

            ' Suche nach Programm, nutze LowCase !

            Dim zaehler As Integer
            Dim nameklein As String
            Dim suchbegriff As String

            For zaehler = 0 To ListView1.Items.Count - 1

                searchname = ListView1.Items(zaehler).Text
                searchradio = ListView1.Items(zaehler).SubItems(1).Text
                searchfrequenz = ListView1.Items(zaehler).SubItems(2).Text
                searchONID = ListView1.Items(zaehler).SubItems(3).Text
                searchTSID = ListView1.Items(zaehler).SubItems(4).Text
                searchSID = ListView1.Items(zaehler).SubItems(5).Text
                searchverschluesselt = ListView1.Items(zaehler).SubItems(6).Text
                searchprovider = ListView1.Items(zaehler).SubItems(7).Text

                nameklein = searchname.ToLower
                suchbegriff = TextBox1.Text.ToLower

                If nameklein.Contains(suchbegriff) Then

                    ' treffer starts at -1, so the first hit is row 0 and each hit's index equals
                    ' the count of earlier hits.
                    treffer = treffer + 1

                    ListView2.Items.Add(searchname)
                    ListView2.Items(treffer).SubItems.Add(searchradio)
                    ListView2.Items(treffer).SubItems.Add(searchfrequenz)
                    ListView2.Items(treffer).SubItems.Add(searchONID)
                    ListView2.Items(treffer).SubItems.Add(searchTSID)
                    ListView2.Items(treffer).SubItems.Add(searchSID)
                    ListView2.Items(treffer).SubItems.Add(searchverschluesselt)
                    ListView2.Items(treffer).SubItems.Add(searchprovider)

                End If

            Next

            ListView2.Sorting = SortOrder.Ascending

            ' Versuchsweise Färben

            For i = 0 To ListView2.Items.Count - 1

                With ListView2

                    ' Column 1 and column 6 hold "Ja" or "Nein": Ja/Nein gives blue, Nein/Ja red,
                    ' Nein/Nein green, and Ja/Ja dark goldenrod. Any other text keeps the default
                    ' colour. With CheckBox4 off, every row is reset to black and to the list's
                    ' own font.
                    If CheckBox4.Checked = True And .Items(i).SubItems(1).Text = "Ja" And .Items(i).SubItems(6).Text = "Nein" Then

                        .Items(i).ForeColor = Color.Blue

                    End If

                    If CheckBox4.Checked = True And .Items(i).SubItems(1).Text = "Nein" And .Items(i).SubItems(6).Text = "Ja" Then

                        .Items(i).ForeColor = Color.Red

                    End If

                    If CheckBox4.Checked = True And .Items(i).SubItems(1).Text = "Nein" And .Items(i).SubItems(6).Text = "Nein" Then

                        .Items(i).ForeColor = Color.Green

                    End If

                    If CheckBox4.Checked = True And .Items(i).SubItems(1).Text = "Ja" And .Items(i).SubItems(6).Text = "Ja" Then

                        .Items(i).ForeColor = Color.DarkGoldenrod

                    End If

                    If CheckBox4.Checked = False Then

                        .Items(i).ForeColor = Color.Black

                    End If

                    If CheckBox4.Checked = False Then

                        .Items(i).Font = .Font

                    End If

                End With

            Next

        End If

    End Sub

    ' Diese Funktion fügt die Kanäle, welche gerade gesucht sind, der vierten Spalte hinzu.

    Private Sub SucheHinzufuegen()

        ' LW Kanäle hinzufügen

        Dim zeilenzaehler As Integer
        ' For each row selected in ListView2, scans the transponder list file from the start for
        ' the matching line, adds it to ListView3 with a four-digit number, and then removes the
        ' row from both ListView1 and ListView2. RefID, pos and letzterindex are declared once
        ' outside the loop, so their values carry over from one selected row to the next.
        Dim listennummer As Integer
        Dim frequenz As String
        Dim i As Integer
        Dim auswahlindex As Integer
        Dim programname As String
        Dim letzterindex As Integer
        Dim reader As New StreamReader(TransponderListeLaden, Encoding.UTF8)
        Dim Zeile As String
        Dim Teil() As String
        ' RefID is an Object and starts as Nothing. Late-bound Nothing + 1 gives 1, and the later
        ' RefID + 1 on text such as "0005" converts the text, giving 6.
        Dim RefID As Object
        Dim NameLaenge As Integer
        Dim teilzaehler As Integer
        Dim Quelle As String
        Dim onid As String
        Dim tsid As String
        Dim sid As String
        Dim Nummer As String
        Dim NummerLaenge As Integer
        Dim pos As Integer


        ' An empty ListView3 forces mode 3, because modes 1 and 2 read the last existing entry's
        ' number.
        If ListView3.Items.Count = 0 Then

            RadioButton3.Checked = True

        End If

        For teilzaehler = 0 To ListView2.SelectedItems.Count - 1

            ' The reader is reopened for every selected row so that each search starts again at
            ' the first line of the file.
            reader.Close()
            reader = New StreamReader(TransponderListeLaden, Encoding.UTF8)

            Try

                ' If reading the selection fails, the error is logged and the method returns
                ' before anything is removed from ListView1 or ListView2.
                auswahlindex = ListView2.SelectedItems(teilzaehler).Index
                programname = ListView2.Items(auswahlindex).SubItems(0).Text
                frequenz = ListView2.Items(auswahlindex).SubItems(2).Text
                onid = ListView2.Items(auswahlindex).SubItems(3).Text
                tsid = ListView2.Items(auswahlindex).SubItems(4).Text
                sid = ListView2.Items(auswahlindex).SubItems(5).Text

                ' Label15 acts as a flag through its text. Only the exact text "True" makes the
                ' source FremdListe; otherwise the provider chosen in ComboBox1 is used.
                If Label15.Text = "True" Then

                    Quelle = FremdListe

                Else

                    Quelle = ComboBox1.Text

                End If


            Catch ex As Exception

                Dim Log As StreamWriter
                Log = New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                Log.WriteLine(Now & ": " & ex.ToString)
                Log.Close()

                Exit Sub

            End Try

            Try

                zeilenzaehler = -1

                Do

                    zeilenzaehler = zeilenzaehler + 1

                    Zeile = reader.ReadLine

                    ' Während einlesen des selektierten Programmes auf Programm achten

                    Teil = Zeile.Split(","c)

                    ' Field 1 is the quoted name. If it does not end with a quote, a comma inside
                    ' the name has split it. The two pieces are then joined, and fields 3 to 10
                    ' move one place to the left, so fields 2 to 9 keep their usual meaning.
                    If Teil(1).EndsWith(ControlChars.Quote) = False Then

                        Teil(1) = Teil(1) & Teil(2)
                        Teil(2) = Teil(3)
                        Teil(3) = Teil(4)
                        Teil(4) = Teil(5)
                        Teil(5) = Teil(6)
                        Teil(6) = Teil(7)
                        Teil(7) = Teil(8)
                        Teil(8) = Teil(9)
                        Teil(9) = Teil(10)

                    End If

                    ' Removes the first and the last character, which are the quotes around the
                    ' name.
                    Teil(1) = Teil(1).Remove(0, 1)
                    NameLaenge = Teil(1).Length
                    NameLaenge = NameLaenge - 1
                    Teil(1) = Teil(1).Remove(NameLaenge)

                    ' A line matches on name, frequency and the three IDs in fields 5, 6 and 7.
                    ' Only the first matching line is used, because of Exit Do below. If no line
                    ' matches, ReadLine eventually returns Nothing, Split throws, and the Catch
                    ' logs the error and closes the reader.
                    If Teil(1) = programname And Teil(2) = frequenz And Teil(5) = onid And Teil(6) = tsid And Teil(7) = sid Then

                        RefID = RefID + 1

                        ' Prüfen ob der Punkt schon vorhanden ist

1:

                        ' Finds the lowest number from RefID upward that ListView3 does not
                        ' already use, restarting the scan after each collision. Example: with
                        ' 0001, 0002 and 0004 present and RefID = 1, the scan moves to 2 and then
                        ' 3, and 3 is kept. pos ends at the row of the last collision.
                        For i = 0 To ListView3.Items.Count - 1

                            listennummer = CInt(ListView3.Items(i).SubItems(0).Text)

                            If RefID = listennummer Then

                                RefID = RefID + 1
                                pos = i
                                GoTo 1

                            End If

                        Next

                        ' Mode 1 ignores the free number and appends after the last entry's
                        ' number. Mode 2 reuses the last entry's number itself. Mode 3 keeps the
                        ' free number found above.
                        If RadioButton1.Checked = True Then

                            ListView3.MultiSelect = False
                            letzterindex = ListView3.Items.Count - 1
                            RefID = ListView3.Items(letzterindex).SubItems(0).Text
                            RefID += 1
                            pos = letzterindex

                        End If

                        If RadioButton2.Checked = True Then

                            ListView3.MultiSelect = True
                            Dim post As Integer = ListView3.Items.Count - 1
                            RefID = ListView3.Items(post).SubItems(0).Text
                            pos = post

                        End If

                        If RadioButton3.Checked = True Then

                            ListView3.MultiSelect = False

                        End If

                        Nummer = CStr(RefID)
                        NummerLaenge = Nummer.Length

                        ' The number is padded to four digits so that the text sort of ListView3
                        ' matches numeric order: 7 becomes "0007", 42 becomes "0042", and 123
                        ' becomes "0123". Numbers of four or more digits are left unchanged.
                        If NummerLaenge = 1 Then

                            Nummer = Nummer.Insert(0, "000")

                        End If

                        If NummerLaenge = 2 Then

                            Nummer = Nummer.Insert(0, "00")

                        End If

                        If NummerLaenge = 3 Then

                            Nummer = Nummer.Insert(0, "0")

                        End If

                        With ListView3.Items.Add(Nummer)

                            ' The 0/1 flag in field 8 is stored as "Nein" or "Ja", the same
                            ' wording the colouring uses. The last column keeps the complete raw
                            ' file line.
                            If Teil(8) = "0" Then

                                Teil(8) = "Nein"

                            End If

                            If Teil(8) = "1" Then

                                Teil(8) = "Ja"

                            End If

                            .SubItems.Add(Teil(1))
                            .SubItems.Add("")
                            .SubItems.Add(Teil(8))
                            .SubItems.Add(Teil(2))
                            .SubItems.Add(Teil(5))
                            .SubItems.Add(Teil(6))
                            .SubItems.Add(Teil(7))
                            .SubItems.Add("")

                            .SubItems.Add(Quelle)
                            .SubItems.Add(Zeile)

                        End With

                        Exit Do

                    End If

                Loop While Zeile IsNot Nothing

            Catch ex As Exception

                Dim Log As StreamWriter
                Log = New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                Log.WriteLine(Now & ": " & ex.ToString)
                Log.Close()

                reader.Close()

            End Try

        Next

        reader.Close()

        Try

            ' Selects the row after pos; in modes 1 and 2 that is the position just past the
            ' previous last entry. If there is no such row, the error is logged and ListView3 only
            ' gets focus.
            ListView3.Items.Item(pos + 1).Selected = True
            ListView3.Select()

        Catch ex As Exception

            Dim Log As StreamWriter
            Log = New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            Log.WriteLine(Now & ": " & ex.ToString)
            Log.Close()

            ListView3.Select()

        End Try

        ' LW Kanäle löschen

        Dim selecteditem As Integer
        Dim zaehler As Integer

        ' ListView1 is cleaned before the rows leave ListView2, because the matching reads the
        ' selected ListView2 rows' text. Each selection removes only the first ListView1 row equal
        ' in columns 0 to 4.
        For zaehler = 0 To ListView2.SelectedItems.Count - 1

            selecteditem = ListView2.SelectedItems(zaehler).Index

            For i = 0 To ListView1.Items.Count - 1

                If ListView1.Items(i).SubItems(0).Text = ListView2.Items(selecteditem).SubItems(0).Text And ListView1.Items(i).SubItems(1).Text = ListView2.Items(selecteditem).SubItems(1).Text And ListView1.Items(i).SubItems(2).Text = ListView2.Items(selecteditem).SubItems(2).Text And ListView1.Items(i).SubItems(3).Text = ListView2.Items(selecteditem).SubItems(3).Text And ListView1.Items(i).SubItems(4).Text = ListView2.Items(selecteditem).SubItems(4).Text Then

                    ListView1.Items(i).Remove()
                    Exit For

                End If

            Next

        Next

        Dim item As ListViewItem

        For Each item In ListView2.SelectedItems

            ListView2.Items.Remove(item)

        Next

        ' Setting Sorting to the value it already has does nothing, so switching to None first
        ' makes ListView3 re-sort, including the new rows.
        ListView3.Sorting = SortOrder.None
        ListView3.Sorting = SortOrder.Ascending

    End Sub

    Private Sub ListView2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDoubleClick

        SucheHinzufuegen()

    End Sub

    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick

        ' Rows from ListView1 go through Hinzufuegen, with both arguments given as the string
        ' "False".
        Hinzufuegen("False", "False")

    End Sub

End Class
