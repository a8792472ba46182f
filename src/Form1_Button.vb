' Edits and fills the channel list ListView3. KanalBearbeitenToolStripMenuItem_Click copies the
' selected row's number and name into TextBox2 and TextBox3 and locks the list. Button4_Click_1
' then writes the edit back, and when another row already holds the number, a dialog chooses
' between swapping, grouping, moving or cancelling. Button6_Click leaves edit mode without writing
' anything. Hinzufuegen copies stations selected in ListView1 into ListView3, looking each one up
' in the transponder file and numbering it, or fills only the Proof fields. Both dialogs return
' their choice through the form field MBD, and errors are appended with a timestamp to DDCGLog.txt
' in the application folder.
Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source name written into the provider column in place of ComboBox1's text when Label15 reads
    ''' "True".
    ''' </summary>
    Public FremdListe As Object
    ''' <summary>
    ''' Number text of the row next to the selected one, read again on every step of the move loops
    ''' in Button4_Click_1.
    ''' </summary>
    Public NachbarKanal As String
    ''' <summary>
    ''' Index of that neighbour row: the row below the selection when moving to a higher number, the
    ''' row above when moving to a lower one.
    ''' </summary>
    Public NachbarIndex As Integer

    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' Writes TextBox2's number and TextBox3's name back into the selected ListView3 row. Most
    ''' paths then leave edit mode: the text boxes and buttons are disabled, the list is enabled
    ''' again and the prompts are hidden. A rename equal to the station name is cleared so that
    ''' column 2 holds only real renames.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Einfügen
        DEintrag = TextBox2.Text
        ' The length is taken before padding, so at most one of the three checks matches: "7"
        ' becomes "0007" and "42" becomes "0042", while four or more digits stay as typed. With
        ' four digits on both sides, the text comparisons below follow numeric order.
        Dim EntryLength As Integer = DEintrag.Length
        If EntryLength = 1 Then
            DEintrag = "000" + DEintrag
        End If
        If EntryLength = 2 Then
            DEintrag = "00" + DEintrag
        End If
        If EntryLength = 3 Then
            DEintrag = "0" + DEintrag
        End If
        ' Edit mode is entered only with a selection and keeps ListView3 disabled, so
        ' SelectedItems(0) is expected to exist here. OriginalNumber is what a swap hands to the
        ' row that held the new number.
        Dim ListenIndex As Integer = ListView3.SelectedItems(0).Index
        Dim OriginalNumber As String = ListView3.SelectedItems(0).Text
        ' Searches for a row that already holds the new number. The first such row decides the
        ' path, and each handled choice leaves the method.
        For i As Integer = 0 To (ListView3.Items.Count() - 1)
            ' An unchanged number needs no conflict handling, so only the name is saved. The test
            ' does not depend on i, so it fires on the first pass.
            If DEintrag = ListView3.SelectedItems(0).Text Then
                GoTo Speichern
            End If
            If ListView3.Items(i).SubItems(0).Text = DEintrag Then
                ' The user's choice is read from MBD after the dialog closes. A value not handled
                ' below lets the loop go on.
                MsgBoxBialog.ShowDialog()
                If MBD = "Tauschen" Then
                    Try
                        ' A row that shares its number with the row above is part of a group and
                        ' is not swapped. The user can instead join the edited row to the group
                        ' (Speichern) or keep it unchanged (Ende). For row 0, i - 1 is -1 and
                        ' Items throws; the catch only logs the error, so the check against the
                        ' row below still runs.
                        If ListView3.Items(i).SubItems(0).Text = ListView3.Items(i - 1).SubItems(0).Text Then
                            If MsgBox("Die zu tauschende Kanalnummer ist eine Gruppe und kann deswegen nicht getauscht werden ! Möchten Sie den Kanal jetzt zur Gruppe " + ListView3.Items(i).SubItems(0).Text + " Hinzufügen ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                GoTo Speichern
                            Else
                                GoTo Ende
                            End If
                        End If
                    Catch ex As Exception
                        ' Each log entry opens the file in append mode, writes the current time
                        ' and the exception, and closes the file again.
                        Dim DDCGlog As New IO.StreamWriter(Application.StartupPath + "\DDCGLog.txt", True)
                        DDCGlog.WriteLine(Now + ": " + ex.ToString)
                        DDCGlog.Close()
                    End Try
                    Try
                        ' The same group check against the row below. For the last row, i + 1 is
                        ' past the end and the exception is only logged.
                        If ListView3.Items(i).SubItems(0).Text = ListView3.Items(i + 1).SubItems(0).Text Then
                            If MsgBox("Die zu tauschende Kanalnummer ist eine Gruppe und kann deswegen nicht getauscht werden ! Möchten Sie den Kanal jetzt zur Gruppe " + ListView3.Items(i).SubItems(0).Text + " Hinzufügen ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                GoTo Speichern
                            Else
                                GoTo Ende
                            End If
                        End If
                    Catch ex As Exception
                        Dim DDCGlog As New IO.StreamWriter(Application.StartupPath + "\DDCGLog.txt", True)
                        DDCGlog.WriteLine(Now + ": " + ex.ToString)
                        DDCGlog.Close()
                    End Try
                    ' Swap: the row holding the new number takes the old one, and the edited row
                    ' takes the new number and the rename.
                    ListView3.Items(i).SubItems(0).Text = OriginalNumber
                    ListView3.Items(ListenIndex).SubItems(0).Text = DEintrag
                    ListView3.Items(ListenIndex).SubItems(2).Text = TextBox3.Text
                    ' Switching Sorting to None and back to Ascending makes the list sort again,
                    ' so swapped or renumbered rows move to their new places.
                    ListView3.Sorting = SortOrder.None
                    ListView3.Sorting = SortOrder.Ascending
                    TextBox2.Enabled = False
                    TextBox3.Enabled = False
                    ListView3.Enabled = True
                    ListView3.ForeColor = Color.Black
                    Button4.Enabled = False
                    Button6.Enabled = False
                    Label1.Visible = False
                    Label3.Visible = False
                    Label2.Visible = False
                    Label4.Visible = False
                    ListView3.Select()
                    ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
                    ListView3.SelectedItems(0).EnsureVisible()
                    ' A rename identical to the station name in SubItems(1) is dropped.
                    If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
                        ListView3.SelectedItems(0).SubItems(2).Text = ""
                    End If
                    Button4.Enabled = False

                    Exit Sub
                ElseIf MBD = "Gruppieren" Then
                    ' Grouping leaves the other row untouched, so both rows now carry the same
                    ' number.
                    ListView3.Items(ListenIndex).SubItems(0).Text = DEintrag
                    ListView3.Items(ListenIndex).SubItems(2).Text = TextBox3.Text
                    ListView3.Sorting = SortOrder.None
                    ListView3.Sorting = SortOrder.Ascending
                    TextBox2.Enabled = False
                    TextBox3.Enabled = False
                    ListView3.Enabled = True
                    ListView3.ForeColor = Color.Black
                    Button4.Enabled = False
                    Button6.Enabled = False
                    Label1.Visible = False
                    Label3.Visible = False
                    Label2.Visible = False
                    Label4.Visible = False
                    ListView3.Select()
                    ListView3.SelectedItems(0).EnsureVisible()
                    ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
                    If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
                        ListView3.SelectedItems(0).SubItems(2).Text = ""
                    End If
                    Button4.Enabled = False
                    Exit Sub
                ElseIf MBD = "Abbrechen" Then
                    ' Cancelling keeps edit mode on with TextBox2 still enabled, so another number
                    ' can be typed.
                    ListView3.Select()
                    ListView3.SelectedItems(0).EnsureVisible()
                    Exit Sub
                ElseIf MBD = "Verschieben" Then

                    ' Move: the edited row walks one step at a time towards the target number. The
                    ' direction comes from a text comparison, which matches numeric order only for
                    ' numbers of equal width.
                    ListView3.SuspendLayout()
                    If ListView3.SelectedItems(0).Text < DEintrag Then
                        Dim Zielnummer As String = DEintrag
                        Do
                            ' Each step looks at the row below. If it holds the next number,
                            ' Kanalrunter2 takes the step; otherwise the edited number is raised
                            ' by one, passed to NullGen2 and written back. The loop ends only when
                            ' the row's text equals Zielnummer character for character.
                            NachbarIndex = ListView3.SelectedItems(0).Index + 1
                            NachbarKanal = ListView3.Items(NachbarIndex).Text
                            Channel = ListView3.SelectedItems(0).Text
                            If NachbarKanal = Channel + 1 Then
                                Kanalrunter2()
                            Else
                                Channel = Channel + 1
                                NullGen2(Channel)
                                ListView3.SelectedItems(0).Text = Channel
                            End If
                        Loop Until ListView3.SelectedItems(0).Text = Zielnummer
                        ListView3.ResumeLayout()
                        ListView3.EndUpdate()
                        TextBox2.Enabled = False
                        TextBox3.Enabled = False
                        ListView3.Enabled = True
                        ListView3.ForeColor = Color.Black
                        Button4.Enabled = False
                        Button6.Enabled = False
                        Label1.Visible = False
                        Label3.Visible = False
                        Label2.Visible = False
                        Label4.Visible = False
                        ListView3.Select()
                        ListView3.SelectedItems(0).EnsureVisible()
                        ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
                        If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
                            ListView3.SelectedItems(0).SubItems(2).Text = ""
                        End If
                        Button4.Enabled = False

                        Exit Sub
                    ElseIf ListView3.SelectedItems(0).Text > DEintrag Then
                        Dim Zielnummer As String = DEintrag
                        Do
                            ' Mirror of the upward move: the row above is checked for the number
                            ' one lower, and Kanalrauf4 takes the step in that case.
                            NachbarIndex = ListView3.SelectedItems(0).Index - 1
                            NachbarKanal = ListView3.Items(NachbarIndex).Text
                            Channel = ListView3.SelectedItems(0).Text
                            If NachbarKanal = Channel - 1 Then
                                Kanalrauf4()
                            Else
                                Channel = Channel - 1
                                NullGen2(Channel)
                                ListView3.SelectedItems(0).Text = Channel
                            End If
                        Loop Until ListView3.SelectedItems(0).Text = Zielnummer
                        ListView3.ResumeLayout()
                        ListView3.EndUpdate()
                        TextBox2.Enabled = False
                        TextBox3.Enabled = False
                        ListView3.Enabled = True
                        ListView3.ForeColor = Color.Black
                        Button4.Enabled = False
                        Button6.Enabled = False
                        Label1.Visible = False
                        Label3.Visible = False
                        Label2.Visible = False
                        Label4.Visible = False
                        ListView3.Select()
                        ListView3.SelectedItems(0).EnsureVisible()
                        ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
                        If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
                            ListView3.SelectedItems(0).SubItems(2).Text = ""
                        End If
                        Button4.Enabled = False

                        Exit Sub
                    End If
                End If
            End If
        Next
        ' Reached when no other row holds the new number. A second dialog offers "Move", "Insert"
        ' or "Abbrechen", again through MBD.
        MsgBoxBialog2.ShowDialog()
        If MBD = "Move" Then 'Verschieben
            ListView3.SuspendLayout()
            If ListView3.SelectedItems(0).Text < DEintrag Then
                Dim Zielnummer As String = DEintrag
                Do
                    NachbarIndex = ListView3.SelectedItems(0).Index + 1
                    ' On the last row there is no row below. Items throws, NachbarKanal becomes
                    ' Nothing, and the move ends at once by writing the target number.
                    Try
                        NachbarKanal = ListView3.Items(NachbarIndex).Text

                    Catch ex As Exception
                        Dim DDCGlog As New IO.StreamWriter(Application.StartupPath + "\DDCGLog.txt", True)
                        DDCGlog.WriteLine(Now + ": " + ex.ToString)
                        DDCGlog.Close()
                        NachbarKanal = Nothing
                    End Try
                    ' In VB, a string compared to Nothing with = is also true when the string is
                    ' empty, so an empty neighbour number ends the move in the same way.
                    If NachbarKanal = Nothing Then
                        ListView3.SelectedItems(0).Text = Zielnummer
                        ListView3.ResumeLayout()
                        ListView3.EndUpdate()
                        TextBox2.Enabled = False
                        TextBox3.Enabled = False
                        ListView3.Enabled = True
                        ListView3.ForeColor = Color.Black
                        Button4.Enabled = False
                        Button6.Enabled = False
                        Label1.Visible = False
                        Label3.Visible = False
                        Label2.Visible = False
                        Label4.Visible = False
                        ListView3.Select()
                        ListView3.SelectedItems(0).EnsureVisible()
                        ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
                        If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
                            ListView3.SelectedItems(0).SubItems(2).Text = ""
                        End If
                        Button4.Enabled = False

                        Exit Sub
                    End If

                    Channel = ListView3.SelectedItems(0).Text
                    ' A next row with the same number belongs to a group, so it is handed to
                    ' Kanalrunter2 just like the next number.
                    If NachbarKanal = Channel + 1 Or NachbarKanal = Channel Then
                        Kanalrunter2()
                    Else
                        ' Otherwise the row jumps to just below the next number, or to the target
                        ' if that comes first: with the selected row at 0005 and the next at 0009,
                        ' it becomes 8.
                        Channel = Math.Min(NachbarKanal - 1, CInt(Zielnummer))
                        NullGen2(Channel)
                        ListView3.SelectedItems(0).Text = Channel
                    End If
                Loop Until ListView3.SelectedItems(0).Text = Zielnummer
                ListView3.EndUpdate()
                ListView3.ResumeLayout()
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                ListView3.Enabled = True
                ListView3.ForeColor = Color.Black
                Button4.Enabled = False
                Button6.Enabled = False
                Label1.Visible = False
                Label3.Visible = False
                Label2.Visible = False
                Label4.Visible = False
                ListView3.Select()
                ListView3.SelectedItems(0).EnsureVisible()
                ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
                If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
                    ListView3.SelectedItems(0).SubItems(2).Text = ""
                End If
                Button4.Enabled = False

                Exit Sub

            ElseIf ListView3.SelectedItems(0).Text > DEintrag Then
                Dim Zielnummer As String = DEintrag
                Do
                    NachbarIndex = ListView3.SelectedItems(0).Index - 1
                    ' The first row has no row above; it only counts down.
                    If NachbarIndex >= 0 Then NachbarKanal = ListView3.Items(NachbarIndex).Text
                    Channel = ListView3.SelectedItems(0).Text
                    If NachbarIndex >= 0 AndAlso NachbarKanal = Channel - 1 Then
                        Kanalrauf4()
                    Else
                        Channel = Channel - 1
                        NullGen2(Channel)
                        ListView3.SelectedItems(0).Text = Channel
                    End If
                Loop Until ListView3.SelectedItems(0).Text = Zielnummer
                ListView3.EndUpdate()
                ListView3.ResumeLayout()
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                ListView3.Enabled = True
                ListView3.ForeColor = Color.Black
                Button4.Enabled = False
                Button6.Enabled = False
                Label1.Visible = False
                Label3.Visible = False
                Label2.Visible = False
                Label4.Visible = False
                ListView3.EndUpdate()
                ListView3.Select()
                ListView3.SelectedItems(0).EnsureVisible()
                ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
                If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
                    ListView3.SelectedItems(0).SubItems(2).Text = ""
                End If
                Button4.Enabled = False

                Exit Sub
            End If
        End If

        ' Insert has no handling of its own and falls through to Speichern, as does any other
        ' unhandled value.
        If MBD = "Insert" Then
        End If
        ' Cancelling from the second dialog also leaves edit mode on.
        If MBD = "Abbrechen" Then
            Exit Sub
        End If
        'Hier speichern und alles aktualisieren
Speichern:
        ' Speichern writes the new number and the rename. Jumping to Ende skips these two lines,
        ' so answering No to the group question keeps the row as it was but still re-sorts the
        ' list and leaves edit mode.
        ListView3.SelectedItems(0).Text = DEintrag
        ListView3.SelectedItems(0).SubItems(2).Text = TextBox3.Text
Ende:
        ListView3.Sorting = SortOrder.None
        ListView3.Sorting = SortOrder.Ascending
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        ListView3.Enabled = True
        ListView3.ForeColor = Color.Black
        Button6.Enabled = False
        Label1.Visible = False
        Label3.Visible = False
        ListView3.Select()
        ListView3.SelectedItems(0).EnsureVisible()
        If TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text Then
            ListView3.SelectedItems(0).SubItems(2).Text = ""
        End If
        Button4.Enabled = False

    End Sub

    ''' <summary>
    ''' Leaves edit mode without writing anything back. The row keeps its number and rename, and
    ''' TextBox2 and TextBox3 keep their text until the next edit fills them.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'Abbruch Einfügen
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        ListView3.Enabled = True
        ListView3.ForeColor = Color.Black
        Button4.Enabled = False
        Button6.Enabled = False
        Label1.Visible = False
        Label3.Visible = False
        Label2.Visible = False
        Label4.Visible = False
    End Sub

    ''' <summary>
    ''' Enters edit mode for the selected channel, the reverse of Button6_Click. TextBox3 gets the
    ''' rename, or the station name when there is none.
    ''' </summary>
    Private Sub KanalBearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KanalBearbeitenToolStripMenuItem.Click
        ' Without a selection, edit mode is not entered; Button4_Click_1 relies on this for its
        ' SelectedItems(0) reads.
        If ListView3.SelectedItems.Count = 0 Then Exit Sub
        TextBox2.Text = ListView3.SelectedItems(0).SubItems(0).Text
        If ListView3.SelectedItems(0).SubItems(2).Text = "" Then
            TextBox3.Text = ListView3.SelectedItems(0).SubItems(1).Text
        Else
            TextBox3.Text = ListView3.SelectedItems(0).SubItems(2).Text
        End If
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        ' The list stays disabled while editing, so the selection cannot change before Button4 or
        ' Button6 is pressed.
        ListView3.Enabled = False
        Button4.Enabled = True
        Button6.Enabled = True
        Label1.Visible = True
        Label3.Visible = True
        Label2.Visible = True
        Label4.Visible = True
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Adds the stations selected in ListView1 to ListView3, taking their details from the
    ''' transponder file. ChannelSet = "False" picks a number by the radio buttons, otherwise that
    ''' number is used. If ChannelSetFromProof is not "False", the first match only fills the Proof
    ''' fields and no row is added.
    ''' </summary>
    Public Sub Hinzufuegen(Optional ByVal ChannelSet As String = "False", Optional ByVal ChannelSetFromProof As String = "False")
        ' Index is the row position used after the loop to pick the row to select. It is set by
        ' the last free-number hit or by the radio-button branches.
        Dim Index As Integer
        ' This local hides the form field Channel.
        Dim Channel As String
        ' Nummer is an Object that starts as Nothing, so its first += 1 yields 1 through late
        ' binding.
        Dim Nummer As Object
        Dim TransInfoLoad As StreamReader
        ' RadioButton1 and RadioButton2 read the last row, which an empty list lacks, so an empty
        ' list is switched to the free-number mode.
        If ListView3.Items.Count() = 0 Then
            RadioButton3.Checked = True
        End If
        ' Stations are handled one at a time, and the transponder file is opened again for each,
        ' so every search starts at its first line. If the file cannot be opened, the whole method
        ' ends.
        For i As Integer = 0 To ListView1.SelectedItems.Count() - 1
            Try
                TransInfoLoad = New StreamReader(TransponderListeLaden, Encoding.UTF8)
            Catch ex As Exception
                Dim DDCGlog As New IO.StreamWriter(Application.StartupPath + "\DDCGLog.txt", True)
                DDCGlog.WriteLine(Now + ": " + ex.ToString)
                DDCGlog.Close()
                Exit Sub
            End Try

            Dim Sendername, SID, Frequenz, TSID, ONID, Quelle As String
            Try
                Dim j As Integer
                ' Station details come from ListView1 by column: name 0, frequency 2, ONID 3, TSID
                ' 4, SID 5.
                j = ListView1.SelectedItems(i).Index

                'Lister füllung
                Sendername = ListView1.Items(j).SubItems(0).Text
                Frequenz = ListView1.Items(j).SubItems(2).Text
                ONID = ListView1.Items(j).SubItems(3).Text
                TSID = ListView1.Items(j).SubItems(4).Text
                SID = ListView1.Items(j).SubItems(5).Text
                If Label15.Text = "True" Then
                    Quelle = FremdListe
                Else
                    Quelle = ComboBox1.Text
                End If
            Catch ex As Exception
                Dim DDCGlog As New IO.StreamWriter(Application.StartupPath + "\DDCGLog.txt", True)
                DDCGlog.WriteLine(Now + ": " + ex.ToString)
                DDCGlog.Close()
                Exit Sub
            End Try

            Dim GetAllFromTrans As String
            Try
                Dim ZeilenZaehler As Integer = -1
                Do
                    ZeilenZaehler += 1
                    GetAllFromTrans = TransInfoLoad.ReadLine
                    Dim Teiler() As String
                    ' Field 1 is the quoted station name. If it does not end with a quote, the
                    ' name itself held a comma, so fields 1 and 2 are joined and fields 3 to 10
                    ' move one place left. The name A, B thus becomes "A B", with the comma gone.
                    ' Only one such comma is handled, and the line needs at least eleven fields.
                    Teiler = GetAllFromTrans.Split(","c)
                    If Teiler(1).EndsWith(ControlChars.Quote) = False Then
                        Teiler(1) = Teiler(1) + Teiler(2)
                        Teiler(2) = Teiler(3)
                        Teiler(3) = Teiler(4)
                        Teiler(4) = Teiler(5)
                        Teiler(5) = Teiler(6)
                        Teiler(6) = Teiler(7)
                        Teiler(7) = Teiler(8)
                        Teiler(8) = Teiler(9)
                        Teiler(9) = Teiler(10)
                    End If
                    ' The first and last characters, the quotes, are cut off the name.
                    Teiler(1) = Teiler(1).Remove(0, 1)
                    Dim NameLaenge As Integer = Teiler(1).Length
                    NameLaenge -= 1
                    Teiler(1) = Teiler(1).Remove(NameLaenge)
                    ' A line matches on name, frequency (field 2), ONID (5), TSID (6) and SID (7).
                    If Teiler(1) = Sendername And Teiler(2) = Frequenz And Teiler(5) = ONID And Teiler(6) = TSID And Teiler(7) = SID Then
                        ' Nummer keeps its value across selected stations, so each further station
                        ' starts searching above the number given to the previous one.
                        Nummer += 1
100:
                        Dim r As Integer

                        ' Finds the lowest free number from Nummer upwards. Each hit restarts the
                        ' scan from row 0, so row order does not matter: with 0001, 0002, 0004 and
                        ' Nummer = 1 the result is 3.
                        For r = 0 To ListView3.Items.Count() - 1 'Gruppenanfang und Ende Suchen
                            Dim LetzteChannel As Integer
                            LetzteChannel = ListView3.Items(r).SubItems(0).Text
                            If Nummer = LetzteChannel Then
                                Nummer += 1
                                Index = r
                                GoTo 100
                            End If
                        Next
                        ' RadioButton1 replaces the free number with one above the last row's
                        ' number: a last row of 0012 gives 13, padded to 0013. Index points past
                        ' the end, where the new row will be added.
                        If RadioButton1.Checked Then
                            ListView3.MultiSelect = False
                            Dim LetzterIndex As Integer
                            LetzterIndex = ListView3.Items.Count() - 1
                            Nummer = ListView3.Items(LetzterIndex).SubItems(0).Text
                            Nummer += 1
                            Index = LetzterIndex + 1
                        End If
                        ' RadioButton2 reuses the last row's number itself, so the new row joins
                        ' that group. RadioButton3 keeps the free number found above.
                        If RadioButton2.Checked Then
                            ListView3.MultiSelect = True
                            Dim LetzterIndex As Integer
                            LetzterIndex = ListView3.Items.Count() - 1
                            Nummer = ListView3.Items(LetzterIndex).SubItems(0).Text
                            Index = LetzterIndex + 1
                        End If
                        If RadioButton3.Checked Then
                            ListView3.MultiSelect = False
                        End If
                        ' A ChannelSet other than "False" replaces the computed number, but the
                        ' search above has still run and moved Nummer and Index.
                        If ChannelSet = "False" Then
                            Channel = Nummer
                        End If
                        If ChannelSet <> "False" Then
                            Channel = ChannelSet
                        End If
                        ' Padding uses the length before any change: Nummer 7 becomes 0007, and
                        ' five or more digits stay as they are.
                        Dim ChannelValueLength As Integer = Channel.Length
                        If ChannelValueLength = 1 Then
                            Channel = Channel.Insert(0, "000")
                        End If
                        If ChannelValueLength = 2 Then
                            Channel = Channel.Insert(0, "00")
                        End If
                        If ChannelValueLength = 3 Then
                            Channel = Channel.Insert(0, "0")
                        End If
                        ' The string parameter is compared with a Boolean. The default "False"
                        ' converts to False, so by default a row is added.
                        If ChannelSetFromProof = False Then

                            ' Columns of the new row: number, name, empty rename, Ja or Nein from
                            ' field 8, frequency, ONID, TSID, SID, an empty column, source, and
                            ' the raw transponder line. They come in the same order as the Proof
                            ' fields below.
                            Dim Add As ListViewItem = ListView3.Items.Add(Channel)
                            If Teiler(8) = "0" Then
                                Teiler(8) = "Nein"
                            End If
                            If Teiler(8) = "1" Then
                                Teiler(8) = "Ja"
                            End If
                            Add.SubItems.Add(Teiler(1))
                            Add.SubItems.Add("")
                            Add.SubItems.Add(Teiler(8))
                            Add.SubItems.Add(Teiler(2))
                            Add.SubItems.Add(Teiler(5))
                            Add.SubItems.Add(Teiler(6))
                            Add.SubItems.Add(Teiler(7))
                            Add.SubItems.Add("")
                            Add.SubItems.Add(Quelle)
                            Add.SubItems.Add(GetAllFromTrans)
                            ' After a match the reader is closed, and the next selected station
                            ' starts with a new reader.
                            TransInfoLoad.Close()
                            GoTo Ende
                        End If
                        If Teiler(8) = "0" Then
                            Teiler(8) = "Nein"
                        End If
                        If Teiler(8) = "1" Then
                            Teiler(8) = "Ja"
                        End If
                        ' Proof mode: the first matching station fills the Proof fields and the
                        ' method returns at once. ListView1 keeps its selection, nothing is
                        ' selected in ListView3 and no re-sort happens.
                        ProofKanal = Teiler(1)
                        ProofRename = ""
                        ProofRadio = Teiler(8)
                        ProofFrequenz = Teiler(2)
                        ProofONID = Teiler(5)
                        ProofTSID = Teiler(6)
                        ProofSID = Teiler(7)
                        ProofEPG_ID = ""
                        ProofProvider = Quelle
                        ProofTransponderRohdaten = GetAllFromTrans
                        TransInfoLoad.Close()
                        Exit Sub
                    End If
                Loop Until GetAllFromTrans Is Nothing
            Catch ex As Exception

                ' A short line or a failed number conversion ends the search for this station
                ' only. The reader is closed and the loop goes on with the next station.
                Dim DDCGlog As New IO.StreamWriter(Application.StartupPath + "\DDCGLog.txt", True)
                DDCGlog.WriteLine(Now + ": " + ex.ToString)
                DDCGlog.Close()
                TransInfoLoad.Close()
            End Try
Ende:
        Next
        Try
            ' With no station selected, the reader was never opened, so Close on Nothing throws
            ' and the method returns. Closing a reader that is already closed does not throw.
            TransInfoLoad.Close()
        Catch
            Exit Sub
        End Try
        Try
            ' Selects the row after Index. When that is past the end, as it is after RadioButton1
            ' or RadioButton2 set Index to the new row's position, the exception is logged and
            ' Index itself is selected.
            ListView3.Items(Index + 1).Selected = True
            ListView3.Select()
        Catch ex As Exception
            Dim DDCGlog As New IO.StreamWriter(Application.StartupPath + "\DDCGLog.txt", True)
            DDCGlog.WriteLine(Now + ": " + ex.ToString)
            DDCGlog.Close()
            ListView3.Items(Index).Selected = True
            ListView3.Select()
        End Try
        ' The stations just added are removed from the source list.
        For Each item As ListViewItem In Me.ListView1.SelectedItems
            Me.ListView1.Items.Remove(item)
        Next
        ' A ListviewComparer is installed and ascending order set, so the new rows move into
        ' number order.
        ListView3.ListViewItemSorter = New ListviewComparer
        ListView3.Select()
        ListView3.SelectedItems(0).EnsureVisible()
        ListView3.Sorting = SortOrder.Ascending
    End Sub

    ''' <summary>
    ''' Adds the selected stations with automatic numbering and the default mode, then gives the
    ''' channel list focus.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Hinzufuegen()
        ListView3.Select()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        SucheHinzufuegen()
    End Sub
End Class
