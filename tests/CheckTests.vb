Imports WindowsApplication1

''' <summary>
''' Drives Form1 through its menu items as a user would, answering each window it opens with
''' handlers given to Answer, then checks the presort in ListView3. One test runs the update check
''' on a loaded presort file; the other sets a provider on marked rows and saves.
''' </summary>
Public Class CheckTests

    ''' <summary>A presort row as Button7_Click writes it, with the transponder data it was made from.</summary>
    Private Shared Function Eintrag(ByVal Name As String, ByVal Nummer As Integer, ByVal Frequenz As String, ByVal TSID As String, ByVal SID As String) As String
        ' For Eintrag("VOX", 4, "10000", "1089", "12060") the row begins "VOX",1,1089,12060,0,,4,,
        ' then Astra with @"1", the name again, and 10000,22000,H,1,1089,12060.
        Return """" & Name & """,1," & TSID & "," & SID & ",0,," & Nummer & ",,""" & Astra & "@""1"",""" & Name & """," & Frequenz & ",22000,H,1," & TSID & "," & SID & ",0,0,0,""X"""""
    End Function

    <Fact>
    Public Sub CheckAgainstTheList_TakesOverRemovesAndKeeps_AsTheDialogSays()
        Run(Sub()
                Dim F = WithList(Astra)
                Dim Datei = Path.Combine(TempDir(), "alt.csv")
                File.WriteAllLines(Datei, {"""NAME"",""ONID"",""TSID"",""SID"",""RADIO"",""RENAME"",""CHANNEL"",""EPG_ID"",""Comment""",
                                           Eintrag("Das Erste HD", 1, "11494", "1019", "10301"),
                                           Eintrag("ZDF HD", 2, "10000", "1011", "11110"),
                                           Eintrag("arte HD", 3, "11494", "1019", "99"),
                                           Eintrag("VOX", 4, "10000", "1089", "12060")})
                ' The file dialog returns Datei, so the load menu item reads this file.
                Answer(Picks(F.OpenFileDialog1, Datei))
                F.VorsortierungLadenToolStripMenuItem.PerformClick()
                Dim Kandidat As String = Nothing
                Dim Meldung As String = Nothing
                Dim ErsterAnbieter As Action(Of Form) = Sub(w)
                                                            CType(w, Dialog3).ListView1.Items(0).Selected = True
                                                            Click(CType(w, Dialog3).OK_Button)
                                                        End Sub
                Dim Melden As Action(Of Form) = Sub(w)
                                                    Meldung = MessageText(w)
                                                    w.DialogResult = DialogResult.OK
                                                End Sub
                ' Handlers in the order the check opens windows: provider choice, three Dialog2
                ' candidates (take over with the first entry chosen, keep, remove), then the final
                ' message.
                Answer(ErsterAnbieter,
                       Sub(w)
                           Dim D = CType(w, Dialog2)
                           Kandidat = D.Label2.Text
                           D.ListView1.Items(0).Selected = True
                           Click(D.Uebernehmen_Button)
                       End Sub,
                       Sub(w) Click(CType(w, Dialog2).Beibehalten_Button),
                       Sub(w) Click(CType(w, Dialog2).Entfernen_Button),
                       Melden)
                F.SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem.PerformClick()
                Assert.StartsWith("Überprüfung abgeschlossen", Meldung)
                Assert.Equal("ZDF HD", Kandidat)
                Assert.Equal(Astra, TPLChoice)
                Assert.Equal({"0001 Das Erste HD", "0002 ZDF HD", "0003 arte HD"}, Presort(F))
                ' DarkGreen marks Das Erste HD, left alone; DarkBlue marks ZDF HD, taken over;
                ' DarkRed marks arte HD, kept.
                Assert.Equal({Color.DarkGreen, Color.DarkBlue, Color.DarkRed}, F.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.ForeColor).ToArray())
                ' Taking over ZDF HD wrote 11362 from the Astra list into column 4, replacing the
                ' file's 10000.
                Assert.Equal("11362", F.ListView3.Items(1).SubItems(4).Text)
                ' Every window the check opened was answered by a handler.
                Assert.Equal(0, Unanswered.Count)
                ' OK with no entry chosen stops the check, and it is not reported as completed.
                Answer(ErsterAnbieter, Sub(w) Click(CType(w, Dialog2).Uebernehmen_Button), Melden)
                F.SenderInVorsortierungMitTransponderlisteAufAktualisierungenPrüfenToolStripMenuItem.PerformClick()
                Assert.StartsWith("Datenabgleich wurde", Meldung)
                Assert.Equal(0, Unanswered.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ProviderItem_SetsTheMarkedRows_AndRefusesAnEmptyName()
        Run(Sub()
                Dim F = WithList(Astra)
                ' Added rows get the chosen list's name in column 9, as arte HD's Astra in the
                ' assertion below shows.
                Add(F, "Das Erste HD", "arte HD", "ZDF HD")
                Click(F.ListView3)
                F.ListView3.SelectedItems.Clear()
                ' Only the first and third rows are marked; arte HD in between must stay
                ' unchanged.
                F.ListView3.Items(0).Selected = True
                F.ListView3.Items(2).Selected = True
                ' A blank name trims to empty and is refused; Says(OK) dismisses the refusal, and
                ' the still-open dialog then gets Mein Sat.
                Answer(Sub(w)
                           CType(w, provider).ComboBox1.Text = " "
                           Click(CType(w, provider).OK_Button)
                       End Sub,
                       Says(DialogResult.OK),
                       Sub(w)
                           CType(w, provider).ComboBox1.Text = "Mein Sat"
                           Click(CType(w, provider).OK_Button)
                       End Sub)
                F.MakierteEinträgeAufGleichenProvidernamenSetzenToolStripMenuItem.PerformClick()
                Assert.Equal({"Mein Sat", Astra, "Mein Sat"}, F.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(9).Text).ToArray())
                Dim Datei = Path.Combine(TempDir(), "v.csv")
                ' The save dialog returns Datei, the following question is answered No and the
                ' closing message OK.
                Answer(Picks(F.SaveFileDialog1, Datei), Says(DialogResult.No), Says(DialogResult.OK))
                F.Button7.PerformClick()
                ' The first data line carries the provider in the comment field as name@"1",
                ' directly before the channel name.
                Assert.Contains(",""Mein Sat@""1"",""Das Erste HD""", File.ReadAllLines(Datei)(1))
            End Sub)
    End Sub

End Class
