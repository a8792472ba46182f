' Checks each presorted channel in ListView3 against the loaded transponder list in ListView4, and
' lets the user correct, remove or keep channels that no longer match. Dialog3 is filled with the
' distinct provider names and must close with OK. Channels that match a transponder entry turn
' green. Each unmatched channel whose provider equals TPLChoice opens Dialog2, and its
' DialogResult selects the branch: take over an available channel from ListView1 (blue), remove
' the row, keep it (red), or cancel. Dialog2.DialogResult is state shared by those branches, so
' they reset it before the next test or channel, while auto gap-closing is suspended around
' takeovers and restored in Finally.
Imports System.Collections.Generic
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shown with ProgressBar1 only while the check runs; every exit path of the check, including
    ''' cancel, error and the Dialog3 refusal, hides both again.
    ''' </summary>
    Friend WithEvents Label17 As System.Windows.Forms.Label

    Private Sub SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem.Click
        Dim AnzahlSenderNichtGefunden, AnzahlSenderGeändert, AnzahlSenderNichtGeändert, AnzahlSenderRemove As Integer

        ' Clears the available-channel selection so the item marked during a takeover is the only
        ' selected one when Hinzufuegen runs.
        ListView1.SelectedItems.Clear()
        ' One progress step per channel. Removals do not overshoot, because each removed row still
        ' counts one step and the loop stops once n passes the shrunken list.
        ProgressBar1.Maximum = ListView3.Items.Count
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' Every later branch reads Dialog2.DialogResult even for channels whose dialog was never
        ' shown, so it must start as None; a channel of another provider then falls through all
        ' branches and keeps its colour.
        Dialog2.DialogResult = Windows.Forms.DialogResult.None
        ' Cleared so each run rebuilds the provider list from scratch instead of appending to the
        ' previous one.
        Dialog3.ListView1.Items.Clear()
        Label17.Visible = True
        ProgressBar1.Visible = True
        Dim Gefunden As Boolean
        Dim Lückenschließen As Boolean
        Try
            ' Collects each provider name (column 9) once for Dialog3. Gefunden ends True only when
            ' the name is already in the list.
            For n As Integer = 0 To ListView3.Items.Count - 1
                ' For the first channel the list is still empty, the inner loop does not run, and
                ' Gefunden keeps its default False, so the first provider name is always added.
                For Each item As ListViewItem In Dialog3.ListView1.Items
                    If item.Text = ListView3.Items(n).SubItems(9).Text Then
                        Gefunden = True
                        Exit For
                    Else
                        Gefunden = False
                    End If
                Next
                If Gefunden = False Then Dialog3.ListView1.Items.Add(ListView3.Items(n).SubItems(9).Text)
            Next
            Dialog3.ShowDialog()
            ' Any result other than OK, such as closing the dialog, ends the check before anything
            ' in the presort is touched.
            If Dialog3.DialogResult <> System.Windows.Forms.DialogResult.OK Then
                Label17.Visible = False
                ProgressBar1.Visible = False
                Exit Sub
            Else
                ' Dialog2.ListView2 gets the whole transponder list for the CheckBox1 path.
                ' Columns are shifted: ListView4 column 7 goes to position 1 and columns 1 to 6 to
                ' positions 2 to 7, so dialog column k (k ≥ 2) holds ListView4 column k − 1.
                ' Cleared first so repeated runs do not duplicate rows.
                Dialog2.ListView2.Items.Clear()
                For Each item As ListViewItem In ListView4.Items
                    With Dialog2.ListView2.Items.Add(item.SubItems(0).Text)
                        .SubItems.Add(item.SubItems(7).Text)
                        .SubItems.Add(item.SubItems(1).Text)
                        .SubItems.Add(item.SubItems(2).Text)
                        .SubItems.Add(item.SubItems(3).Text)
                        .SubItems.Add(item.SubItems(4).Text)
                        .SubItems.Add(item.SubItems(5).Text)
                        .SubItems.Add(item.SubItems(6).Text)
                    End With
                Next
            End If
            For n As Integer = 0 To ListView3.Items.Count - 1
                ' The bound above is taken once; each removed channel shortens the list.
                If n > ListView3.Items.Count - 1 Then Exit For
                Dim FrequenzMinusEins, FrequenzPlusEins As String
                ' A channel counts as unchanged when its name, frequency, ONID, TSID and SID all
                ' equal one transponder entry. Each failed test resets Gefunden, so it stays True
                ' only after Exit For on a match.
                For i As Integer = 0 To ListView4.Items.Count - 1
                    ' The frequency may differ by one unit: with 11494 in the list, a channel at
                    ' 11493 or 11495 still counts as unchanged. The comparison is by text, so the
                    ' channel frequency must read the way CStr writes a Double. Non-numeric text
                    ' throws here, and the Catch then ends the whole check with an error message.
                    FrequenzPlusEins = CStr(CDbl(ListView4.Items(i).SubItems(2).Text) + 1)
                    FrequenzMinusEins = CStr(CDbl(ListView4.Items(i).SubItems(2).Text) - 1)
                    'Sender als nicht geändert einrordnen
                    If ListView3.Items(n).SubItems(1).Text = ListView4.Items(i).SubItems(0).Text And ListView3.Items(n).SubItems(4).Text = ListView4.Items(i).SubItems(2).Text And ListView3.Items(n).SubItems(5).Text = ListView4.Items(i).SubItems(3).Text And ListView3.Items(n).SubItems(6).Text = ListView4.Items(i).SubItems(4).Text And ListView3.Items(n).SubItems(7).Text = ListView4.Items(i).SubItems(5).Text Then
                        Gefunden = True
                        Exit For
                    Else
                        Gefunden = False
                    End If

                    If ListView3.Items(n).SubItems(1).Text = ListView4.Items(i).SubItems(0).Text And ListView3.Items(n).SubItems(1).Text = ListView4.Items(i).SubItems(0).Text And ListView3.Items(n).SubItems(4).Text = FrequenzPlusEins And ListView3.Items(n).SubItems(5).Text = ListView4.Items(i).SubItems(3).Text And ListView3.Items(n).SubItems(6).Text = ListView4.Items(i).SubItems(4).Text And ListView3.Items(n).SubItems(7).Text = ListView4.Items(i).SubItems(5).Text Then
                        Gefunden = True
                        Exit For
                    Else
                        Gefunden = False
                    End If


                    If ListView3.Items(n).SubItems(1).Text = ListView4.Items(i).SubItems(0).Text And ListView3.Items(n).SubItems(1).Text = ListView4.Items(i).SubItems(0).Text And ListView3.Items(n).SubItems(4).Text = FrequenzMinusEins And ListView3.Items(n).SubItems(5).Text = ListView4.Items(i).SubItems(3).Text And ListView3.Items(n).SubItems(6).Text = ListView4.Items(i).SubItems(4).Text And ListView3.Items(n).SubItems(7).Text = ListView4.Items(i).SubItems(5).Text Then
                        Gefunden = True
                        Exit For
                    Else
                        Gefunden = False
                    End If
                Next

                ' Green marks a channel whose stored data still equals a transponder entry;
                ' nothing else is done for it.
                If Gefunden = True Then ListView3.Items(n).ForeColor = Color.DarkGreen



                If Gefunden = False Then
                    ' Dialog2 is reused for every unmatched channel, so its label and candidate
                    ' list are reset here each time.
                    Dialog2.Label2.Text = ListView3.Items(n).SubItems(1).Text
                    Dialog2.ListView1.Items.Clear()

                    For Each item As ListViewItem In ListView4.Items
                        ' Candidates share the channel name ignoring case, unlike the exact test
                        ' above, and are gathered only when the channel's provider equals
                        ' TPLChoice; for other providers the list stays empty.
                        If item.SubItems(0).Text.ToLower = ListView3.Items(n).SubItems(1).Text.ToLower And TPLChoice = ListView3.Items(n).SubItems(9).Text Then
                            With Dialog2.ListView1.Items.Add(item.SubItems(0).Text)
                                .SubItems.Add(item.SubItems(7).Text)
                                .SubItems.Add(item.SubItems(1).Text)
                                .SubItems.Add(item.SubItems(2).Text)
                                .SubItems.Add(item.SubItems(3).Text)
                                .SubItems.Add(item.SubItems(4).Text)
                                .SubItems.Add(item.SubItems(5).Text)
                                .SubItems.Add(item.SubItems(6).Text)
                            End With
                        End If
                    Next
                    ' Auto gap-closing is switched off during a takeover and switched back on
                    ' after each successful one and when the check ends. Lückenschließen
                    ' remembers that it was on.
                    If LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked Then
                        LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Unchecked
                        Lückenschließen = True
                    End If
                    ' Only channels of the TPLChoice provider are counted and shown. For others
                    ' DialogResult stays None, so no branch below fires and the row keeps its
                    ' colour, though gap-closing has already been switched off until the next
                    ' takeover or Finally.
                    If TPLChoice = ListView3.Items(n).SubItems(9).Text Then
                        AnzahlSenderNichtGefunden += 1
                        Dialog2.ShowDialog()
                    End If
                    'Vorsortierender Sender übernehmen
                    If Dialog2.DialogResult = System.Windows.Forms.DialogResult.OK And Dialog2.CheckBox1.Checked = False Then
                        ' OK without CheckBox1 takes the entry selected among the same-name
                        ' candidates. With nothing selected, SelectedItems(0) throws and the Catch
                        ' ends the check with an error message.
                        AnzahlSenderGeändert += 1
                        ' Column 0 is saved before the takeover and written back afterwards, so
                        ' the row keeps this value while columns 1 to 10 are replaced.
                        Dim ListviewText As String = ListView3.Items(n).SubItems(0).Text
                        Dim Zaehler As Integer = 0
                        For Each item As ListViewItem In ListView1.Items
                            ' Zaehler lets the last item, when it is still unmatched, raise the
                            ' not-found message.
                            Zaehler = Zaehler + 1
                            ' The available channel must equal the selected candidate in name and
                            ' five more columns. Because of the shifted dialog layout, ListView1
                            ' column j (1 to 5) is compared with dialog column j + 1, which holds
                            ' ListView4 column j.
                            If item.SubItems(0).Text = Dialog2.ListView1.SelectedItems(0).SubItems(0).Text And item.SubItems(1).Text = Dialog2.ListView1.SelectedItems(0).SubItems(2).Text And item.SubItems(2).Text = Dialog2.ListView1.SelectedItems(0).SubItems(3).Text And item.SubItems(3).Text = Dialog2.ListView1.SelectedItems(0).SubItems(4).Text And item.SubItems(4).Text = Dialog2.ListView1.SelectedItems(0).SubItems(5).Text And item.SubItems(5).Text = Dialog2.ListView1.SelectedItems(0).SubItems(6).Text Then
                                item.Selected = True
                                ' Columns 1 to 10 of the presort row are filled from the Proof
                                ' values as they stand after Hinzufuegen returns.
                                Hinzufuegen("False", "True")
                                With ListView3.Items(n)
                                    .SubItems(0).Text = ListviewText
                                    .SubItems(1).Text = ProofKanal
                                    .SubItems(2).Text = ProofRename
                                    .SubItems(3).Text = ProofRadio
                                    .SubItems(4).Text = ProofFrequenz
                                    .SubItems(5).Text = ProofONID
                                    .SubItems(6).Text = ProofTSID
                                    .SubItems(7).Text = ProofSID
                                    .SubItems(8).Text = ProofEPG_ID
                                    .SubItems(9).Text = ProofProvider
                                    .SubItems(10).Text = ProofTransponderRohdaten
                                End With
                                ' The used available channel is removed, and Exit For leaves the
                                ' For Each right away, so the changed collection is not enumerated
                                ' further.
                                item.Remove()
                                If Lückenschließen = True Then LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked
                                ' Resetting to None skips the fallback below and lets the row be
                                ' painted blue.
                                Dialog2.DialogResult = Windows.Forms.DialogResult.None
                                Exit For
                            ElseIf Zaehler = ListView1.Items.Count Then
                                MsgBox("Der Sender konnte nicht in den verfügbaren Sendern gefunden werden, evtl, wurde dieser bereits der Vorsortierung mit aktualisierten Daten manuell hinzugefügt." & vbCrLf & "Der Sender wird nicht verändert, bitte löschen Sie diesen anschließend manuell !", MsgBoxStyle.Information)
                                Dialog2.DialogResult = Windows.Forms.DialogResult.Ignore
                                ' Undoes the earlier increment; the Ignore result then counts the
                                ' channel as not changed and paints it red.
                                AnzahlSenderGeändert = AnzahlSenderGeändert - 1
                            End If
                        Next
                        ' Blue marks a takeover. After the not-found message, or with no available
                        ' channel at all (the result is still OK), the row is left to the Ignore
                        ' branch.
                        If Dialog2.DialogResult = System.Windows.Forms.DialogResult.OK Then Dialog2.DialogResult = Windows.Forms.DialogResult.Ignore : AnzahlSenderGeändert -= 1
                        If Dialog2.DialogResult <> System.Windows.Forms.DialogResult.Ignore Then
                            Dialog2.DialogResult = Windows.Forms.DialogResult.None
                            ListView3.Items(n).ForeColor = System.Drawing.Color.DarkBlue
                        End If
                    End If

                    ' The CheckBox1 path repeats the takeover but reads the selection from
                    ' Dialog2.ListView2, the full transponder list, instead of the same-name
                    ' candidates. Both paths cannot run for one channel, because the first always
                    ' leaves the result at None or Ignore.
                    If Dialog2.DialogResult = System.Windows.Forms.DialogResult.OK And Dialog2.CheckBox1.Checked = True Then
                        AnzahlSenderGeändert += 1
                        Dim ListviewText As String = ListView3.Items(n).SubItems(0).Text
                        Dim Zaehler As Integer = 0
                        For Each item As ListViewItem In ListView1.Items
                            Zaehler = Zaehler + 1
                            If item.SubItems(0).Text = Dialog2.ListView2.SelectedItems(0).SubItems(0).Text And item.SubItems(1).Text = Dialog2.ListView2.SelectedItems(0).SubItems(2).Text And item.SubItems(2).Text = Dialog2.ListView2.SelectedItems(0).SubItems(3).Text And item.SubItems(3).Text = Dialog2.ListView2.SelectedItems(0).SubItems(4).Text And item.SubItems(4).Text = Dialog2.ListView2.SelectedItems(0).SubItems(5).Text And item.SubItems(5).Text = Dialog2.ListView2.SelectedItems(0).SubItems(6).Text Then
                                item.Selected = True
                                Hinzufuegen("False", "True")
                                With ListView3.Items(n)
                                    .SubItems(0).Text = ListviewText
                                    .SubItems(1).Text = ProofKanal
                                    .SubItems(2).Text = ProofRename
                                    .SubItems(3).Text = ProofRadio
                                    .SubItems(4).Text = ProofFrequenz
                                    .SubItems(5).Text = ProofONID
                                    .SubItems(6).Text = ProofTSID
                                    .SubItems(7).Text = ProofSID
                                    .SubItems(8).Text = ProofEPG_ID
                                    .SubItems(9).Text = ProofProvider
                                    .SubItems(10).Text = ProofTransponderRohdaten
                                End With
                                item.Remove()
                                If Lückenschließen = True Then LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked
                                Dialog2.DialogResult = Windows.Forms.DialogResult.None
                                Exit For
                            ElseIf Zaehler = ListView1.Items.Count Then
                                MsgBox("Der Sender konnte nicht in den verfügbaren Sendern gefunden werden, evtl, wurde dieser bereits der Vorsortierung mit aktualisierten Daten manuell hinzugefügt." & vbCrLf & "Der Sender wird nicht verändert, bitte löschen Sie diesen anschließend manuell !", MsgBoxStyle.Information)
                                Dialog2.DialogResult = Windows.Forms.DialogResult.Ignore
                                AnzahlSenderGeändert = AnzahlSenderGeändert - 1
                            End If
                        Next
                        If Dialog2.DialogResult = System.Windows.Forms.DialogResult.OK Then Dialog2.DialogResult = Windows.Forms.DialogResult.Ignore : AnzahlSenderGeändert -= 1
                        If Dialog2.DialogResult <> System.Windows.Forms.DialogResult.Ignore Then
                            Dialog2.DialogResult = Windows.Forms.DialogResult.None
                            ListView3.Items(n).ForeColor = System.Drawing.Color.DarkBlue
                        End If
                    End If


                    If Dialog2.DialogResult = System.Windows.Forms.DialogResult.No Then
                        AnzahlSenderRemove += 1
                        ' n is stepped back so the next pass revisits this index, which now holds
                        ' the following channel; the progress step below still counts the removed
                        ' one.
                        ListView3.Items(n).Remove()
                        n -= 1
                        Dialog2.DialogResult = Windows.Forms.DialogResult.None
                    End If

                    ' Reached from the dialog's own Ignore and from the not-found fallbacks of
                    ' both takeover paths.
                    If Dialog2.DialogResult = System.Windows.Forms.DialogResult.Ignore Then
                        AnzahlSenderNichtGeändert += 1
                        ListView3.Items(n).ForeColor = System.Drawing.Color.DarkRed
                        Dialog2.DialogResult = Windows.Forms.DialogResult.None
                    End If
                    ' Cancel stops the whole check. Exit Sub still runs Finally, so gap-closing is
                    ' restored, but the summary is not shown.
                    If Dialog2.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                        MsgBox("Datenabgleich wurde vorzeitig abgebrochen ! Es ist möglich das nicht alle Daten abgeglichen worden sind und sich noch fehlerhafte Sender in der Liste befinden !", MsgBoxStyle.Information, "Datenabgleich beendet...")
                        Label17.Visible = False
                        ProgressBar1.Visible = False
                        Exit Sub
                    End If
                End If
                ProgressBar1.Value = ProgressBar1.Value + 1
            Next
        Catch ex As Exception
            ' Any exception, such as a non-numeric frequency or a takeover with no selected
            ' candidate, ends the check here without the summary; Finally still restores
            ' gap-closing.
            Label17.Visible = False
            ProgressBar1.Visible = False
            MsgBox("Datenabgleich wurde wegen eines Fehlers vorzeitig abgebrochen ! Es ist möglich das nicht alle Daten abgeglichen worden sind und sich noch fehlerhafte Sender in der Liste befinden !" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Datenabgleich beendet...")
            Exit Sub
        Finally
            ' Runs on every exit from Try, including Cancel and errors, so a gap-closing setting
            ' suspended for a takeover is turned back on.
            If Lückenschließen = True Then LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked
        End Try
        ' AnzahlSenderNichtGefunden counts every Dialog2 shown, so it includes channels later
        ' corrected, removed or kept; the other counts record what was done with them.
        Label17.Visible = False
        ProgressBar1.Visible = False
        ' Black marks channels of other providers, which were never shown in Dialog2.
        MsgBox("Überprüfung abgeschlossen !" & vbCrLf & vbCrLf & "Es wurden " & AnzahlSenderNichtGefunden & " Sender gefunden, welche nicht in der geladenen Transponderliste vorhanden sind." & vbCrLf & vbCrLf & AnzahlSenderGeändert & " wurden korriegiert" & vbCrLf & AnzahlSenderRemove & " wurden entfernt" & vbCrLf & AnzahlSenderNichtGeändert & " wurden nicht geändert" & vbCrLf & vbCrLf & "- Korrigierte Sender = Blau" & vbCrLf & "- Nicht geänderte Sender = Rot" & vbCrLf & "- Sender ohne geänderte Daten = Grün" & vbCrLf & "- Nicht untersuchte Sender = Schwarz", MsgBoxStyle.Information)
    End Sub


    Private Sub BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Shows Button14 (add all channels) and TextBox4 (debug key) while the item is checked,
    ''' whether the menu or Einstellungen (Form8) checks it.
    ''' </summary>
    Private Sub ErweiterteOptionenAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErweiterteOptionenAnzeigenToolStripMenuItem.CheckedChanged
        Button14.Visible = ErweiterteOptionenAnzeigenToolStripMenuItem.Checked
        TextBox4.Visible = ErweiterteOptionenAnzeigenToolStripMenuItem.Checked
    End Sub

    Private Sub MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem.Click
        ' The provider dialog opens only when at least one channel in ListView3 is selected;
        ' otherwise a notice is shown and nothing changes.
        If ListView3.SelectedItems.Count < 1 Then
            MessageBox.Show("Es wurden keine Sender markiert. Bitte markieren Sie die Sender in der Kanalliste, dessen Provider / Satelliten Sie zusammenführen möchten", "Keine Sender gefunden", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            provider.ShowDialog()
        End If
    End Sub

    Private Sub ChangeLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeLogToolStripMenuItem.Click
        ' Opens the change log modally; the menu handler returns only after it is closed.
        Form12.ShowDialog()
    End Sub

End Class
