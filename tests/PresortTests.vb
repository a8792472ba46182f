''' <summary>
''' Checks the presort list, ListView3, where channels taken from the channel list are numbered,
''' moved, renumbered and removed. Each test loads a standard list with WithList and adds channels
''' with Add. It then drives keys, buttons and the edit panel, and compares Presort(F), one "number
''' name" string per row, with the expected order. Where a step opens a choice dialog, its answer is
''' queued with Answer before the click that shows it, because the dialog is modal and is answered
''' from the UI module's timer.
''' </summary>
Public Class PresortTests

    <Fact>
    Public Sub DoubleClick_AddsTheChannelWithItsRawLine_AndDelete_GivesItBack()
        Run(Sub()
                Dim F = WithList(Astra)
                Dim Vorher = F.ListView1.Items.Count
                ' Adding moves the channel: it leaves ListView1, which is one row shorter, and
                ' becomes presort row 0001.
                Add(F, "Das Erste HD")
                Dim Kanal = F.ListView3.Items(0)
                Assert.Equal("0001", Kanal.Text)
                Assert.Equal("Das Erste HD", Kanal.SubItems(1).Text)
                ' Column 9 records the list the channel came from, the same value that was passed
                ' to WithList.
                Assert.Equal(Astra, Kanal.SubItems(9).Text)
                ' Column 10 keeps the channel's raw line from the list, quoted number and name
                ' first, so the channel can be saved and rebuilt later.
                Assert.Equal("""1"",""Das Erste HD"",11494,22000,H,1,1019,10301,0,0,0,""ARD""", Kanal.SubItems(10).Text)
                Assert.Equal(Vorher - 1, F.ListView1.Items.Count)
                Kanal.Selected = True
                ' Delete returns the selected presort channel to the channel list, so both counts
                ' are back where they started.
                Key(F.ListView3, Keys.Delete)
                Assert.Equal(0, F.ListView3.Items.Count)
                Assert.Equal(Vorher, F.ListView1.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub F11AndF12_MoveTheSelectedChannel()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "arte HD", "ZDF HD")
                Assert.Equal({"0001 Das Erste HD", "0002 arte HD", "0003 ZDF HD"}, Presort(F))
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(2).Selected = True
                ' F11 moves the selected row up one place by swapping numbers with the row above:
                ' ZDF HD goes from 0003 to 0002, then to 0001, and F12 moves it down one place
                ' again.
                Key(F.ListView3, Keys.F11)
                Assert.Equal({"0001 Das Erste HD", "0002 ZDF HD", "0003 arte HD"}, Presort(F))
                Key(F.ListView3, Keys.F11)
                Assert.Equal({"0001 ZDF HD", "0002 Das Erste HD", "0003 arte HD"}, Presort(F))
                Key(F.ListView3, Keys.F12)
                Assert.Equal({"0001 Das Erste HD", "0002 ZDF HD", "0003 arte HD"}, Presort(F))
                Add(F, "VOX", "ATV")
                ' Clearing row 3's number leaves one row without a number; after F11 on arte HD,
                ' ATV still has 0005 and the unnumbered row comes last with only the space, so the
                ' move changed just the two rows it swapped.
                F.ListView3.Items(3).Text = ""
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(2).Selected = True
                Key(F.ListView3, Keys.F11)
                Assert.Equal({"0001 Das Erste HD", "0002 arte HD", "0003 ZDF HD", "0005 ATV", " VOX"}, Presort(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub NachUnten_IntoTheLastBlock_JoinsIt()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "arte HD", "ZDF HD", "ZDF", "VOX", "ATV")
                ' Giving ATV the same number as VOX makes 0005 a block of two rows that share one
                ' number, and it is the last block.
                F.ListView3.Items(5).Text = "0005"
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(3).Selected = True
                ' Button3 moves ZDF down into that last block: it joins the block at its end, and
                ' the whole block takes ZDF's former number 0004, so no number is left unused.
                F.Button3.PerformClick()
                Assert.Equal({"0001 Das Erste HD", "0002 arte HD", "0003 ZDF HD", "0004 VOX", "0004 ATV", "0004 ZDF"}, Presort(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub EditItem_RenamesTheChannel()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "arte HD")
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(1).Selected = True
                ' The edit item disables the presort and fills TextBox2 with the row's number and
                ' TextBox3 with its name; Button4 applies them and enables the list again.
                F.KanalBearbeitenToolStripMenuItem.PerformClick()
                Assert.False(F.ListView3.Enabled)
                Assert.Equal("0002", F.TextBox2.Text)
                Assert.Equal("arte HD", F.TextBox3.Text)
                F.TextBox3.Text = "Arte"
                F.Button4.PerformClick()
                Assert.True(F.ListView3.Enabled)
                ' The new name is checked in column 2, which is separate from the list name held
                ' in column 1.
                Assert.Equal("Arte", F.ListView3.Items(1).SubItems(2).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditItem_TakenNumber_SwapsOrGroups_AsTheDialogSays()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "arte HD", "ZDF HD")
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(2).Selected = True
                F.KanalBearbeitenToolStripMenuItem.PerformClick()
                ' Number 1 is taken, so Button4 shows the MsgBoxBialog choice; Tauschen swaps the
                ' numbers, so ZDF HD gets 0001 and the former 0001 row gets 0003.
                F.TextBox2.Text = "1"
                Answer(Sub(w) Click(CType(w, WindowsApplication1.MsgBoxBialog).Tauschen_Button))
                F.Button4.PerformClick()
                Assert.Equal({"0001 ZDF HD", "0002 arte HD", "0003 Das Erste HD"}, Presort(F))
                F.KanalBearbeitenToolStripMenuItem.PerformClick()
                ' The result shows that the row at 0001 is the one edited here: Gruppieren gives
                ' it the taken number 2, so two rows share 0002 and 0001 is left unused.
                F.TextBox2.Text = "2"
                Answer(Sub(w) Click(CType(w, WindowsApplication1.MsgBoxBialog).Gruppieren_Button))
                F.Button4.PerformClick()
                Assert.Equal({"0002", "0002", "0003"}, F.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub EditItem_FreeNumber_Insert_GivesTheChannelThatNumber()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "arte HD", "ZDF HD")
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(0).Selected = True
                F.KanalBearbeitenToolStripMenuItem.PerformClick()
                ' 9 is free, so the other dialog, MsgBoxBialog2, asks; Insert gives only the
                ' edited row the new number and leaves 0001 unused.
                F.TextBox2.Text = "9"
                Answer(Sub(w) Click(CType(w, WindowsApplication1.MsgBoxBialog2).Insert_Button))
                F.Button4.PerformClick()
                Assert.Equal({"0002 arte HD", "0003 ZDF HD", "0009 Das Erste HD"}, Presort(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub EditItem_FreeNumber_Move_ShiftsTheChannelsBetween()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "arte HD", "ZDF HD", "ZDF")
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(1).Selected = True
                F.KanalBearbeitenToolStripMenuItem.PerformClick()
                F.TextBox2.Text = "9"
                ' Move shifts each row between the old and the new number up by one: 0003 and 0004
                ' become 0002 and 0003, and arte HD takes 0009.
                Answer(Sub(w) Click(CType(w, WindowsApplication1.MsgBoxBialog2).Move_Button))
                F.Button4.PerformClick()
                Assert.Equal({"0001 Das Erste HD", "0002 ZDF HD", "0003 ZDF", "0009 arte HD"}, Presort(F))
                ' Down to a number before the next one's, and up past the first row's number.
                Dim Bewegen = Sub(Zeile As Integer, Nummer As String)
                                  F.ListView3.SelectedItems.Clear()
                                  F.ListView3.Items(Zeile).Selected = True
                                  F.KanalBearbeitenToolStripMenuItem.PerformClick()
                                  F.TextBox2.Text = Nummer
                                  Answer(Sub(w) Click(CType(w, WindowsApplication1.MsgBoxBialog2).Move_Button))
                                  F.Button4.PerformClick()
                              End Sub
                ' Moving row 0 to 5, below the next number 9, shifts only the rows at 0002 and
                ' 0003, which become 0001 and 0002.
                Bewegen(0, "5")
                Assert.Equal({"0001 ZDF HD", "0002 ZDF", "0005 Das Erste HD", "0009 arte HD"}, Presort(F))
                F.ListView3.SelectedItems.Clear()
                F.ListView3.Items(0).Selected = True
                Key(F.ListView3, Keys.Delete)
                ' After the delete the rows are 0002 ZDF, 0005 and 0009; moving the 0005 row up to
                ' 1, below the first number, shifts ZDF down from 0002 to 0003.
                Bewegen(1, "1")
                Assert.Equal({"0001 Das Erste HD", "0003 ZDF", "0009 arte HD"}, Presort(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseGaps_AndRenumber_NumberThePresortWithoutHoles()
        Run(Sub()
                Dim F = WithList(Astra)
                Add(F, "Das Erste HD", "arte HD", "ZDF HD")
                ' Numbers 0004 and 0009 leave holes; Button12 closes them in row order, giving
                ' 0002 and 0003.
                F.ListView3.Items(1).Text = "0004"
                F.ListView3.Items(2).Text = "0009"
                F.Button12.PerformClick()
                Assert.Equal({"0001 Das Erste HD", "0002 arte HD", "0003 ZDF HD"}, Presort(F))
                F.ListView3.Items(1).Text = "0001"
                ' Two rows now share 0001; Button1 asks first and, answered Yes, numbers every row
                ' from 0001 by its place.
                Answer(Says(DialogResult.Yes))
                F.Button1.PerformClick()
                Assert.Equal({"0001 Das Erste HD", "0002 arte HD", "0003 ZDF HD"}, Presort(F))
            End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedOptions_ShowAddAll_WhichAddsTheWholeList()
        Run(Sub()
                Dim F = WithList(Astra)
                Dim Alle = F.ListView1.Items.Count
                F.ErweiterteOptionenAnzeigenToolStripMenuItem.PerformClick()
                Assert.True(F.Button14.Visible)
                ' Button14 adds every channel-list row, numbered from 0001 in list order.
                F.Button14.PerformClick()
                Assert.Equal(Alle, F.ListView3.Items.Count)
                Assert.Equal("0001 Das Erste HD", Presort(F)(0))
                ' Added again, the list is appended after the last number.
                F.Button14.PerformClick()
                ' Added a second time, numbering goes on after the last number, so the first
                ' channel's copy gets Alle + 1: with 500 rows that is 0501.
                Assert.Equal((Alle + 1).ToString("0000") & " Das Erste HD", Presort(F)(Alle))
                F.ErweiterteOptionenAnzeigenToolStripMenuItem.PerformClick()
                Assert.False(F.Button14.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewPresort_EmptiesIt_AfterAsking()
        Run(Sub()
                Dim F = WithList(Astra)
                Dim Alle = F.ListView1.Items.Count
                Add(F, "Das Erste HD")
                ' Answered No, the question leaves the presort as it is; answered Yes, it empties
                ' the presort and its channel goes back to the channel list.
                Answer(Says(DialogResult.No))
                F.NeueVorsortierungToolStripMenuItem.PerformClick()
                Assert.Equal(1, F.ListView3.Items.Count)
                Answer(Says(DialogResult.Yes))
                F.NeueVorsortierungToolStripMenuItem.PerformClick()
                Assert.Equal(0, F.ListView3.Items.Count)
                Assert.Equal(Alle, F.ListView1.Items.Count)
            End Sub)
    End Sub

End Class
