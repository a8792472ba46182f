''' <summary>
''' Checks what starting the program shows and what choosing a standard list fills in, with both run
''' through Main and WithList on the UI module's thread.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_ShowsSplashAndFirstRunMessage_AndListsTheStandardLists()
        Run(Sub()
                Dim F = Main()
                Assert.Equal("splishsplash", StartWindows(0))
                Assert.Contains("ChangeLog v0.7.0.1", StartWindows(1))
                Assert.Equal(2, StartWindows.Count)
                ' After the first-run message, firstrun.ddc holds 0.
                Assert.Equal("0", File.ReadAllText(Path.Combine(Dir, "firstrun.ddc")).Trim())
                Assert.Equal(HotBird, F.ComboBox1.Items(0))
                Assert.Equal(Astra, F.ComboBox1.Items(1))
                Assert.Equal(7, F.ComboBox1.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAStandardList_ListsItsChannels_AndSetsTheCounts()
        Run(Sub()
                Dim F = WithList(Astra)
                Dim Zeilen = File.ReadAllLines(Path.Combine(Dir, "TPLists", "Astra192.csv")).Skip(1).ToArray()
                Assert.Equal(Zeilen.Length, F.ListView1.Items.Count)
                Assert.Equal("Sender in Transponderliste: " & Zeilen.Length, F.ToolStripStatusLabel1.Text)
                ' The radio flag is taken as the fourth field from the end, so a quoted name that
                ' itself holds commas cannot shift it.
                Dim Radio = Zeilen.Count(Function(z) z.Split(","c)(z.Split(","c).Length - 4) = "1")
                Assert.Equal("     Radio: " & Radio, F.ToolStripStatusLabel5.Text)
                Dim Erste = Row(F.ListView1, "Das Erste HD")
                Assert.Equal({"Das Erste HD", "Nein", "11494", "1", "1019", "10301", "Nein", "ARD"}, Erste.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                Assert.Contains("ARD", F.ComboBox3.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                ' A list whose file is missing leaves the channel list usable.
                Dim Fehlt = Path.Combine(Dir, "TPLists", "KabelBW.csv")
                ' The file is moved aside and moved back in Finally, so the list is still there
                ' for other tests even if the check fails.
                File.Move(Fehlt, Fehlt & ".weg")
                Try
                    WithList("KabelBW")
                    Assert.True(F.ListView1.Enabled)
                Finally
                    File.Move(Fehlt & ".weg", Fehlt)
                End Try
            End Sub)
    End Sub

End Class
