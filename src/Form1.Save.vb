' Exports the channel pre-sort held in ListView3 to a CSV file. It can then split each row's raw
' transponder line into per-source transponder CSVs inside an empty folder the user picks, and
' rewrite each of those files sorted. When CheckBox6 is checked, it records the resulting file
' paths as values under the current user's TransponderLists registry key. The export relies on
' ListView3's subitem layout: 0 channel number, 1 name, 2 rename, 3 radio flag, 5 to 7 ONID, TSID
' and SID, 8 EPG ID, 9 transponder source, 10 raw transponder line. File errors are appended with
' a timestamp to DDCGLog.txt in the startup folder rather than shown. The remaining handlers
' renumber rows, show the context menu, update status counts and keep pairs of filter checkboxes
' mutually exclusive.
Imports System.IO
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public C As Integer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' Works in a fixed order: the main CSV is written and closed, then optional transponder lists
    ''' are built, then registry values are set, then the closing message is shown. An empty
    ''' ListView3 stops everything before any dialog opens.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ListView3.Items.Count = 0 Then MsgBox("Es sind keine Daten zum speichern vorhanden !", MsgBoxStyle.Critical) : Exit Sub
        Dim Kopf As String
        ' Header for transponder list files. It is compared exactly against the first line of an
        ' existing target file, so a file already starting with this text gets no second header.
        Dim TPKopf As String = """TP"",""NAME"",""FREQ"",""SR"",""POL"",""ONID"",""TSID"",""SID"",""RADIO"",""ENC"",""REF"",""Comment"""
        SaveFileDialog1.Filter = "CSV Datei (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.Title = "Neue Vorsortierung speichern unter..."
        If (SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then 'Speicherdialog anzeigen.
            Exit Sub
        End If
        Dim f As StreamWriter
        Try 'f ist Streamwriter
            ' If the chosen file cannot be opened, the exception is logged and the whole save ends
            ' silently, with no transponder or registry step.
            f = New StreamWriter(SaveFileDialog1.FileName)
        Catch Ex As Exception
            Dim eee As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            eee.WriteLine(Now & ": " & Ex.ToString)
            eee.Close()
            Exit Sub
        End Try

        ' Column order matches the writes in the loop below: quoted NAME, ONID, TSID, SID, RADIO
        ' as 0 or 1, quoted or empty RENAME, CHANNEL, EPG_ID, then the optional Comment.
        Kopf = """NAME"",""ONID"",""TSID"",""SID"",""RADIO"",""RENAME"",""CHANNEL"",""EPG_ID"",""Comment"""
        Dim OhneTransponderdaten As Boolean = False

        f.Write(Kopf)
        f.Write(ControlChars.CrLf)

        Dim i As Integer

        Dim Kanalnummer As String

        For i = 0 To ListView3.Items.Count - 1
            f.Write("""" & ListView3.Items.Item(i).SubItems.Item(1).Text & """" & ",")

            f.Write(ListView3.Items.Item(i).SubItems.Item(5).Text & ",")
            f.Write(ListView3.Items.Item(i).SubItems.Item(6).Text & ",")

            f.Write(ListView3.Items.Item(i).SubItems.Item(7).Text & ",")
            ' Only the exact text "Nein" yields 0; any other text, including an empty one, yields
            ' 1.
            If ListView3.Items.Item(i).SubItems.Item(3).Text = "Nein" Then f.Write("0" & ",") Else f.Write("1" & ",")

            ' In VB a string compared with Nothing equals the empty string, so an empty rename
            ' gives an empty unquoted field instead of "".
            If ListView3.Items.Item(i).SubItems.Item(2).Text = Nothing Then
                f.Write("" & ",")
            Else
                f.Write("""" & ListView3.Items.Item(i).SubItems.Item(2).Text & """" & ",")
            End If

            Kanalnummer = ListView3.Items.Item(i).SubItems.Item(0).Text

            ' Up to three leading zeros are removed, undoing the four-digit padding from
            ' Button1_Click: "0007" becomes "7", "0120" becomes "120", and "0000" becomes "0".
            If Kanalnummer.StartsWith("0") Then Kanalnummer = Kanalnummer.Remove(0, 1)
            If Kanalnummer.StartsWith("0") Then Kanalnummer = Kanalnummer.Remove(0, 1)
            If Kanalnummer.StartsWith("0") Then Kanalnummer = Kanalnummer.Remove(0, 1)

            f.Write(Kanalnummer & ",")

            f.Write(ListView3.Items.Item(i).SubItems.Item(8).Text & ",")


            ' A row without subitem 10 throws here. It is logged, flagged in OhneTransponderdaten,
            ' and its line ends after the EPG_ID comma with no Comment field. An empty subitem 10
            ' also skips the field, but without setting OhneTransponderdaten.
            Try
                If ListView3.Items.Item(i).SubItems.Item(10).Text = "" Then GoTo ZeilenEnde
            Catch Ex As Exception
                Dim DDCsh As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                DDCsh.WriteLine(Now & ": " & Ex.ToString)
                DDCsh.Close()
                OhneTransponderdaten = True
                GoTo ZeilenEnde
            End Try


            ' The Comment field joins the source and raw transponder line with "@" inside one pair
            ' of quotes, e.g. source S and line R give "S@R".
            f.Write("""" & ListView3.Items.Item(i).SubItems.Item(9).Text & "@" & ListView3.Items.Item(i).SubItems.Item(10).Text & """")
ZeilenEnde:
            f.Write(ControlChars.CrLf)
        Next


        f.Close()

        ' The main CSV is already closed here, so answering No still leaves a finished file.
        Dim TPResp As MsgBoxResult = MsgBox("Möchten Sie anhand der Vorsortierung ein Tranponderliste erzeugen ? Diese Transponderliste können Sie verwenden um lediglich die Sender in das Media Center zu laden, welche auch in der Vorsortierung enthalten sind." & ControlChars.CrLf & ControlChars.CrLf & "Transponderliste mit erzeugen ?", MsgBoxStyle.YesNo)
        Dim TransList As Boolean = False
        If TPResp = MsgBoxResult.Yes Then TransList = True

        If TransList = True Then
            MsgBox("Bitte wählen Sie jetzt einen Speicherort für die Transponderlisten aus")
            ' Repeats until an empty folder is chosen. Reset clears the previous selection, so
            ' cancelling leaves SelectedPath empty and exits the whole sub, skipping the registry
            ' steps and the missing-data message.
            Do
                FolderBrowserDialog1.Reset()
                FolderBrowserDialog1.ShowDialog()
                If FolderBrowserDialog1.SelectedPath = "" Then Exit Sub
                ' Only files are counted, so a folder holding just subfolders counts as empty. An
                ' empty folder is needed because every file in it is later rewritten as a
                ' transponder list.
                If My.Computer.FileSystem.GetFiles(FolderBrowserDialog1.SelectedPath).Count = 0 Then Exit Do

                MsgBox("Der gewählte Ordner ist nicht Leer, bitte wählen Sie einen leeren Ordner aus, oder erstellen Sie einen neuen !")
            Loop

            If FolderBrowserDialog1.SelectedPath = "" Then Exit Sub

            Dim i2 As Integer
            Dim Quelle As String


            Dim X As StreamReader
            Dim Y As StreamReader

            Dim DVB As StreamWriter

            Dim Rohdaten As String

            ' Each row appends its raw line to a file named after its source, so rows sharing a
            ' source collect in the same file.
            For i2 = 0 To ListView3.Items.Count - 1


                Dim KopfFehlt As Boolean
                Dim line As String
                Quelle = ListView3.Items.Item(i2).SubItems.Item(9).Text

                ' A rooted source is taken as a full path. Only its file name is used, inside the
                ' chosen folder. Any other source is looked up by name in TPLoad.ini.
                If IO.Path.IsPathRooted(Quelle) Then
                    Dim KopfSchreiben As Boolean = True

                    Dim Dateiname As String

                    Dateiname = IO.Path.GetFileName(Quelle)


                    ' The target is opened in append mode. The header goes in only if the file
                    ' does not already begin with TPKopf.
                    If System.IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & Dateiname) = True Then
                        X = New StreamReader(FolderBrowserDialog1.SelectedPath & "\" & Dateiname, System.Text.Encoding.UTF8)

                        line = X.ReadLine
                        If line = TPKopf Then KopfSchreiben = False


                        X.Close()
                    End If
                    DVB = New StreamWriter(FolderBrowserDialog1.SelectedPath & "\" & Dateiname, True, System.Text.Encoding.UTF8)
                    Rohdaten = ListView3.Items.Item(i2).SubItems.Item(10).Text
                    If KopfSchreiben = True Then DVB.WriteLine(TPKopf)
                    DVB.WriteLine(Rohdaten)


                    DVB.Close()

                Else

                    ' TPLoad.ini holds name=filename lines and is scanned from the top for each
                    ' row. If no line matches, ReadLine returns Nothing at end of file and the
                    ' Split throws; that is caught and logged, so nothing is written for that row.
                    Y = New StreamReader(Application.StartupPath & "\TPLists\TPLoad.ini")
                    Try
                        Do
                            Dim type() As String
                            Dim ErsteZeile As String
                            Dim Rohzeile As String
                            Dim tx2 As String


                            tx2 = Y.ReadLine
                            ' type(0) is the text before the first "=" and type(1) the text after
                            ' it, up to any second "=".
                            type = tx2.Split("=")

                            If ListView3.Items.Item(i2).SubItems.Item(9).Text = type(0) Then
                                KopfFehlt = True
                                If System.IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & type(1)) = True Then
                                    X = New StreamReader(FolderBrowserDialog1.SelectedPath & "\" & type(1), System.Text.Encoding.UTF8)

                                    ErsteZeile = X.ReadLine
                                    If ErsteZeile = TPKopf Then KopfFehlt = False

                                    X.Close()
                                End If
                                DVB = New StreamWriter(FolderBrowserDialog1.SelectedPath & "\" & type(1), True, System.Text.Encoding.UTF8)
                                Rohzeile = ListView3.Items.Item(i2).SubItems.Item(10).Text
                                If KopfFehlt = True Then DVB.WriteLine(TPKopf)
                                DVB.WriteLine(Rohzeile)
                                DVB.Close()
                                ' Leaves the scan at the first matching line; both this path and
                                ' the exception path reach Y.Close at Geschrieben.
                                GoTo Geschrieben
                            End If
                        Loop
                    Catch Ex As Exception
                        Dim DDCsh As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                        DDCsh.WriteLine(Now & ": " & Ex.ToString)
                        DDCsh.Close()
                    End Try
Geschrieben:
                    Y.Close()
                End If

            Next

            Dim Resp As MsgBoxResult = MsgBoxResult.Yes
            Dim TPZeile As String
            Dim MyString As String
            Dim activityLineString As String

            ' TPMapping is the registry value name for the current file. It is filled here from
            ' known file names, or after Form6 is shown, and reset after each use.
            TPMapping = ""

            Dim MyPathD As String
            MyPathD = FolderBrowserDialog1.SelectedPath
            ' A trailing backslash is removed unless the path is a drive root of length 3:
            ' "D:\Listen\" becomes "D:\Listen", while "C:\" stays.
            If MyPathD.EndsWith("\") And MyPathD.Length > 3 Then MyPathD = MyPathD.Substring(0, MyPathD.Length - 1)

            Dim TPDir As New System.IO.DirectoryInfo(MyPathD)
            Dim TPList As System.IO.FileInfo()
            Dim TP As System.IO.FileInfo
            TPList = TPDir.GetFiles()

            ' The file list is taken once before the loop, so the bak_ files created inside it are
            ' not visited. For each file, data lines go into ListBox1, which sorts them; they are
            ' written to a bak_ copy under a new header, and the copy then replaces the original.
            For Each TP In TPList
                Dim n As Integer = 0

                Dim TPReader As StreamReader

                TPReader = New StreamReader(FolderBrowserDialog1.SelectedPath & "\" & TP.Name)

                Try
                    Do


                        TPZeile = TPReader.ReadLine

                        ' The first line, the header, only advances n; every later line is added.
                        ' The loop has no exit test: at end of file ReadLine returns Nothing,
                        ' adding Nothing to ListBox1 throws, and that exception is logged.
                        If n = 0 Then n = 1 Else n = n + 1 : ListBox1.Items.Add(TPZeile)

                    Loop
                Catch Ex As Exception
                    Dim DDCsh As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                    DDCsh.WriteLine(Now & ": " & Ex.ToString)
                    DDCsh.Close()
                End Try

                ' Sorting is plain text order on the whole raw line, so rows end up ordered by
                ' their leading TP field as text.
                ListBox1.Sorted = True

                MyString = TP.Name

                MyString = "bak_" & MyString
                Dim BakWriter As StreamWriter = New StreamWriter(FolderBrowserDialog1.SelectedPath & "\" & MyString)
                ' The rewritten file starts with an unquoted header, unlike TPKopf.
                BakWriter.WriteLine("TP,NAME,FREQ,SR,POL,ONID,TSID,SID,RADIO,ENC,REF,Comment", System.Text.Encoding.UTF8)
                Dim i4 As Int32


                For i4 = 0 To ListBox1.Items.Count - 1
                    Dim Zeile As String = ListBox1.Items(i4)
                    ' With the option on, every row is written as unencrypted: ENC is field 9, or
                    ' 10 when the quoted name holds a comma.
                    If VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Checked Then
                        Dim Felder() As String = Zeile.Split(",")
                        ' Example: for 1,"A, B",... Split makes Felder(1) the text "A with no
                        ' closing quote, so Felder(10) is zeroed. For 1,"AB",... Felder(1) ends
                        ' with a quote, so Felder(9) is zeroed.
                        If Felder(1).EndsWith(ControlChars.Quote) Then Felder(9) = "0" Else Felder(10) = "0"
                        Zeile = String.Join(",", Felder)
                    End If
                    BakWriter.WriteLine(Zeile, System.Text.Encoding.UTF8)
                Next
                BakWriter.Close()

                TPReader.Close()

                activityLineString = FolderBrowserDialog1.SelectedPath & "\" & TP.Name

                ' The original is deleted first so the Move into its name does not fail on an
                ' existing file.
                System.IO.File.Delete(activityLineString)
                System.IO.File.Move(FolderBrowserDialog1.SelectedPath & "\" & MyString, activityLineString)
                ListBox1.Items.Clear()


                ' File names from the fixed list map to fixed value names. Any other name makes
                ' the user choose, and Form6 is shown modally before TPMapping is used as the
                ' value name.
                If CheckBox6.Checked = True Then
                    If TP.Name = "Astra192.csv" Then TPMapping = "ASTRA192"
                    If TP.Name = "Astra282.csv" Then TPMapping = "ASTRA282"
                    If TP.Name = "HotBird130.csv" Then TPMapping = "HB130"
                    If TP.Name = "UnityMedia.csv" Then TPMapping = "KABELUM"
                    If TP.Name = "KabelBW.csv" Then TPMapping = "KABELBW"
                    If TP.Name = "KabelDeutschland.csv" Then TPMapping = "KABELDE"
                    If TPMapping = "" Then MsgBox("Bitte auswählen wohin die Transponderliste: " & TP.Name & " gemappt werden soll !") : Form6.ShowDialog()
                    Dim regKey3 As Microsoft.Win32.RegistryKey
                    regKey3 = Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                    regKey3.SetValue(TPMapping, FolderBrowserDialog1.SelectedPath & "\" & TP.Name)
                    TPMapping = ""

                End If
            Next

        End If
        ' Reached only if the transponder step did not exit early through a cancelled folder
        ' dialog.
        If OhneTransponderdaten = True Then MsgBox("Einige Einträge in der Liste enthielten keine Transponder Daten, dies kann passieren wenn Sie eine Vorsortierung geladen haben, welcher mit einer älteren Version erstellt worden ist oder es sich um eine Preset Liste handelt. Für die Sender ohne Transponderdaten wurden keine Einträge in den Erzeugten Transponderlisten erstellt !", MsgBoxStyle.Information)
        ' resp is set to Yes just before the test, so this block runs whenever CheckBox6 is
        ' checked.
        If CheckBox6.Checked = True Then
            Dim resp As MsgBoxResult = MsgBoxResult.Yes
            If resp = MsgBoxResult.Yes Then

                Dim fs As New System.IO.StreamReader(Application.StartupPath & "\path.ini")
                Dim datei As String
                datei = fs.ReadLine
                fs.Close()

                Dim regKey2 As Microsoft.Win32.RegistryKey

                regKey2 = Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)

                Dim text As String = SaveFileDialog1.FileName
                Dim split() As String
                ' Split on the null character normally yields a one-element array; SetValue with a
                ' String array stores "Preset" as a multi-string registry value.
                split = text.Split(ControlChars.NullChar)

                regKey2.SetValue("Preset", split)

            End If

            ' When no transponder lists were built, the bundled lists under TPLists are registered
            ' instead. Distinct sources are collected in ListBox2 and each is looked up in
            ' TPLoad.ini.
            If TransList = False Then
                ListBox2.Items.Clear()

                Found = False
                Dim i2, i3 As Integer
                Dim regKey3 As Microsoft.Win32.RegistryKey
                Dim regKey4 As Microsoft.Win32.RegistryKey
                Dim X As StreamReader
                For i2 = 0 To ListView3.Items.Count - 1
                    ' ListBox2 acts as a set: a source already present jumps to drinn and is not
                    ' added again.
                    If ListBox2.Items.Contains(ListView3.Items.Item(i2).SubItems.Item(9).Text) Then GoTo drinn
                    ListBox2.Items.Add(ListView3.Items.Item(i2).SubItems.Item(9).Text)
drinn:
                Next


                For i3 = 0 To ListBox2.Items.Count - 1


                    X = New StreamReader(Application.StartupPath & "\TPLists\TPLoad.ini")
                    Found = False
                    Try
                        Do
                            Dim type() As String
                            Dim tx2 As String


                            tx2 = X.ReadLine
                            type = tx2.Split("=")

                            If type(0) = ListBox2.Items.Item(i3) Then
                                regKey3 = Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True)
                                ' Each known source name maps to a fixed value name, pointing at
                                ' StartupPath\TPLists plus the file name from the matching ini
                                ' line.
                                If type(0) = "13.0 - Hot Bird 6/8/9" Then regKey3.SetValue("HB130", Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                                If type(0) = "19.2 - Astra 1H/1KR/1L/1M/2C" Then regKey3.SetValue("ASTRA192", Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                                If type(0) = "28.2 - Eurobird 1 & Astra 1N/2A/2B/2D" Then regKey3.SetValue("ASTRA282", Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                                If type(0) = "23.5 - Astra 3A/3B & Thor 2" Then regKey3.SetValue("ASTRA235", Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                                If type(0) = "Kabel Deutschland" Then regKey3.SetValue("KABELDE", Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                                If type(0) = "KabelBW" Then regKey3.SetValue("KABELBW", Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                                If type(0) = "Unity Media" Then regKey3.SetValue("KABELUM", Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                                ' A source that matched an ini line but none of the names above is
                                ' mapped by the user through Form6, then stored under TPMapping.
                                If Found = False Then MsgBox("Bitte auswählen wohin die TransponderListe: " + ListBox2.Items(i3) + " gemappt werden soll !") : Form6.ShowDialog() : regKey3 = Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True) : regKey3.SetValue(TPMapping, Application.StartupPath & "\TPLists\" & type(1)) : Found = True
                            End If
                            ' A source containing ".csv" is registered as given, after Form6 is
                            ' shown. GoTo Registriert skips the rest of the TPLoad.ini scan for that
                            ' source.
                            If ListBox2.Items.Item(i3).Contains(".csv") Then MsgBox("Bitte auswählen wohin die TransponderListe: " + ListBox2.Items(i3) + " gemappt werden soll !") : Form6.ShowDialog() : regKey4 = Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\", True) : regKey4.SetValue(TPMapping, ListBox2.Items(i3)) : Found = True : GoTo Registriert
                        Loop
                    Catch Ex As Exception
                        Dim DDCsh As New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                        DDCsh.WriteLine(Now & ": " & Ex.ToString)
                        DDCsh.Close()
                    End Try
Registriert:
                    ' Closes the reader after each source, whether the scan left through GoTo
                    ' Registriert or through the exception at end of file.
                    X.Close()
                Next

            End If
        End If
        ' The closing text differs only by whether the lists were also loaded for the other tool.
        If CheckBox6.Checked = True Then
            Dim Ab As MsgBoxResult
            Ab = MsgBox("Ihre Vorsortierung wurde erzeugt !" & ControlChars.CrLf & ControlChars.CrLf & "Die erstellte Vorsortierung und die verwendeten Transponderlisten wurde ins Contoso Tool vorgeladen")

            If Ab = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start(Application.StartupPath & "\Help\aftersave.htm")

            End If
        End If
        If CheckBox6.Checked = False Then
            Dim Ab As MsgBoxResult
            Ab = MsgBox("Ihre Vorsortierung wurde erzeugt !")

            If Ab = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start(Application.StartupPath & "\Help\aftersave.htm")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks every subitem of every ListView3 row and compares case-insensitively through ToLower
    ''' on both sides. Any hit sets the shared Found flag; Treffer is returned as created here.
    ''' </summary>
    Public Function Searchitem(ByVal suchwort As String) As List(Of Integer)
        Dim Treffer As New List(Of Integer)

        For Each lvi As ListViewItem In ListView3.Items

            For Each lvsi As ListViewItem.ListViewSubItem In lvi.SubItems
                If lvsi.Text.ToLower.Contains(suchwort.ToLower) Then
                    Found = True
                End If


            Next
        Next
        Return Treffer
    End Function


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Sets the first link's target on each click, then opens it through the shell's default
        ' handler.
        LinkLabel1.Links.Item(0).LinkData = "http://www.contoso.example"
        System.Diagnostics.Process.Start(e.Link.LinkData)
    End Sub


    ''' <summary>
    ''' CheckBox1 and CheckBox3 disable each other while checked. The list is reloaded with LoadTP,
    ''' then the text filter is reapplied by calling TextBox1_TextChanged directly.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


        If CheckBox1.Checked = True Then CheckBox3.Enabled = False
        If CheckBox1.Checked = False Then CheckBox3.Enabled = True
        LoadTP()
        TextBox1_TextChanged(sender, e)

    End Sub

    ''' <summary>
    ''' CheckBox2 and CheckBox5 form the same kind of pair as CheckBox1 and CheckBox3; the reload
    ''' and re-filter follow the same order.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then CheckBox5.Enabled = False
        If CheckBox2.Checked = False Then CheckBox5.Enabled = True

        LoadTP()
        TextBox1_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Overwrites column 0 with consecutive numbers from 1, padded to four digits: index 0 gives
    ''' "0001", index 11 gives "0012", index 999 gives "1000", and index 9999 gives "10000"
    ''' unpadded. The shared DEintrag ends at the row count.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim Antwort As MsgBoxResult = MsgBox("Durch das neu Ordnen der Kanäle, wird die vorhandene Sortierung durch eine neue fortlaufenden Durchnummerierung überschrieben, beginnend ab dem ersten Eintrag ! " & ControlChars.Cr & ControlChars.Cr & "Möchten Sie wirklich fortfahren ?", MsgBoxStyle.YesNo)
        If Antwort = MsgBoxResult.Yes Then

            Dim Nummer As String
            Dim i4 As Integer

            For i4 = 0 To ListView3.Items.Count - 1
                DEintrag = i4 + 1
                Nummer = DEintrag
                Select Case Nummer.Length
                    Case 1
                        Nummer = Nummer.Insert(0, "000")
                    Case 2
                        Nummer = Nummer.Insert(0, "00")
                    Case 3
                        Nummer = Nummer.Insert(0, "0")
                End Select
                ListView3.Items(i4).SubItems.Item(0).Text = Nummer
            Next

        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The context menu opens only when the right-click lands on an item, so empty space shows
    ''' nothing.
    ''' </summary>
    Private Sub ListView3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView3.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim clickedItem As ListViewItem = ListView3.GetItemAt(e.X, e.Y)
            If Not clickedItem Is Nothing Then
                ContextMenuStrip1.Show(ListView3, e.X, e.Y)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The four buttons are enabled only while ListView3 has rows.
    ''' </summary>
    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged
        If ListView3.Items.Count = 0 Then Button2.Enabled = False : Button3.Enabled = False : Button5.Enabled = False : Button12.Enabled = False Else Button2.Enabled = True : Button3.Enabled = True : Button5.Enabled = True : Button12.Enabled = True

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ToolStripStatusLabel2.Text = "Sender in Vorsortierung: " & ListView3.Items.Count


        ' These labels show the current values of FTACounter, RadioCounter and CryptedCounter;
        ' this handler does not change them.
        ToolStripStatusLabel4.Text = "     Free to Air: " & FTACounter
        ToolStripStatusLabel5.Text = "     Radio: " & RadioCounter
        ToolStripStatusLabel6.Text = "     Verschlüsselt : " & CryptedCounter

    End Sub

    ''' <summary>
    ''' Mirror of CheckBox1_CheckedChanged: while CheckBox3 is checked, CheckBox1 is disabled,
    ''' followed by the same reload and re-filter.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then CheckBox1.Enabled = False
        If CheckBox3.Checked = False Then CheckBox1.Enabled = True
        LoadTP()
        TextBox1_TextChanged(sender, e)
    End Sub


End Class
