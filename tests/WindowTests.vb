Imports WindowsApplication1

Public Class WindowTests

    ''' <summary>
    ''' The stubs folder lies four levels above Dir; Server starts its script from there.
    ''' </summary>
    Private Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(Dir, "..", "..", "..", "..", "stubs"))

    <Fact>
    Public Sub Presets_AddTheirChannels_InTheirOrderOrWithTheirOwnNumbers()
        Run(Sub()
                Dim F = WithList(HotBird)
                ' Button10 first asks a question, answered No, then opens the Preset window, where
                ' Button1 and Button24 are clicked before it is closed.
                Answer(Says(DialogResult.No),
                       Sub(w)
                           Click(CType(w, Preset).Button1)
                           Click(CType(w, Preset).Button24)
                           w.Close()
                       End Sub)
                F.Button10.PerformClick()
                ' Taking the preset switches ComboBox1 away from the list loaded at the start.
                Assert.Equal(Astra, F.ComboBox1.SelectedItem)
                ' The gaps at 0004 and at 0007 to 0009 show that the preset's own numbers are
                ' kept.
                Assert.Equal({"0001 Das Erste HD", "0002 ZDF HD", "0003 arte HD", "0005 RTL Television", "0006 SAT.1", "0010 ProSieben"}, Presort(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub DownloadingNewTransponderLists_ReplacesThem_AndShowsTheirInfo()
        ' Every list file is copied aside first, and Finally copies them back, so later tests see
        ' the lists as they were.
        Dim Listen = Path.Combine(Dir, "TPLists")
        Dim Sicherung = TempDir()
        For Each Datei In Directory.GetFiles(Listen)
            File.Copy(Datei, Path.Combine(Sicherung, Path.GetFileName(Datei)))
        Next
        Try
            Run(Sub()
                    Dim F = WithList(Astra)
                    Dim Info As String = Nothing
                    Dim Stand As String = Nothing
                    ' Three answers in order: Yes to the download question, the info window read
                    ' into Info and closed, and the later update message read into Stand.
                    Answer(Says(DialogResult.Yes),
                           Sub(w)
                               Info = CType(w, Form4).TextBox1.Text
                               w.Close()
                           End Sub,
                           Sub(w)
                               Stand = MessageText(w)
                               w.DialogResult = DialogResult.OK
                           End Sub)
                    F.NeueTransponderlistenDownloadenToolStripMenuItem.PerformClick()
                    Assert.Contains("""RTL HD"",10788", File.ReadAllText(Path.Combine(Listen, "Astra192.csv")))
                    ' lastUpgrade.txt holds the installed update, 2; Finally sets it back to 1.
                    Assert.Equal("2", File.ReadAllText(Path.Combine(Dir, "TPUpdate", "lastUpgrade.txt")).Trim())
                    Assert.False(String.IsNullOrWhiteSpace(Info))
                    ' The list chosen before is read again, so its channels are found in the new file.
                    Assert.Equal("10788", Row(F.ListView1, "RTL HD").SubItems(2).Text)
                    Add(F, "RTL HD")
                    Assert.Equal({"0001 RTL HD"}, Presort(F))
                    ' Asked again, the server has nothing newer, and the message saying so is read
                    ' into Stand.
                    F.TransponderlisteUpdatenToolStripMenuItem.PerformClick()
                    Assert.Contains("aktuellsten Stand", Stand)
                    ' A failed download is reported, and the lists stay as they were.
                    Dim Neu = TempDir()
                    ' At first the new server folder holds only an empty folder for update 3, so
                    ' this update check fails and its message is answered OK.
                    Dim Ddcg = Path.Combine(Neu, "download", "ddtool", "ddcg")
                    Directory.CreateDirectory(Path.Combine(Ddcg, "3"))
                    Server(Neu)
                    Answer(Says(DialogResult.OK))
                    F.TransponderlisteUpdatenToolStripMenuItem.PerformClick()
                    ' Now update 3 is offered, but its file list names an Astra192.csv that the
                    ' folder lacks, so the download fails part way and the old list and update 2
                    ' must stay.
                    File.WriteAllText(Path.Combine(Ddcg, "upgradeCheck.txt"), "3")
                    File.WriteAllText(Path.Combine(Ddcg, "3", "filelist.ddc"), "info.txt" & vbCrLf & "Astra192.csv" & vbCrLf)
                    File.WriteAllText(Path.Combine(Ddcg, "3", "info.txt"), "Version 3")
                    Answer(Says(DialogResult.Yes), Says(DialogResult.OK))
                    F.TransponderlisteUpdatenToolStripMenuItem.PerformClick()
                    ' No window was left without an answer, so each failure was reported in a
                    ' window the test expected.
                    Assert.Equal(0, Unanswered.Count)
                    Assert.Contains("""RTL HD"",10788", File.ReadAllText(Path.Combine(Listen, "Astra192.csv")))
                    Assert.Equal("2", File.ReadAllText(Path.Combine(Dir, "TPUpdate", "lastUpgrade.txt")).Trim())
                End Sub)
        Finally
            Server("")
            File.Delete(Path.Combine(Dir, "TPUpdate", "upgradeCheck.txt"))
            For Each Datei In Directory.GetFiles(Sicherung)
                File.Copy(Datei, Path.Combine(Listen, Path.GetFileName(Datei)), True)
            Next
            File.WriteAllText(Path.Combine(Dir, "TPUpdate", "lastUpgrade.txt"), "1")
        End Try
    End Sub

    Private Shared Sub Server(ByVal Ordner As String)
        ' Runs the stub server's start script with bash for the given folder and waits for the
        ' script to end; Finally blocks pass an empty folder.
        Dim P = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Stubs, "update-server", "start.sh") & """ " & Ordner) With {.UseShellExecute = False})
        P.WaitForExit()
    End Sub

    <Fact>
    Public Sub NewerVersionOnTheServer_IsOffered_AndItsSetupDownloaded()
        Dim Neu = TempDir()
        Dim Version = Path.Combine(Neu, "download", "channeltool")
        Directory.CreateDirectory(Path.Combine(Version, "ver0.7.0.2"))
        File.WriteAllText(Path.Combine(Version, "VersionsCheckServer.ddc"), "0.7.0.2")
        File.WriteAllText(Path.Combine(Version, "ver0.7.0.2", "setup.exe"), "neue Version")
        ' Main runs once before the stub server is pointed at the new folder.
        Run(Sub() Main())
        Server(Neu)
        Try
            Run(Sub()
                    Dim F = Main()
                    ' ComboBox1 is emptied so that the count after OnLoad shows the load filled it
                    ' again.
                    F.ComboBox1.Items.Clear()
                    ' Four windows are answered in order: the first is closed, and the next three
                    ' get Yes, No and OK; the setup.exe check after Run shows that the offered
                    ' version was downloaded.
                    Answer(Sub(w) w.Close(), Says(DialogResult.Yes), Says(DialogResult.No), Says(DialogResult.OK))
                    Raise(F, "OnLoad", EventArgs.Empty)
                    Assert.Equal(0, Unanswered.Count)
                    Assert.Equal(7, F.ComboBox1.Items.Count)
                End Sub)
            Assert.Equal("neue Version", File.ReadAllText(Path.Combine(Dir, "setup.exe")))
        Finally
            Server("")
            File.Delete(Path.Combine(Dir, "setup.exe"))
        End Try
    End Sub

    <Fact>
    Public Sub Settings_SetTheOptions_WhichClosingTheWindowSaves()
        Run(Sub()
                Dim F = Main()
                Answer(Sub(w)
                           ' Form8 sets both options, and Button1 applies them to the main form's
                           ' menu items.
                           CType(w, Form8).CheckBox3.Checked = True
                           CType(w, Form8).CheckBox4.Checked = True
                           Click(CType(w, Form8).Button1)
                       End Sub)
                F.EinstellungenToolStripMenuItem.PerformClick()
                Assert.True(F.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Checked)
                Assert.True(F.Button14.Visible)
                ' The advanced option is unchecked so that the first close saves only the
                ' encrypted option as set; the second close saves again with it off.
                F.ErweiterteOptionenAnzeigenToolStripMenuItem.Checked = False
                Raise(F, "OnFormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
                Assert.Contains("EncryptedChannels=True", File.ReadAllLines(Path.Combine(Dir, "settings.cfg")))
                F.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Checked = False
                Raise(F, "OnFormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddingAStandardList_RefusesAListedName_AndMakesTheNewOneChoosable()
        Dim Ini = Path.Combine(Dir, "TPLists", "TPLoad.ini")
        Dim Namen = Path.Combine(Dir, "TPLists", "providers.dat")
        ' Both files are kept as bytes and written back in Finally, so the added list is gone for
        ' other tests.
        Dim IniVorher = File.ReadAllBytes(Ini)
        Dim NamenVorher = File.ReadAllBytes(Namen)
        Dim Quelle = Path.Combine(TempDir(), "Eigene.csv")
        File.Copy(Path.Combine(Dir, "TPLists", "KabelBW.csv"), Quelle)
        ' Readers of TPLoad.ini that the program left open are closed before it is written.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Try
            Run(Sub()
                    Dim F = Main()
                    ' The first try uses a name that is already listed and is refused with a
                    ' message answered OK; the second try, with a new name, is accepted.
                    Answer(Sub(w)
                               CType(w, Form9).TextBox1.Text = Quelle
                               CType(w, Form9).TextBox2.Text = Astra
                               Click(CType(w, Form9).Button2)
                           End Sub,
                           Says(DialogResult.OK),
                           Sub(w)
                               CType(w, Form9).TextBox2.Text = "Eigene Liste"
                               Click(CType(w, Form9).Button2)
                           End Sub)
                    F.StandardTransponderlisteHinzufügenToolStripMenuItem.PerformClick()
                    Assert.Contains("Eigene Liste=Eigene.csv", File.ReadAllLines(Ini))
                    Assert.Contains("Eigene Liste", File.ReadAllLines(Namen))
                    WithList("Eigene Liste")
                    ' The header line is not a channel, hence the minus one.
                    Assert.Equal(File.ReadAllLines(Quelle).Length - 1, F.ListView1.Items.Count)
                    ' Removed from the combo so that later tests see the usual seven lists.
                    F.ComboBox1.Items.Remove("Eigene Liste")
                End Sub)
        Finally
            GC.Collect()
            GC.WaitForPendingFinalizers()
            File.WriteAllBytes(Ini, IniVorher)
            File.WriteAllBytes(Namen, NamenVorher)
            File.Delete(Path.Combine(Dir, "TPLists", "Eigene.csv"))
        End Try
    End Sub

    <Fact>
    Public Sub Print_SendsThePresortToThePrinter()
        Dim Ausgabe = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' The printout is expected as a new file in the PDF folder under the user profile, so the
        ' files there are counted first.
        Dim Vorher = If(Directory.Exists(Ausgabe), Directory.GetFiles(Ausgabe).Length, 0)
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "ZDF HD")
                ' drucken's Button1 starts printing, a message is answered OK, and the last window
                ' is closed.
                Answer(Sub(w) Click(CType(w, drucken).Button1), Says(DialogResult.OK), Sub(w) w.Close())
                F.KanallisteDruckenToolStripMenuItem.PerformClick()
            End Sub)
        Dim Bis = Now.AddSeconds(30)
        ' Waits up to 30 seconds for the new file, checking every half second.
        Do While Now < Bis AndAlso (Not Directory.Exists(Ausgabe) OrElse Directory.GetFiles(Ausgabe).Length = Vorher)
            Threading.Thread.Sleep(500)
        Loop
        Assert.Equal(Vorher + 1, Directory.GetFiles(Ausgabe).Length)
    End Sub

End Class
