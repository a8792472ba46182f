' Loads a channel list in CSV form into two list views, filters and colours its rows, removes rows
' already held in the presort list ListView3, and saves the menu options to settings.cfg on
' closing. LoadTP reads the file named by TransponderListeLaden. When the file's first line marks
' a DVBViewer CSV ("Root") or INI ("[Channel") export, DVBViewerCSVConvert or DVBViewerINIConvert
' parses it into one dictionary per channel. DVBViewerSchreiben then writes these dictionaries as
' a twelve-column CSV in the temp folder and points TransponderListeLaden at it, before LoadTP
' goes on to read that file. Exceptions that LoadTP catches are appended with a timestamp to
' DDCGLog.txt in the startup folder.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Channel As String
    ''' <summary>
    ''' True only while LoadTP switches ComboBox3 to sorted, and False again straight after.
    ''' </summary>
    Public KeinLoadTP As Boolean
    ''' <summary>
    ''' Path of the list that LoadTP reads; it must be set before LoadTP runs, and
    ''' DVBViewerSchreiben replaces it with the path of the converted temp file.
    ''' </summary>
    Public TransponderListeLaden As String

    Friend WithEvents ToolStripProgressBar2 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ListView3 As ffListView
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LückenInVorsortierungAutomatischSchließenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents ErweiterteOptionenAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Fills ListView1 and ListView4 with the rows that pass the checkbox and provider filters,
    ''' collects providers into ComboBox3, then removes presorted channels from ListView1 only and
    ''' updates the counters and status labels. Expects the columns
    ''' TP,NAME,FREQ,SR,POL,ONID,TSID,SID,RADIO,ENC,REF,Comment, the layout DVBViewerSchreiben
    ''' writes, with the first line as header.
    ''' </summary>
    Private Sub LoadTP()
        'Load Transponderlist in FileDialog
        Try
            Dim Kopfzeile As String

            Dim MyReader6 As New StreamReader(TransponderListeLaden)

            ' An empty file gives Nothing here; it is read as an empty first line.
            Kopfzeile = MyReader6.ReadLine
            If Kopfzeile Is Nothing Then Kopfzeile = ""
            ' A conversion replaces TransponderListeLaden with the temp CSV path, so everything
            ' below reads the converted file instead of the original.
            If Kopfzeile.StartsWith("Root") Then
                MyReader6.Close()
                DVBViewerCSVConvert(TransponderListeLaden)
            End If
            If Kopfzeile.StartsWith("[Channel") Then
                MyReader6.Close()
                DVBViewerINIConvert(TransponderListeLaden)
            End If
            ' Closing a reader that a branch above already closed has no further effect.
            MyReader6.Close()

        Catch ex As Exception
            Dim MyWriter6 As StreamWriter = New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            MyWriter6.WriteLine(Now & ": " & ex.ToString)
            MyWriter6.Close()
        End Try


        Dim Reader As StreamReader
        Try
            ' The piece count only sizes the progress bar; the rows are read again line by line
            ' with the reader opened below, one bar step per line.
            Dim Inhalt As String = File.ReadAllText(TransponderListeLaden)
            Dim Trennen As Char() = {ControlChars.NewLine}
            Dim Lines As String() = Inhalt.Split(Trennen)
            ZeilenCounter = Lines.Count

            ToolStripProgressBar2.Maximum = ZeilenCounter
            ToolStripProgressBar2.Step = 1
            ToolStripProgressBar2.Value = 0
            ToolStripProgressBar2.Minimum = 0

            Reader = New StreamReader(TransponderListeLaden, System.Text.Encoding.UTF8)
        Catch ex As Exception
            Dim MyWriter6 As StreamWriter = New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            MyWriter6.WriteLine(Now & ": " & ex.ToString)
            MyWriter6.Close()
            Exit Sub
        End Try

        ' Updates are suspended and ListView1 disabled while rows are added; Panel1 is shown
        ' meanwhile and hidden again at the end.
        ListView1.BeginUpdate()
        ListView1.SuspendLayout()
        ListView4.BeginUpdate()
        ListView4.SuspendLayout()
        ListView1.Enabled = False

        Panel1.Visible = True

        ' Counters restart on each load and are raised before the filter checks, so they include
        ' rows the checkboxes or the provider filter later hide.
        FTACounter = 0
        RadioCounter = 0
        CryptedCounter = 0

        ListView1.Items.Clear()
        ListView4.Items.Clear()

        Try
            Dim s As String
            Dim myline() As String

            ' counter is 0 on the header line, which is split and converted like any other line
            ' but never added to a list; its RADIO and ENC text matches neither 0 nor 1.
            Dim counter As Integer = -1
            Do
                counter = counter + 1
                s = Reader.ReadLine
                If s Is Nothing Then Exit Do
                ' Field indexes follow the header: 1 name, 2 frequency, 5 ONID, 6 TSID, 7 SID, 8
                ' radio, 9 encrypted, 11 comment.
                myline = s.Split(",")

                ' A quoted name containing one comma is split into two pieces. This joins pieces 1
                ' and 2 without the comma and shifts fields 3..12 down one. Example: "ARD, Das
                ' Erste" becomes "ARD Das Erste" once the quotes are stripped below.
                If Not myline(1).EndsWith(ControlChars.Quote) Then
                    ' The shift reads myline(12), so it needs a line that split into at least 13
                    ' pieces; otherwise the exception ends the read loop through the outer Catch.
                    myline(1) = myline(1) & myline(2)
                    myline(2) = myline(3)
                    myline(3) = myline(4)
                    myline(4) = myline(5)
                    myline(5) = myline(6)
                    myline(6) = myline(7)
                    myline(7) = myline(8)
                    myline(8) = myline(9)
                    myline(9) = myline(10)
                    myline(10) = myline(11)
                    myline(11) = myline(12)
                End If

                Dim length As Integer
                ' Drops the first and last character, the quotes around the name: "News" becomes
                ' News.
                myline(1) = myline(1).Remove(0, 1)
                length = myline(1).Length
                length -= 1
                myline(1) = myline(1).Remove(length)


                ' The comment loses its first and last characters only when it contains a quote.
                If myline(11).Contains(ControlChars.Quote) Then
                    myline(11) = myline(11).Remove(0, 1)
                    length = myline(11).Length
                    length -= 1
                    myline(11) = myline(11).Remove(length)
                End If


                ' Radio and encrypted flags become Ja/Nein text, which the filters, the colours
                ' and the presort comparison below all match against.
                If myline(8) = "0" Then myline(8) = "Nein"
                If myline(8) = "1" Then
                    myline(8) = "Ja"
                    RadioCounter = RadioCounter + 1
                End If
                If myline(9) = "0" Then
                    myline(9) = "Nein"
                    FTACounter = FTACounter + 1
                End If
                If myline(9) = "1" Then
                    myline(9) = "Ja"
                    CryptedCounter = CryptedCounter + 1
                End If

                If Not counter = 0 Then
                    Dim line As ListViewItem

                    ' CheckBox1 hides radio rows, CheckBox3 non-radio rows, CheckBox2 encrypted
                    ' rows and CheckBox5 free rows; a hidden row jumps straight to the progress
                    ' step, and checking both boxes of a pair hides every row.
                    If CheckBox1.Checked = True Then
                        If myline(8) = "Ja" Then
                            GoTo jump
                        End If
                    End If
                    If CheckBox3.Checked = True Then
                        If myline(8) = "Nein" Then
                            GoTo jump
                        End If
                    End If
                    If CheckBox2.Checked = True Then
                        If myline(9) = "Ja" Then
                            GoTo jump
                        End If
                    End If
                    If CheckBox5.Checked = True Then
                        If myline(9) = "Nein" Then
                            GoTo jump
                        End If
                    End If

                    Try
                        ' ComboBox3 collects each distinct comment value once, and only while no
                        ' provider filter is set; a failure is logged and the row still goes on.
                        If ProviderOverComment = "" Then
                            If ComboBox3.Items.Contains(myline(11)) = False Then
                                ComboBox3.Items.Add(myline(11))
                            End If
                        End If
                    Catch ex As Exception
                        Dim MyWriter6 As StreamWriter = New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                        MyWriter6.WriteLine(Now & ": " & ex.ToString)
                        MyWriter6.Close()
                    End Try


                    ' With a provider filter set, only rows whose comment equals it are added;
                    ' when it is empty, every row passing the checkboxes is added.
                    If ProviderOverComment = myline(11) Or ProviderOverComment = "" Then


                        ' Column order in both views is name, radio, frequency, ONID, TSID, SID,
                        ' encrypted, comment; the presort pass reads ListView1 by these positions.
                        line = ListView1.Items.Add(myline(1))
                        line.SubItems.Add(myline(8))
                        line.SubItems.Add(myline(2))
                        line.SubItems.Add(myline(5))
                        line.SubItems.Add(myline(6))
                        line.SubItems.Add(myline(7))
                        line.SubItems.Add(myline(9))
                        line.SubItems.Add(myline(11))

                        ' With CheckBox4 checked, each radio/encrypted combination gets its own
                        ' colour: radio free blue, TV encrypted red, TV free green, radio
                        ' encrypted dark goldenrod.
                        If CheckBox4.Checked = True And myline(8) = "Ja" And myline(9) = "Nein" Then
                            line.ForeColor = Color.Blue
                        End If
                        If CheckBox4.Checked = True And myline(8) = "Nein" And myline(9) = "Ja" Then
                            line.ForeColor = Color.Red
                        End If
                        If CheckBox4.Checked = True And myline(8) = "Nein" And myline(9) = "Nein" Then
                            line.ForeColor = Color.Green
                        End If
                        If CheckBox4.Checked = True And myline(8) = "Ja" And myline(9) = "Ja" Then
                            line.ForeColor = Color.DarkGoldenrod
                        End If

                        line = Nothing

                        Dim line2 As ListViewItem
                        ' ListView4 gets the same rows, but the presort pass never touches it, so
                        ' its count is the full filtered list while ListView1 loses the presorted
                        ' channels.
                        line2 = ListView4.Items.Add(myline(1))
                        line2.SubItems.Add(myline(8))
                        line2.SubItems.Add(myline(2))
                        line2.SubItems.Add(myline(5))
                        line2.SubItems.Add(myline(6))
                        line2.SubItems.Add(myline(7))
                        line2.SubItems.Add(myline(9))
                        line2.SubItems.Add(myline(11))
                        line2 = Nothing
                    End If
                End If
jump:
                ToolStripProgressBar2.PerformStep()
            Loop Until s Is Nothing
        Catch ex As Exception
            ' Execution continues to the presort pass with whatever rows were loaded.
            Dim MyWriter6 As StreamWriter = New StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            MyWriter6.WriteLine(Now & ": " & ex.ToString)
            MyWriter6.Close()
            Reader.Close()
            ListView1.ResumeLayout()
            ListView1.EndUpdate()
        End Try

        Reader.Close()
        ToolStripProgressBar2.Value = 0

        Dim KanalvorlageQuelle As String
        Dim KanalvorlageName As String
        Dim KanalvorlageFrequenz As String
        Dim KanalvorlageRadio As String
        Dim KanalvorlageTSID As String
        Dim KanalvorlageONID As String
        Dim KanalvorlageSID As String
        ' For each presort row, the first ListView1 row with the same name, radio flag, ONID, TSID
        ' and SID and a frequency equal to the template's or one away is removed. Example: a
        ' template at 11836 matches a row at 11835, 11836 or 11837. Exit For stops after that one
        ' removal, so the shifted indexes are never used.
        For b = 0 To ListView3.Items.Count - 1
            KanalvorlageName = ListView3.Items.Item(b).SubItems(1).Text
            KanalvorlageRadio = ListView3.Items.Item(b).SubItems(3).Text
            KanalvorlageFrequenz = ListView3.Items.Item(b).SubItems(4).Text
            KanalvorlageONID = ListView3.Items.Item(b).SubItems(5).Text
            KanalvorlageTSID = ListView3.Items.Item(b).SubItems(6).Text
            KanalvorlageSID = ListView3.Items.Item(b).SubItems(7).Text
            KanalvorlageQuelle = ListView3.Items.Item(b).SubItems(9).Text


            For a = 0 To ListView1.Items.Count - 1
                Dim FrequenzPlusEins, FrequenzMinusEins As Integer
                ' The template's frequency text must parse as a number here; CInt rounds the
                ' result to a whole number.
                FrequenzPlusEins = CInt(CDbl(KanalvorlageFrequenz) + 1)
                FrequenzMinusEins = CInt(CDbl(KanalvorlageFrequenz) - 1)
                If ListView1.Items.Item(a).SubItems(0).Text = KanalvorlageName Then
                    If ListView1.Items.Item(a).SubItems(0).Text = KanalvorlageName And ListView1.Items.Item(a).SubItems(1).Text = KanalvorlageRadio And ListView1.Items.Item(a).SubItems(3).Text = KanalvorlageONID And ListView1.Items.Item(a).SubItems(4).Text = KanalvorlageTSID And ListView1.Items.Item(a).SubItems(2).Text = KanalvorlageFrequenz And ListView1.Items.Item(a).SubItems(5).Text = KanalvorlageSID Then
                        ListView1.Items.Item(a).Remove()
                        Exit For
                    End If
                    ' Comparing the text with an Integer converts the text to a number, so "11837"
                    ' equals a FrequenzPlusEins of 11837.
                    If ListView1.Items.Item(a).SubItems(0).Text = KanalvorlageName And ListView1.Items.Item(a).SubItems(1).Text = KanalvorlageRadio And ListView1.Items.Item(a).SubItems(3).Text = KanalvorlageONID And ListView1.Items.Item(a).SubItems(4).Text = KanalvorlageTSID And ListView1.Items.Item(a).SubItems(2).Text = FrequenzPlusEins And ListView1.Items.Item(a).SubItems(5).Text = KanalvorlageSID Then
                        ListView1.Items.Item(a).Remove()
                        Exit For
                    End If
                    If ListView1.Items.Item(a).SubItems(0).Text = KanalvorlageName And ListView1.Items.Item(a).SubItems(1).Text = KanalvorlageRadio And ListView1.Items.Item(a).SubItems(3).Text = KanalvorlageONID And ListView1.Items.Item(a).SubItems(4).Text = KanalvorlageTSID And ListView1.Items.Item(a).SubItems(2).Text = FrequenzMinusEins And ListView1.Items.Item(a).SubItems(5).Text = KanalvorlageSID Then
                        ListView1.Items.Item(a).Remove()
                        Exit For
                    End If
                End If
            Next

        Next


        ' KeinLoadTP is True only for this re-sort of ComboBox3.
        KeinLoadTP = True
        ComboBox3.Sorted = True
        KeinLoadTP = False

        ' Sorting is switched on only after all rows are in, so each list is sorted once rather
        ' than on every insert.
        ListView1.Sorting = Windows.Forms.SortOrder.Ascending

        ListView1.ResumeLayout()
        ListView1.EndUpdate()

        ListView4.ResumeLayout()
        ListView4.EndUpdate()

        ListView4.Sorting = Windows.Forms.SortOrder.Ascending

        ListView1.Enabled = True
        Panel1.Visible = False

        ' The first label counts ListView4, which presort removal leaves untouched; the free,
        ' radio and encrypted totals also include filtered-out rows.
        ToolStripStatusLabel1.Text = "Sender in Transponderliste: " & ListView4.Items.Count
        ToolStripStatusLabel2.Text = "Sender in Vorsortierung: " & ListView3.Items.Count
        ToolStripStatusLabel4.Text = "     Free to Air: " & FTACounter
        ToolStripStatusLabel5.Text = "     Radio: " & RadioCounter
        ToolStripStatusLabel6.Text = "     Verschlüsselt : " & CryptedCounter
    End Sub

    ''' <summary>
    ''' settings.cfg is deleted and rewritten on every close attempt, one Key=True/False line per
    ''' menu option. This runs before the Commerce check, so the file is written even when the close
    ''' is cancelled.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        File.Delete(Application.StartupPath & "\settings.cfg")
        Dim MyWriter As StreamWriter = New StreamWriter(Application.StartupPath & "\settings.cfg")

        If BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.CheckState = CheckState.Checked Then
            MyWriter.WriteLine("TPUpdate=True")
        Else
            MyWriter.WriteLine("TPUpdate=False")
        End If

        If LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked Then
            MyWriter.WriteLine("EmptySlots=True")
        Else
            MyWriter.WriteLine("EmptySlots=False")
        End If

        If VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.CheckState = CheckState.Checked Then
            MyWriter.WriteLine("EncryptedChannels=True")
        Else
            MyWriter.WriteLine("EncryptedChannels=False")
        End If

        If ErweiterteOptionenAnzeigenToolStripMenuItem.CheckState = CheckState.Checked Then
            MyWriter.WriteLine("AdvancedOptions=True")
        Else
            MyWriter.WriteLine("AdvancedOptions=False")
        End If

        MyWriter.Close()

        ' With Commerce set, the close is cancelled, this form is only hidden, and Form7 is shown
        ' instead.
        If Commerce = True Then
            e.Cancel = True
            Me.Visible = False
            Form7.Show()
        End If

    End Sub

    ''' <summary>
    ''' Pressing K makes Button14 visible; nothing here hides it again.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.K Then
            Button14.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reads a DVBViewer CSV channel list. The first line names the columns, separated by "," or
    ''' ";"; they are taken by name without regard to case.
    ''' </summary>
    Private Sub DVBViewerCSVConvert(ByVal Datei As String)
        ' Each data row becomes a case-insensitive dictionary from column name to trimmed field. A
        ' row shorter than the header yields only the fields it has, a longer row drops the
        ' extras, and a repeated column name keeps the later value.
        Dim Kanaele As New List(Of Dictionary(Of String, String))
        Using Parser As New FileIO.TextFieldParser(Datei, System.Text.Encoding.UTF8)
            ' The delimiter is whichever character splits the header into more pieces, with a tie
            ' giving ",". "Root;Name;SID" gives three pieces on ";" and one on ",", so ";" is
            ' used. LoadTP calls this only after reading a header that starts with "Root", so
            ' First finds a line.
            Dim Kopf As String = File.ReadLines(Datei).First
            Parser.SetDelimiters(If(Kopf.Split(";"c).Length > Kopf.Split(","c).Length, ";", ","))
            Parser.HasFieldsEnclosedInQuotes = True
            ' The first ReadFields consumes the header line as the column names.
            Dim Spalten() As String = Parser.ReadFields
            Do Until Parser.EndOfData
                Dim Felder() As String = Parser.ReadFields
                Dim Kanal As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For s As Integer = 0 To Math.Min(Spalten.Length, Felder.Length) - 1
                    Kanal(Spalten(s).Trim) = Felder(s).Trim
                Next
                Kanaele.Add(Kanal)
            Loop
        End Using
        DVBViewerSchreiben(Datei, Kanaele)
    End Sub

    ''' <summary>
    ''' Reads a DVBViewer INI channel export: each [ChannelN] section is one channel, its keys named
    ''' like the CSV columns.
    ''' </summary>
    Private Sub DVBViewerINIConvert(ByVal Datei As String)
        Dim Kanaele As New List(Of Dictionary(Of String, String))
        Dim Kanal As Dictionary(Of String, String) = Nothing
        ' A line starting with "[" ends the current section, and only [Channel...] sections open a
        ' new dictionary, so keys before the first section or inside other sections are dropped.
        For Each Zeile As String In File.ReadAllLines(Datei, System.Text.Encoding.UTF8)
            Zeile = Zeile.Trim
            If Zeile.StartsWith("[") Then
                Kanal = Nothing
                If Zeile.StartsWith("[Channel", StringComparison.OrdinalIgnoreCase) Then
                    Kanal = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    Kanaele.Add(Kanal)
                End If
            ElseIf Kanal IsNot Nothing And Zeile.Contains("=") Then
                ' Splits at the first "=" only, so a value may itself contain "="; a repeated key
                ' keeps its later value.
                Dim Teil() As String = Zeile.Split(New Char() {"="c}, 2)
                Kanal(Teil(0).Trim) = Teil(1).Trim
            End If
        Next
        DVBViewerSchreiben(Datei, Kanaele)
    End Sub

    ''' <summary>
    ''' Writes the channels as the program's own transponder CSV into the temp folder and points
    ''' TransponderListeLaden at it. Channels without a name or SID are left out; TP counts each
    ''' distinct pair of frequency and polarity.
    ''' </summary>
    Private Sub DVBViewerSchreiben(ByVal Datei As String, ByVal Kanaele As List(Of Dictionary(Of String, String)))
        ' Wert returns the value of the first listed key that is present and not empty, else "",
        ' so alternative names such as SID and ServiceID are tried in order.
        Dim Wert = Function(Kanal As Dictionary(Of String, String), Namen() As String) As String
                       For Each Name As String In Namen
                           If Kanal.ContainsKey(Name) AndAlso Kanal(Name) <> "" Then Return Kanal(Name)
                       Next
                       Return ""
                   End Function
        ' The output goes to the temp folder, named after the input file, overwritten each time
        ' and written as UTF-8 without a byte order mark; LoadTP later reads it as UTF-8.
        Dim Ziel As String = Path.Combine(Path.GetTempPath, Path.GetFileNameWithoutExtension(Datei) & "_DVBViewer.csv")
        Dim Transponder As New List(Of String)
        Using Writer As New StreamWriter(Ziel, False, New System.Text.UTF8Encoding(False))
            ' The header and column order match the field indexes LoadTP reads.
            Writer.WriteLine("""TP"",""NAME"",""FREQ"",""SR"",""POL"",""ONID"",""TSID"",""SID"",""RADIO"",""ENC"",""REF"",""Comment""")
            For Each Kanal In Kanaele
                Dim Name As String = Wert(Kanal, {"Name"})
                Dim SID As String = Wert(Kanal, {"SID", "ServiceID"})
                ' A channel without a name or SID is skipped before its frequency and polarity can
                ' add a transponder.
                If Name = "" Or SID = "" Then Continue For
                Dim Frequenz As String = Wert(Kanal, {"Frequency"})
                Dim Polaritaet As String = Wert(Kanal, {"Polarity"})
                ' TP is the 1-based position of the frequency|polarity pair in order of first
                ' appearance: channels at 11836|H, 12188|V and 11836|H get TP 1, 2 and 1.
                If Not Transponder.Contains(Frequenz & "|" & Polaritaet) Then Transponder.Add(Frequenz & "|" & Polaritaet)
                Dim Radio As String = Wert(Kanal, {"Radio"})
                ' Without a Radio key, a channel counts as radio only when VPID is "0"; a missing
                ' VPID gives "", so the channel is written as not radio.
                If Not Kanal.ContainsKey("Radio") Then Radio = If(Wert(Kanal, {"VPID"}) = "0", "1", "0")
                Dim Verschluesselt As String = Wert(Kanal, {"Encrypted", "Scrambled"})
                ' Only TP, name and comment are quoted. Empty radio and encrypted values are
                ' written as 0, REF is always 0, and the comment comes from Provider, or Root when
                ' Provider is empty.
                Writer.WriteLine("""" & (Transponder.IndexOf(Frequenz & "|" & Polaritaet) + 1) & """,""" & Name & """," & Frequenz & "," & _
                    Wert(Kanal, {"Symbolrate"}) & "," & Polaritaet & "," & Wert(Kanal, {"NetworkID", "ONID"}) & "," & _
                    Wert(Kanal, {"TransportStreamID", "TSID"}) & "," & SID & "," & If(Radio = "", "0", Radio) & "," & _
                    If(Verschluesselt = "", "0", Verschluesselt) & ",0,""" & Wert(Kanal, {"Provider", "Root"}) & """")
            Next
        End Using
        ' LoadTP goes on to read this path once the converter returns.
        TransponderListeLaden = Ziel
    End Sub
End Class
