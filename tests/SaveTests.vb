Imports Microsoft.Win32

Public Class SaveTests

    <Fact>
    Public Sub SavePresort_WritesTheCsv_AndLoadingItBringsTheChannelsBack()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "ZDF HD", "ARD Das Erste")
                Dim Datei = Path.Combine(TempDir(), "vorsortierung.csv")
                ' Button7 opens three windows in this order: the save dialog, a question answered
                ' No, and a window closed with OK.
                Answer(Picks(F.SaveFileDialog1, Datei), Says(DialogResult.No), Says(DialogResult.OK))
                F.Button7.PerformClick()
                Dim Zeilen = File.ReadAllLines(Datei)
                ' The first line is the header naming the nine columns.
                Assert.Equal("""NAME"",""ONID"",""TSID"",""SID"",""RADIO"",""RENAME"",""CHANNEL"",""EPG_ID"",""Comment""", Zeilen(0))
                ' Each row gives name, ONID, TSID, SID, radio, an empty RENAME, the number and an
                ' empty EPG_ID, then the Comment: the source list, an @ and the raw line, quoted
                ' with its inner quotes doubled.
                Assert.Equal("""Das Erste HD"",1,1019,10301,0,,1,,""" & Astra & "@""1"",""Das Erste HD"",11494,22000,H,1,1019,10301,0,0,0,""ARD""""", Zeilen(1))
                F.ListView3.Items.Clear()
                Answer(Picks(F.OpenFileDialog1, Datei))
                ' Loading the saved file brings back the numbers, column 9 and the raw line, and
                ' takes the channels out of the channel list again.
                F.VorsortierungLadenToolStripMenuItem.PerformClick()
                Assert.Equal({"0001 Das Erste HD", "0002 ZDF HD", "0003 ARD Das Erste"}, Presort(F))
                Assert.Equal(Astra, F.ListView3.Items(1).SubItems(9).Text)
                Assert.Equal("11836", F.ListView3.Items(2).SubItems(4).Text)
                ' The raw line comes back from the comment with the name's comma intact, although
                ' the row shows the name without it.
                Assert.StartsWith("""3"",""ARD, Das Erste"",11836,", F.ListView3.Items(2).SubItems(10).Text)
                Assert.DoesNotContain("ZDF HD", F.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                Assert.DoesNotContain("ARD Das Erste", F.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub TransponderLists_TakeTheOpenedFilesName_AndTheEncryptedOption()
        Run(Sub()
                Dim F = Main()
                F.ListView3.Items.Clear()
                Dim Liste = Path.Combine(TempDir(), "MeineListe.csv")
                ' The list is copied under a new name so the test can check that the written
                ' transponder list takes that name.
                File.Copy(Path.Combine(Dir, "TPLists", "Astra192.csv"), Liste)
                Answer(Picks(F.OpenFileDialog2, Liste))
                F.TranponderlisteLadenToolStripMenuItem.PerformClick()
                Add(F, "Sky Cinema HD")
                ' Each pass saves with the encrypted option on, then off; answering Yes leads on
                ' to the folder dialog, where the transponder list is written.
                For Each Ein In {True, False}
                    F.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Checked = Ein
                    Dim Ordner = TempDir()
                    Answer(Picks(F.SaveFileDialog1, Path.Combine(TempDir(), "v.csv")), Says(DialogResult.Yes), Says(DialogResult.OK),
                           Picks(F.FolderBrowserDialog1, Ordner), Says(DialogResult.OK))
                    F.Button7.PerformClick()
                    Dim Zeilen = File.ReadAllLines(Path.Combine(Ordner, "MeineListe.csv"))
                    ' A header line plus the single presort channel.
                    Assert.Equal(2, Zeilen.Length)
                    Assert.Contains("""Sky Cinema HD""", Zeilen(1))
                    ' The tenth comma field reads 0 with the option on and 1 with it off.
                    Assert.Equal(If(Ein, "0", "1"), Zeilen(1).Split(","c)(9))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithConfigTool_RegistersTheTransponderListAndThePresort()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD")
                ' CheckBox6 is unchecked again in Finally, so later tests save without the
                ' registry step even if this save throws.
                F.CheckBox6.Checked = True
                Dim Ordner = TempDir()
                Dim Datei = Path.Combine(TempDir(), "preset.csv")
                Try
                    Answer(Picks(F.SaveFileDialog1, Datei), Says(DialogResult.Yes), Says(DialogResult.OK),
                           Picks(F.FolderBrowserDialog1, Ordner), Says(DialogResult.OK))
                    F.Button7.PerformClick()
                Finally
                    F.CheckBox6.Checked = False
                End Try
                Dim Schluessel = Registry.CurrentUser.OpenSubKey("Software\VelviBex\DVBCineConfig\TransponderLists\")
                ' The list is registered under its upper-cased file name without extension, with
                ' its path in the chosen folder, and the preset file is stored as a one-element
                ' array.
                Assert.Equal(Ordner & "\Astra192.csv", Schluessel.GetValue("ASTRA192"))
                Assert.Equal({Datei}, Schluessel.GetValue("Preset"))
            End Sub)
    End Sub

End Class
