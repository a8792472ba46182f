''' <summary>
''' Checks the channel list through the main form: what a loaded list shows, its search and filters,
''' and lists read from other file formats, with every test running its steps inside Run on the UI
''' module's thread. Most tests start from a standard list chosen by WithList, then set control
''' properties or click buttons, and the form's handlers run at once on that same thread. Modal
''' windows get their answers from the queue filled by Answer, in the order they open. The private
''' helpers Open and Cells let the loading tests write a file, load it through the open dialog and
''' read back one row's cells.
''' </summary>
Public Class ListTests

    <Fact>
    Public Sub NameWithComma_KeepsItsProvider_AndTheProviderFilterKeepsIt()
        Run(Sub()
                Dim F = WithList(Astra)
                ' The row checked here is the one whose source name carries a comma, as the test
                ' name says; its provider column, SubItems(7), must still hold the provider, so
                ' the comma has not shifted the fields after it.
                Assert.Equal("ARD", Row(F.ListView1, "ARD Das Erste").SubItems(7).Text)
                F.ComboBox3.SelectedItem = "ARD"
                Dim Namen = F.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
                Assert.Contains("ARD Das Erste", Namen)
                Assert.DoesNotContain("ZDF HD", Namen)
                ' Puts the provider combo back on its first entry before the test ends.
                F.ComboBox3.SelectedIndex = 0
            End Sub)
    End Sub

    <Fact>
    Public Sub Search_ListsTheHits_AndButton9_AddsTheChosenOne()
        Run(Sub()
                Dim F = WithList(Astra)
                ' Typing into TextBox1 runs the search as the text changes, and the hit list
                ' ListView2 is shown only while there is text.
                F.TextBox1.Text = "zdf"
                Assert.True(F.ListView2.Visible)
                ' The hits are sorted before the compare because their listed order is not what is
                ' checked; the lower-case query finds both names, so the match ignores case.
                Assert.Equal({"ZDF", "ZDF HD"}, F.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n).ToArray())
                Row(F.ListView2, "ZDF HD").Selected = True
                ' Button9 moves the selected hit into the presort as number 0001 and removes it
                ' from the hit list, so only the other hit is left there.
                F.Button9.PerformClick()
                Assert.Equal({"0001 ZDF HD"}, Presort(F))
                Assert.Equal({"ZDF"}, F.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                F.TextBox1.Text = ""
                Assert.False(F.ListView2.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Filters_ShowOnlyTheChosenKindOfChannel_AndLockTheirOpposite()
        Run(Sub()
                Dim F = WithList(Astra)
                ' CheckBox3 keeps only rows whose column 1 reads Ja and disables CheckBox1, its
                ' opposite; the count check is there because All is also true on an empty list.
                F.CheckBox3.Checked = True
                Assert.False(F.CheckBox1.Enabled)
                Assert.True(F.ListView1.Items.Count > 0)
                Assert.True(F.ListView1.Items.Cast(Of ListViewItem).All(Function(i) i.SubItems(1).Text = "Ja"))
                F.CheckBox3.Checked = False
                ' CheckBox2 keeps only rows whose column 6 reads Nein; in the loading tests that
                ' column reads Ja for a row with Encrypted=1.
                F.CheckBox2.Checked = True
                Assert.True(F.ListView1.Items.Cast(Of ListViewItem).All(Function(i) i.SubItems(6).Text = "Nein"))
                Assert.Contains("Das Erste HD", F.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                F.CheckBox2.Checked = False
                ' With both filters off again, CheckBox1 and CheckBox5 must both be usable.
                Assert.True(F.CheckBox1.Enabled And F.CheckBox5.Enabled)
            End Sub)
    End Sub

    ''' <summary>
    ''' Writes Inhalt into a file in a folder from TempDir, empties the presort, queues the path as
    ''' the answer to OpenFileDialog2 and loads it through the transponder-list menu item; it
    ''' returns the full path so callers can compare it with what the presort stores.
    ''' </summary>
    Private Shared Function Open(ByVal F As WindowsApplication1.Form1, ByVal Name As String, ByVal Inhalt As String) As String
        Dim Datei = Path.Combine(TempDir(), Name)
        File.WriteAllText(Datei, Inhalt)
        F.ListView3.Items.Clear()
        Answer(Picks(F.OpenFileDialog2, Datei))
        F.TranponderlisteLadenToolStripMenuItem.PerformClick()
        Return Datei
    End Function

    ''' <summary>
    ''' Returns the text of every cell in the channel-list row with that name, first column
    ''' included, in column order.
    ''' </summary>
    Private Shared Function Cells(ByVal F As WindowsApplication1.Form1, ByVal Name As String) As String()
        Return Row(F.ListView1, Name).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    <Fact>
    Public Sub DVBViewerCsv_IsListed_AndItsChannelsAddWithTheirRawLine()
        Run(Sub()
                Dim F = Main()
                ' Five data rows: two complete ones, one with Encrypted=1, one with an empty Name
                ' and one with an empty SID; only the three that have both a name and a SID are
                ' expected in the list.
                Dim Datei = Open(F, "sender.csv",
                    "Root;Name;Category;Frequency;Polarity;Symbolrate;NetworkID;TransportStreamID;SID;VPID;Encrypted;Provider" & vbLf &
                    "Astra 19.2E;Das Erste HD;TV;11494;H;22000;1;1019;10301;5101;0;ARD" & vbLf &
                    "Astra 19.2E;Bayern 3;Radio;12265;H;27500;1;1093;28400;0;0;ARD" & vbLf &
                    "Astra 19.2E;Sky Cinema;TV;11914;H;27500;133;6;130;511;1;Sky" & vbLf &
                    "Astra 19.2E;;TV;11494;H;22000;1;1019;999;511;0;ARD" & vbLf &
                    "Astra 19.2E;Ohne SID;TV;11494;H;22000;1;1019;;511;0;ARD" & vbLf)
                Assert.Equal(3, F.ListView1.Items.Count)
                ' Category Radio becomes Ja in column 1 and Encrypted 0 becomes Nein in column 6;
                ' symbol rate and polarity do not appear in the row.
                Assert.Equal({"Bayern 3", "Ja", "12265", "1", "1093", "28400", "Nein", "ARD"}, Cells(F, "Bayern 3"))
                Assert.Equal({"Sky Cinema", "Nein", "11914", "133", "6", "130", "Ja", "Sky"}, Cells(F, "Sky Cinema"))
                Add(F, "Bayern 3")
                ' The raw line in column 10 is rebuilt in the comma form of the standard lists,
                ' not copied from the semicolon source: the quoted 2 matches the row's place among
                ' the data lines, then come frequency, symbol rate, polarity, ONID, TSID, SID, a 1
                ' from Radio, two 0 fields and the quoted provider.
                Assert.Equal("""2"",""Bayern 3"",12265,27500,H,1,1093,28400,1,0,0,""ARD""", F.ListView3.Items(0).SubItems(10).Text)
                ' Column 9 keeps the full path of the file the channel came from.
                Assert.Equal(Datei, F.ListView3.Items(0).SubItems(9).Text)
                ' The source file is not rewritten into another form: it still begins with its
                ' semicolon header.
                Assert.StartsWith("Root;", File.ReadAllText(Datei))
            End Sub)
    End Sub

    <Fact>
    Public Sub DVBViewerIni_IsListed_WithRootAsProviderWhereItHasNone_AndAndereListeTakesIt()
        Run(Sub()
                Dim F = WithList(Astra)
                ' Two channel sections and a [General] section; General has a Name and a ServiceID
                ' but must not become a channel, and the second channel has no Provider key.
                Open(F, "sender.ini",
                    "[Channel0]" & vbLf & "Root=Astra 19.2E" & vbLf & "Name=ARD, Das Erste" & vbLf & "Frequency=11836" & vbLf & "Polarity=H" & vbLf &
                    "Symbolrate=27500" & vbLf & "ONID=1" & vbLf & "TSID=1101" & vbLf & "ServiceID=28106" & vbLf & "Radio=0" & vbLf & "Scrambled=0" & vbLf & "Provider=ARD" & vbLf &
                    "[Channel1]" & vbLf & "Root=Astra 19.2E" & vbLf & "Name=Sky Cinema" & vbLf & "Frequency=11914" & vbLf & "Polarity=H" & vbLf &
                    "Symbolrate=27500" & vbLf & "ONID=133" & vbLf & "TSID=6" & vbLf & "ServiceID=130" & vbLf & "Radio=0" & vbLf & "Scrambled=1" & vbLf &
                    "[General]" & vbLf & "Name=Kein Sender" & vbLf & "ServiceID=1" & vbLf)
                Assert.Equal(2, F.ListView1.Items.Count)
                Assert.Equal({"ARD Das Erste", "Nein", "11836", "1", "1101", "28106", "Nein", "ARD"}, Cells(F, "ARD Das Erste"))
                ' With no Provider key, the Root value fills the provider column.
                Assert.Equal({"Sky Cinema", "Nein", "11914", "133", "6", "130", "Ja", "Astra 19.2E"}, Cells(F, "Sky Cinema"))
                ' The file loaded after a standard list is kept for "Andere Liste", which opens the presets.
                Dim Fenster As Form = Nothing
                ' The window opened by Button13 is kept in Fenster and closed from the answer, so
                ' its type can be checked once the click has returned.
                Answer(Sub(w)
                           Fenster = w
                           w.Close()
                       End Sub)
                F.Button13.PerformClick()
                Assert.IsType(Of WindowsApplication1.Preset)(Fenster)
            End Sub)
    End Sub

End Class
