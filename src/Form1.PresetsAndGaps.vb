Imports System.Net
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses in this class, such as StatusStrip1.ItemClicked,
    ''' ToolTipBox.CheckedChanged and Button10.Click, bind to these controls.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents ToolTipBox As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar


    ''' <summary>
    ''' Streams the HTTP response at sURL into strFolder\strFile in chunks of up to 1024 bytes while
    ''' Form5 shows a progress bar and a KB counter. On any exception it appends the error to
    ''' DDCGLog.txt in the startup folder, closes Form5 and shows a message box, so the caller gets
    ''' no return value to tell success from failure.
    ''' </summary>
    Private Sub DownloadItemVersion(ByVal sURL As String, ByVal strFile As String, ByVal strFolder As String)


        Dim fs As FileStream
        Dim r As BinaryReader
        Dim w As BinaryWriter
        Dim iReadSize As Integer = 0
        Dim GelesenKB As Integer
        Dim GesamtKB As Integer
        Dim ByteArray(1024) As Byte

        Form5.Show()
        Form5.ProgressBar1.Value = 0

        Try


            Dim hrq As HttpWebRequest = WebRequest.Create(sURL)
            Dim hrs As HttpWebResponse = hrq.GetResponse()
            ' ContentLength is -1 when the server sends no length, so Math.Max clamps the bar's
            ' maximum to 0 instead of setting a negative Maximum.
            Form5.ProgressBar1.Maximum = Math.Max(hrs.ContentLength, 0)

            ' FileMode.Create overwrites an existing file of the same name; the folder itself must
            ' already exist.
            fs = New FileStream(strFolder & "\" & strFile, FileMode.Create)
            r = New BinaryReader(hrs.GetResponseStream)
            w = New BinaryWriter(fs)
            ' Read returns 0 only at the end of the stream, which ends the loop; that last
            ' zero-length Write adds nothing to the file. DoEvents before and after each chunk
            ' lets Form5 repaint and the form respond while the download runs on the UI thread.
            Do
                Application.DoEvents()
                iReadSize = r.Read(ByteArray, 0, 1024)
                w.Write(ByteArray, 0, iReadSize)

                ' Math.Min keeps Value from passing Maximum, which the ProgressBar rejects. With
                ' an unknown length the maximum is 0, so the bar stays empty.
                Form5.ProgressBar1.Value = Math.Min(Form5.ProgressBar1.Value + iReadSize, Form5.ProgressBar1.Maximum)

                Form5.ProgressBar1.Update()


                ' The division yields a Double that is rounded into the Integer, so a full
                ' 1024-byte chunk adds 1.024 → 1 KB and a final chunk under 500 bytes adds 0.
                GelesenKB = iReadSize / 1000 + GelesenKB


                ' Uses decimal kilobytes, so a ContentLength of 2,500,000 shows as 2500 KB.
                GesamtKB = hrs.ContentLength / 1000
                Form5.Label3.Text = GelesenKB & " KB von: " & GesamtKB & " KB"

                Application.DoEvents()

            Loop Until iReadSize = 0
            w.Close()
            r.Close()
            fs.Close()

            Form5.Close()

        Catch ex As Exception
            ' Only the reader and the file stream are closed here, because an exception can leave
            ' the writer unassigned.
            If r IsNot Nothing Then r.Close()
            If fs IsNot Nothing Then fs.Close()
            Dim writer As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            writer.WriteLine(Now & ": " & ex.ToString) ' For debugging use only.
            writer.Close()
            Form5.Close()
            MessageBox.Show(vbCrLf & ex.Message & vbCrLf & vbCrLf & "Zum Fortfahren benötigen Sie eine aktive Internetverbindung ! Das Programm wird beendet...", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try



    End Sub

    ''' <summary>
    ''' One ToolTip instance shared by ToolTipBox_CheckedChanged. It receives all the help texts
    ''' when the box is checked and loses them through RemoveAll when the box is unchecked.
    ''' </summary>
    Private LS As New ToolTip


    Private Sub Button10_Click(sender As Object, e As EventArgs)

        TextBox1.Clear()


    End Sub

    ''' <summary>
    ''' Clicking this label empties TextBox1, which the tooltips describe as the partial-name search
    ''' field.
    ''' </summary>
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click

        TextBox1.Clear()


    End Sub

    Private Sub ListView5_SelectedIndexChanged(sender As Object, e As EventArgs)



    End Sub

    ''' <summary>
    ''' Stores the chosen provider as the filter text and then reloads the transponder view through
    ''' LoadTP, unless one of two flags suppresses the reload.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged_2(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged


        ProviderOverComment = CStr(ComboBox3.SelectedItem)

        ' The sentinel entry means no provider filter, so the stored filter becomes an empty
        ' string rather than the sentinel text.
        If ComboBox3.SelectedItem = "<<< Kein Programmanbieter Filter >>>" Then

            ProviderOverComment = ""

        End If


        ' Combo3Reset suppresses exactly one reload. The first change event after it is set clears
        ' it and skips LoadTP. KeinLoadTP suppresses the reload for as long as it stays True.
        If Combo3Reset = True Then

            Combo3Reset = False

        Else

            If KeinLoadTP = True Then


            Else

                LoadTP()

            End If


        End If


    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub StatusStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Keeps the status-bar progress bar 10 pixels narrower than the status strip whenever the form
    ''' is resized.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ToolStripProgressBar2.Width = StatusStrip1.Width - 10
    End Sub

    Private Sub ToolStripStatusLabel3_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel3.Click

    End Sub

    Private Sub EinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinstellungenToolStripMenuItem.Click

        Form8.ShowDialog()


    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    ''' <summary>
    ''' Offers a check for newer transponder lists before a DVB-S preset list is generated. Whatever
    ''' the answer, the Preset dialog opens afterwards in DVB-S mode.
    ''' </summary>
    Private Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Button10.Click
        Dim msg As String
        Dim response As MsgBoxResult
        msg = "Stellen Sie bitte sicher das Ihre Transponderlisten aktuell sind. Die Sortierung wird anhand der verfügbaren Transponderlisten durchgeführt." & vbCrLf & vbCrLf & "Möchten Sie jetzt prüfen ob neue Transponderlisten zur Verfügung stehen ?"
        response = MsgBox(msg, MsgBoxStyle.YesNo, "DVB-S Liste generieren...")
        If response = MsgBoxResult.Yes Then
            Dim TPShortName As String
            Dim TPOrdner As String
            Dim strURL As String
            ' TPUpdateDebug selects the alternative check file, so the debug flag can be switched
            ' without changing the rest of the download path.
            If TPUpdateDebug = False Then
                strURL = "http://download.nordwind.example/download/tools/upgrade/upgradeCheck.txt"
            Else
                strURL = "http://download.nordwind.example/download/tools/upgrade/upgradeCheckdebug.txt"
            End If

            Dim fileNameSplit() As String
            ' The local file name is the last URL segment, e.g. ".../upgrade/upgradeCheck.txt"
            ' gives "upgradeCheck.txt", saved under the TPUpdate folder beside the executable.
            fileNameSplit = strURL.Split("/")
            TPShortName = fileNameSplit(fileNameSplit.GetUpperBound(0))
            TPOrdner = Application.StartupPath & "\TPUpdate\"
            ' UpgradeCheck runs only when DownloadItem reports success, so a failed download skips
            ' the comparison step but still falls through to the Preset dialog.
            If DownloadItem(strURL, TPShortName, TPOrdner) Then UpgradeCheck()

        Else


        End If

        ' The mode flags are set just before the dialog opens, both when the user declined the
        ' update check and when the check ran.
        DVBC = False
        DVBS = True

        Preset.ShowDialog()

    End Sub

    ''' <summary>
    ''' Shows an explanation and then opens Preset in DVB-C mode.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click

        Dim msg As String
        Dim response As MsgBoxResult

        msg = "Über diese Funktion können Sie sich Sendergruppen automatisch zu Ihrer Vorsortierung hinzuholen." & " " & "Die Sender werden Anhand der geladenen Transponderliste gefunden..."
        ' An OK-only box returns Ok, so the branch below always runs once the message is
        ' dismissed.
        response = MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        If response = MsgBoxResult.Ok Then

            DVBS = False
            DVBC = True

            ' Show is modeless, unlike the ShowDialog used by Button10_Click_1 and Button13_Click,
            ' so this handler returns while Preset is still open.
            Preset.Show()

        End If


    End Sub

    ''' <summary>
    ''' Renumbers ListView3 so the channel numbers run 0001, 0002, … without gaps, keeping
    ''' four-digit zero padding. Numbers are held as text and converted implicitly for the +1 and -1
    ''' arithmetic.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        Dim NaechsteNummer, Nummer As String
        Dim Length As Integer

        Try
            ' Forces the first entry to 0001. On an empty list the index throws, and the exception
            ' is only logged.
            If ListView3.Items(0).SubItems(0).Text <> "0001" Then
                ListView3.Items(0).SubItems(0).Text = "0001"

            End If

        Catch ex As Exception
            Dim writer As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            writer.WriteLine(Now & ": " & ex.ToString) ' For debugging use only.
            writer.Close()
        End Try

        Try
            ' Stops at the second-to-last item because each pass compares item i with item i + 1.
            For i As Integer = 0 To ListView3.Items.Count - 2

                ' "0004" + 1 converts the text to a number and yields 5, which the next lines pad
                ' back to "0005". Numbers of five or more digits are left unpadded.
                NaechsteNummer = CStr(ListView3.Items(i).SubItems(0).Text + 1)

                Length = NaechsteNummer.Length
                If Length = 1 Then NaechsteNummer = NaechsteNummer.Insert(0, "000")
                If Length = 2 Then NaechsteNummer = NaechsteNummer.Insert(0, "00")
                If Length = 3 Then NaechsteNummer = NaechsteNummer.Insert(0, "0")


                ' While the next item differs from the expected number, every later item is
                ' shifted down by one. Example: 0001, 0004, 0005 expects 0002, so the later items
                ' become 0003, 0004 and then 0002, 0003, after which the loop stops.
                Do Until NaechsteNummer = ListView3.Items(i + 1).SubItems(0).Text

                    If NaechsteNummer = ListView3.Items(i + 1).SubItems(0).Text Then Exit Do
                    ' This is a string comparison. If the next number is already below the
                    ' expected one, for example a duplicate 0002 after 0002 (expected 0003), the
                    ' loop exits instead of decrementing forever, so duplicates are left in place.
                    If NaechsteNummer > ListView3.Items(i + 1).SubItems(0).Text Then Exit Do


                    ' The shift covers every item from i + 1 to the end, so relative spacing among
                    ' the later entries is preserved while the gap closes.
                    For i2 As Integer = i + 1 To ListView3.Items.Count - 1

                        ListView3.Items(i2).SubItems(0).Text = CStr(ListView3.Items(i2).SubItems(0).Text - 1)

                        Nummer = ListView3.Items(i2).SubItems(0).Text

                        Length = Nummer.Length
                        If Length = 1 Then Nummer = Nummer.Insert(0, "000")
                        If Length = 2 Then Nummer = Nummer.Insert(0, "00")
                        If Length = 3 Then Nummer = Nummer.Insert(0, "0")


                        ListView3.Items(i2).SubItems(0).Text = Nummer


                    Next

                Loop
            Next

        Catch ex As Exception
            Dim writer As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            writer.WriteLine(Now & ": " & ex.ToString) ' For debugging use only.
            writer.Close()
        End Try
    End Sub

    Private Sub OptionenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionenToolStripMenuItem.Click

    End Sub

    Private Sub StandardTransponderlisteHinzufügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StandardTransponderlisteHinzufügenToolStripMenuItem.Click
        Form9.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens Preset in DVB-C mode for a list loaded through the file menu. It refuses to open while
    ''' OpenFileDialog2 holds no chosen file name.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        ' The early exit happens before DVBS and DVBC are touched, so a refused attempt leaves the
        ' previous mode flags unchanged.
        If OpenFileDialog2.FileName = vbNullString Then
            MsgBox("Es wurde keine Liste geladen !" & vbCrLf & _
                  "Bitte laden Sie eine Transponderliste über das Menü " & """" & "Datei -> Transponderliste laden..." & """" & " und wiederholen Sie den Vorgang.", MsgBoxStyle.Critical)

            Exit Sub
        End If


        DVBS = False
        DVBC = True


        Preset.ShowDialog()

    End Sub

    ''' <summary>
    ''' Selecting the sentinel entry raises ComboBox3_SelectedIndexChanged_2 when the selection
    ''' actually changes, which clears the provider filter and may reload the list.
    ''' </summary>
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        ComboBox3.SelectedItem = "<<< Kein Programmanbieter Filter >>>"

    End Sub

    ''' <summary>
    ''' The two checks are mutually exclusive on Checked, so each toggle either assigns every help
    ''' text to LS or removes them all; rechecking the box assigns them again.
    ''' </summary>
    Private Sub ToolTipBox_CheckedChanged(sender As Object, e As EventArgs) Handles ToolTipBox.CheckedChanged
        If ToolTipBox.Checked = True Then
            ' Setting AutomaticDelay also resets the initial, reshow and auto-pop delays from it,
            ' so AutoPopDelay must be set afterwards for its own value to stick.
            LS.AutomaticDelay = 300
            LS.ToolTipTitle = "Nordwind Kanalsortierer Quick Help:"
            LS.ToolTipIcon = ToolTipIcon.Info
            ' 1,000,000 ms keeps a balloon visible for about 16.7 minutes, so it effectively stays
            ' until the mouse leaves the control.
            LS.AutoPopDelay = 1000000
            LS.IsBalloon = True
            LS.UseFading = True
            LS.SetToolTip(Button12, "Alle Lücken in der Reihenfolge schließen")
            LS.SetToolTip(Button10, "Generiert eine PresetListe aus den Standard DVB-S Transponderlisten.")
            LS.SetToolTip(Button11, "Generiert eine PresetListe aus einer Standard DVB-C Transponderlisten." & vbCrLf & "Bitte wählen Sie die DVB-C Transponderliste vorher aus.")
            LS.SetToolTip(Button13, "Generiert eine PresetListe aus einer " & """" & "nicht" & """" & " Standard Transponderlisten." & vbCrLf & " Bitte wählen Sie die Transponderliste vorher über das Menü " & """" & "Datei -> Transponderliste" & """" & " laden aus.")

            LS.SetToolTip(Button9, "Sender aus Transponderliste in Kanalliste verschieben" & vbCrLf & "HotKey: Linke Maus Doppelcklick")
            LS.SetToolTip(Button8, "Sender aus Transponderliste in Kanalliste verschieben" & vbCrLf & "HotKey: Linke Maus Doppelcklick")
            LS.SetToolTip(Button5, "Sender aus Kanalliste in Transponderliste verschieben" & vbCrLf & "HotKey: Entf/Del")
            LS.SetToolTip(Button2, "Ausgewählten Kanal eine Kanalnummer nach oben verschieben" & vbCrLf & "HotKey: F11")
            LS.SetToolTip(CheckBox1, "Filtersetzung um nur TV Sender anzuzeigen")
            LS.SetToolTip(CheckBox3, "Filtersetzung um nur Radio Sender anzuzeigen")
            LS.SetToolTip(CheckBox5, "Filtersetzung um nur Verschlüsselte Sender anzuzeigen")
            LS.SetToolTip(CheckBox2, "Filtersetzung um nur Free To Air anzuzeigen")

            LS.SetToolTip(Button3, "Ausgewählten Kanal eine Kanalnummer nach unten verschieben" & vbCrLf & "HotKey: F12")
            LS.SetToolTip(ComboBox1, "Standard Transponderliste auswählen...")
            LS.SetToolTip(ComboBox3, "Nur Sender eines bestimmten Anbieters anzeigen...")
            LS.SetToolTip(Panel3, "Teiltextsuche: geben Sie eine Zeichenfolge des Sendernamens ein den Sie suchen möchten")
            LS.SetToolTip(TextBox1, "Teiltextsuche: geben Sie eine Zeichenfolge des Sendernamens ein den Sie suchen möchten")
            LS.SetToolTip(CheckBox4, "Die Kanäle werden in der Transponderliste farbig dargestellt")
            LS.SetToolTip(Button1, "Die Sender in der Kanalliste werden vom ersten Sender bis zum letzten Sender neu durch nummeriert")
            LS.SetToolTip(CheckBox6, "Wenn der Haken gesetzt ist, werden im DVBCine Conifg Tool von Nordwind, die erstellte Vorbelegung" & vbCrLf & "und evtl. erstellte Transponderlisten automatisch eingetragen.")
            LS.SetToolTip(RadioButton2, "Beim Verschieben eines Senders aus der Transponderliste in die Vorsortierung, wird der zu verschiebende Sender" & vbCrLf & "mit dem letzten Sender in der Kanalliste auf einen Platz zusammengefügt." & vbCrLf & "Dies ist z.B. Sinnvoll für Sky Options Kanäle oder Regionale Sender.")
            LS.SetToolTip(RadioButton1, "Beim Verschieben eines Senders aus der Transponderliste in die Vorsortierung, wird der zu verschiebende Sender" & vbCrLf & "immer an das Ender der Liste angehängt.")
            LS.SetToolTip(RadioButton3, "Beim Verschieben eines Senders aus der Transponderliste in die Vorsortierung, wird der zu verschiebende Sender" & vbCrLf & "in den nächst freien Kanalplatz in der Reihenfolge eingetragen.")

            LS.SetToolTip(GroupBox1, "Mit einem Doppelklick auf einen Sender in der Vorsortierung, können Sie die Werte" & vbCrLf & "für die Kanalnummer, so wie den Namen des Senders manuell ändern." & vbCrLf & "HotKey: Linke Maus Doppelcklick")
            LS.SetToolTip(Button7, "Speichern Sie Ihre Vorsortierung für das Windows Media Center, während der Speicherung" & vbCrLf & "werden Sie gefragt ob Sie auch eine Transponderliste für die Vorsortierung mit erstellen möchten")
            LS.SetToolTip(Label11, "Nutzen Sie die unteren drei Schaltflächen (je nach Typ der Transponderliste), um anhand " & vbCrLf & "von vorgefertigten Kanalzusammenstellungen eine Individuelle Liste zu generieren")

            LS.SetToolTip(ListView2, "Hier sehen Sie die Sender welche Ihnen über die Teiltextsuche in der Transponderlist zur Verfügung stehen" & vbCrLf & "Diese können Sie mit einem Doppelklick in Ihre Vorsortierung schieben oder mit der rechten Pfeiltaste")
            LS.SetToolTip(ListView1, "Hier sehen Sie die Sender welche Ihnen in der Transponderlist zur Verfügung stehen" & vbCrLf & "Diese können Sie mit einem Doppelklick in Ihre Vorsortierung schieben oder mit der rechten Pfeiltaste")


            LS.SetToolTip(Button14, "Alle Sender hinzufügen oder am Ende der Liste anhängen")


        End If

        ' RemoveAll drops every tip registered on LS, including ones not set in the block above.
        If ToolTipBox.Checked = False Then

            LS.RemoveAll()

        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs)


    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs the gap closing of Button12 only when the menu item reads Checked at click time.
    ''' </summary>
    Private Sub LückenInVorsortierungAutomatischSchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LückenInVorsortierungAutomatischSchließenToolStripMenuItem.Click
        If LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked Then
            Button12.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Appends every channel of the currently loaded transponder list file to ListView3, continuing
    ''' the numbering after the last existing entry. Each row also keeps the rebuilt CSV record of
    ''' the channel in its last column.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click

        Dim Zeile As String
        Dim Felder() As String
        Dim Nummer As Integer

        Dim Quelle As String

        Nummer = 0
        ' The last item's text converts implicitly, e.g. "0042" gives 42, so the first appended
        ' channel becomes 0043.
        If ListView3.Items.Count > 0 Then Nummer = ListView3.Items(ListView3.Items.Count - 1).Text


        ListView1.Items.Clear()

        ' Label15 reading "True" marks a foreign list, whose name comes from FremdListe. Otherwise
        ' the source column shows the standard list chosen in ComboBox1.
        If Label15.Text = "True" Then

            Quelle = FremdListe

        Else

            Quelle = ComboBox1.Text

        End If




        ' TransponderListeLaden holds the path of the list to read; the reader is opened outside
        ' the Try, so a bad path throws out of this handler unlogged.
        Dim Reader As New System.IO.StreamReader(TransponderListeLaden)


        Try

            ' The first line is read and discarded as a header. On an empty file Zeile is Nothing,
            ' Split throws, and the error is only logged.
            Zeile = Reader.ReadLine()
            Felder = Zeile.Split(",")

            Do

                Zeile = Reader.ReadLine()
                If Zeile Is Nothing Then Exit Do
                Felder = Zeile.Split(",")


                ' Strips the first and last character of fields 0 and 1, e.g. a quoted "123"
                ' becomes 123. A field shorter than two characters makes Remove throw and ends the
                ' import.
                Felder(0) = Felder(0).Remove(0, 1)
                Dim Laenge As Integer
                Laenge = Felder(0).Length
                Laenge = Laenge - 1
                Felder(0) = Felder(0).Remove(Laenge)

                Felder(1) = Felder(1).Remove(0, 1)
                Laenge = Felder(1).Length
                Laenge = Laenge - 1
                Felder(1) = Felder(1).Remove(Laenge)

                ' The flag in field 8 is shown as Ja or Nein; values other than 1 or 0 pass
                ' through unchanged.
                If Felder(8) = "1" Then Felder(8) = "Ja"
                If Felder(8) = "0" Then Felder(8) = "Nein"

                Nummer = Nummer + 1

                DEintrag = Nummer

                Dim NummerLaenge As Integer

                ' Pads the running number to four digits, e.g. 43 becomes "0043"; numbers of 10000
                ' and above keep their own length.
                NummerLaenge = DEintrag.Length


                If NummerLaenge = 1 Then DEintrag = "000" & DEintrag
                If NummerLaenge = 2 Then DEintrag = "00" & DEintrag
                If NummerLaenge = 3 Then DEintrag = "0" & DEintrag

                Dim ListviewEintrag As ListViewItem

                ListviewEintrag = ListView3.Items.Add(DEintrag)
                Felder(1) = Felder(1).Replace(ControlChars.Quote, "")
                ListviewEintrag.SubItems.Add(Felder(1))
                ListviewEintrag.SubItems.Add("")
                ListviewEintrag.SubItems.Add(Felder(8))
                ListviewEintrag.SubItems.Add(Felder(2))
                ListviewEintrag.SubItems.Add(Felder(5))
                ListviewEintrag.SubItems.Add(Felder(6))
                ListviewEintrag.SubItems.Add(Felder(7))
                ListviewEintrag.SubItems.Add("")
                ListviewEintrag.SubItems.Add(Quelle)

                ' Rebuilds the record from fields 0–11 with the name re-quoted and a trailing
                ' comma. A line with fewer than 12 fields throws here, so rows added before it
                ' stay in ListView3 and the import stops.
                ListviewEintrag.SubItems.Add(Felder(0) & ",""" & Felder(1) & """," & Felder(2) & "," & Felder(3) & "," & Felder(4) & "," & Felder(5) & "," & Felder(6) & "," & Felder(7) & "," & Felder(8) & "," & Felder(9) & "," & Felder(10) & "," & Felder(11) & ",")


                ListviewEintrag = Nothing


            Loop
        Catch ex As Exception
            ' Any failure in the loop is appended to DDCGLog.txt and ends the import without a
            ' message to the user.
            Dim writer As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            writer.WriteLine(Now & ": " & ex.ToString) ' For debugging use only.
            writer.Close()
            Reader.Close()
        End Try
        Reader.Close()

    End Sub

End Class
