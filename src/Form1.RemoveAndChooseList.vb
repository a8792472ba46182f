' Manages the pre-sort list ListView3 in three ways. It moves a selected channel up or down by
' rewriting its four-digit position number in column 0 and re-sorting. It removes selected
' channels and copies their matching rows from ListView4 back into ListView1. It loads a
' transponder list chosen in ComboBox1 from the name=file pairs in TPLists\TPLoad.ini. Position
' numbers are kept as zero-padded text so that the list's ascending text sort matches numeric
' order, and items sharing one number form a merged block that the move-down code refuses to enter
' or leave.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports Microsoft.Win32


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds a copy of TextBox3's text, refreshed on each change of that box, so it can be read as
    ''' a plain string.
    ''' </summary>
    Public TextBoxx3 As String

    ''' <summary>
    ''' WithEvents lets the Handles clauses in this class attach their handlers to these controls.
    ''' </summary>
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label

    ''' <summary>
    ''' Moves the first selected item of ListView3 one place up by lowering its position number by
    ''' one; for index 0 only the list gets focus. With nothing selected, reading SelectedItems(0)
    ''' throws before any error trap is active.
    ''' </summary>
    Private Sub KanalRauf3()

        Dim index3 As Integer


        index3 = ListView3.SelectedItems(0).Index

        If index3 <= 0 Then
            ListView3.Select()
        Else

            Dim KABELID3, KanalAuf3, KanalAuf4, KanalAuf5, KanalAuf6 As String


            ' Once executed, On Error Resume Next stays in effect for the rest of this procedure,
            ' so reads past either end of the list, and any later failing step, are skipped
            ' instead of raising.
            On Error Resume Next

            KABELID3 = ListView3.Items(index3).SubItems(0).Text
            KanalAuf3 = ListView3.Items(index3 - 1).SubItems(0).Text

            On Error Resume Next
            KanalAuf4 = ListView3.Items(index3 - 2).SubItems(0).Text

            On Error Resume Next
            KanalAuf5 = ListView3.Items(index3 + 1).SubItems(0).Text

            On Error Resume Next
            KanalAuf6 = ListView3.Items(index3 + 2).SubItems(0).Text


            ' The text is converted to a number for the subtraction and back to text on
            ' assignment, so "0005" becomes 4 and then "4"; the padding below restores four
            ' digits, giving "0004", while values with four or more digits stay as they are.
            KABELID3 = ListView3.SelectedItems(0).Text
            KABELID3 = KABELID3 - 1
            Dim Zaheler31 As Integer
            Zaheler31 = KABELID3.Length
            If Zaheler31 = 1 Then
                KABELID3 = "000" + KABELID3
            End If
            If Zaheler31 = 2 Then
                KABELID3 = "00" + KABELID3
            End If
            If Zaheler31 = 3 Then
                KABELID3 = "0" + KABELID3
            End If


            ListView3.SelectedItems(0).Text = KABELID3

            Dim CX31 As Integer
            CX31 = 0

            ' Counts how many items now carry the new number, the selected one included; 1 means
            ' the number was free, 2 means it collided with one other item.
            Dim dupecheck3 As Integer
            For dupecheck3 = 0 To ListView3.Items.Count - 1
                If ListView3.Items(dupecheck3).Text = KABELID3 Then
                    CX31 = CX31 + 1
                End If
            Next

            ' Setting Sorting to None and back to Ascending forces a re-sort, since assigning the
            ' current value again does not; the sort compares item text, which is why the numbers
            ' are zero-padded.
            If CX31 = 1 Then
                ListView3.Sorting = SortOrder.None
                ListView3.Sorting = SortOrder.Ascending
            Else

                ' On a collision the item directly above is taken as the one holding the same
                ' number and is raised by one, so the two swap: with 0004 above a selected 0005,
                ' the selected becomes 0004, the one above 0005, and the re-sort puts the selected
                ' item first.
                If CX31 = 2 Then
                    index3 = ListView3.SelectedItems(0).Index

                    KABELID3 = ListView3.Items(index3 - 1).Text
                    KABELID3 = KABELID3 + 1

                    Dim Zaheler32 As Integer
                    Zaheler32 = KABELID3.Length
                    If Zaheler32 = 1 Then
                        KABELID3 = "000" + KABELID3
                    End If
                    If Zaheler32 = 2 Then
                        KABELID3 = "00" + KABELID3
                    End If
                    If Zaheler32 = 3 Then
                        KABELID3 = "0" + KABELID3
                    End If

                    ListView3.Items(index3 - 1).Text = KABELID3
                    ListView3.Sorting = SortOrder.None
                    ListView3.Sorting = SortOrder.Ascending


                Else
                    ' With three or more equal numbers only a re-sort happens and no neighbour is
                    ' changed.
                    If CX31 > 2 Then
                        ListView3.Sorting = SortOrder.None
                        ListView3.Sorting = SortOrder.Ascending
                    Else

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ListView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.Click
        ListView3.MultiSelect = False
        ListView3.MultiSelect = True
    End Sub

    ''' <summary>
    ''' Ctrl+A selects every item, Delete removes the selection through Button5, F12 calls
    ''' Kanalrunter2 and F11 calls Kanalrauf4.
    ''' </summary>
    Private Sub ListView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView3.KeyDown
        If e.Control = True And e.KeyCode = Keys.A Then
            Dim TVItem As ListViewItem
            For Each TVItem In ListView3.Items
                TVItem.Selected = True
            Next
        End If

        If e.KeyCode = Keys.Delete Then
            Button5.PerformClick()
        End If

        If e.KeyCode = Keys.F12 Then
            Kanalrunter2()
        End If

        If e.KeyCode = Keys.F11 Then
            Kanalrauf4()
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking an item removes it the same way as the Delete key.
    ''' </summary>
    Private Sub ListView3_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView3.MouseDoubleClick
        Button5.PerformClick()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Moves the selected item one place down by raising its position number, after reading two
    ''' neighbours on each side; reads beyond the list ends are skipped by On Error Resume Next,
    ''' which also stays active for every later line. Comparing these strings with arithmetic
    ''' results converts them to numbers.
    ''' </summary>
    Private Sub KanalRunter()

        Dim index3 As Integer
        Dim KABELID3, KanalRunter2, KanalRunter3, KanalRunter4, KanalRunter5 As String

        index3 = ListView3.SelectedItems(0).Index

        KABELID3 = ListView3.Items(index3).SubItems(0).Text
        On Error Resume Next
        KanalRunter2 = ListView3.Items(index3 + 1).SubItems(0).Text
        On Error Resume Next
        KanalRunter3 = ListView3.Items(index3 + 2).SubItems(0).Text
        On Error Resume Next
        KanalRunter4 = ListView3.Items(index3 - 1).SubItems(0).Text
        On Error Resume Next
        KanalRunter5 = ListView3.Items(index3 - 2).SubItems(0).Text

        ' If the next item is one higher and the item after it has the same number, those two form
        ' a merged block and moving into it is refused: with 0003 selected above 0004 and 0004,
        ' the message appears and nothing changes.
        If KABELID3 = KanalRunter2 - 1 And KanalRunter2 = KanalRunter3 Then
            MsgBox("Das verschieben in einen zusammengeführten Block ist nicht möglich !", MsgBoxStyle.Critical)
        Else
            ' An equal number directly below or above means the selected item itself belongs to a
            ' merged block, so moving it out is refused.
            If KABELID3 = KanalRunter2 Or KABELID3 = KanalRunter4 Then
                MsgBox("Das verschieben aus einen zusammengeführten Block ist nicht möglich !", MsgBoxStyle.Critical)
            Else
                ' When the next number is exactly one higher, the two items swap numbers: 0003
                ' over 0004 becomes 0004 over 0003, and the re-sort puts them in the new order.
                If KanalRunter2 = KABELID3 + 1 Then

                    KABELID3 = KABELID3 + 1
                    Dim Zaheler77 As Integer
                    Zaheler77 = KABELID3.Length
                    If Zaheler77 = 1 Then
                        KABELID3 = "000" + KABELID3
                    End If
                    If Zaheler77 = 2 Then
                        KABELID3 = "00" + KABELID3
                    End If
                    If Zaheler77 = 3 Then
                        KABELID3 = "0" + KABELID3
                    End If


                    ListView3.Items(index3).SubItems(0).Text = KABELID3

                    ' The index is taken again from the selection and moved one down to reach the
                    ' neighbour, whose number is lowered by one and padded like the first.
                    index3 = ListView3.SelectedItems(0).Index + 1
                    KABELID3 = ListView3.Items(index3).SubItems(0).Text
                    KABELID3 = KABELID3 - 1
                    Dim Zaheler78 As Integer
                    Zaheler78 = KABELID3.Length
                    If Zaheler78 = 1 Then
                        KABELID3 = "000" + KABELID3
                    End If
                    If Zaheler78 = 2 Then
                        KABELID3 = "00" + KABELID3
                    End If
                    If Zaheler78 = 3 Then
                        KABELID3 = "0" + KABELID3
                    End If


                    ListView3.Items(index3).SubItems(0).Text = KABELID3
                    ListView3.Select()
                    ListView3.Sorting = SortOrder.None
                    ListView3.Sorting = SortOrder.Ascending
                    ListView3.Select()


                Else

                    ' With a gap below, such as 0003 followed by 0006, the number is only raised
                    ' to 0004 and no re-sort is needed because the order is unchanged.
                    KABELID3 = KABELID3 + 1
                    Dim Zaheler7 As Integer
                    Zaheler7 = KABELID3.Length
                    If Zaheler7 = 1 Then
                        KABELID3 = "000" + KABELID3
                    End If
                    If Zaheler7 = 2 Then
                        KABELID3 = "00" + KABELID3
                    End If
                    If Zaheler7 = 3 Then
                        KABELID3 = "0" + KABELID3
                    End If


                    ListView3.Items(index3).SubItems(0).Text = KABELID3
                    ListView3.Select()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Button3 runs Kanalrunter2, the same call F12 makes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Kanalrunter2()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBoxx3 = TextBox3.Text
    End Sub

    ''' <summary>
    ''' Only digits 0 to 9 (codes 48 to 57) and Backspace (8) reach TextBox2; any other typed
    ''' character is marked handled and dropped.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
                ' Zulassen

            Case Else
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Removes every selected item from ListView3 and, for each, copies its matching channel row
    ''' from ListView4 into ListView1. A row matches when its columns 0, 1, 3, 4 and 5 equal the
    ''' item's name, Radio, ONID, TSID and SID (columns 1, 3, 5, 6 and 7 here).
    ''' </summary>
    Private Sub Entfernen()
        Dim Radio, Frequenz, ONID, TSID, Quelle As String
        Dim Index As Integer
        Dim SID As String
        Dim Sendername As String


        Dim ix As Integer = 0
        ' All selected items are read before any is removed, since removing first would shift
        ' indexes and shrink SelectedItems.
        For ix = 0 To ListView3.SelectedItems.Count - 1
            Try
                Index = ListView3.SelectedItems(ix).Index
                Sendername = ListView3.Items(Index).SubItems(1).Text
                Radio = ListView3.Items(Index).SubItems(3).Text
                Frequenz = ListView3.Items(Index).SubItems(4).Text
                ONID = ListView3.Items(Index).SubItems(5).Text
                TSID = ListView3.Items(Index).SubItems(6).Text
                SID = ListView3.Items(Index).SubItems(7).Text
                Quelle = ListView3.Items(Index).SubItems(9).Text

                If Frequenz = Nothing Then
                    Frequenz = "ReloadList"
                End If
            Catch ex As Exception
                ' Leaving here skips the removal below, so no selected item is removed, while
                ' channels already copied to ListView1 stay there.
                Dim logWriter As New System.IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
                logWriter.WriteLine(Now & ": " & ex.ToString)
                logWriter.Close()
                Exit Sub
            End Try

            Dim ik As Integer = 0
            ' Only the first matching ListView4 row is copied, because of Exit For; a selected
            ' item with no match is still removed but adds nothing to ListView1.
            For ik = 0 To ListView4.Items.Count - 1
                If ListView4.Items(ik).SubItems(0).Text = Sendername And ListView4.Items(ik).SubItems(1).Text = Radio _
                    And ListView4.Items(ik).SubItems(3).Text = ONID And ListView4.Items(ik).SubItems(4).Text = TSID _
                    And ListView4.Items(ik).SubItems(5).Text = SID Then

                    ' The new ListView1 row takes columns 0 to 7 of the ListView4 row in the same
                    ' order.
                    Dim lvi As ListViewItem = ListView1.Items.Add(ListView4.Items(ik).SubItems(0).Text)
                    lvi.SubItems.Add(ListView4.Items(ik).SubItems(1).Text)
                    lvi.SubItems.Add(ListView4.Items(ik).SubItems(2).Text)
                    lvi.SubItems.Add(ListView4.Items(ik).SubItems(3).Text)
                    lvi.SubItems.Add(ListView4.Items(ik).SubItems(4).Text)
                    lvi.SubItems.Add(ListView4.Items(ik).SubItems(5).Text)
                    lvi.SubItems.Add(ListView4.Items(ik).SubItems(6).Text)
                    lvi.SubItems.Add(ListView4.Items(ik).SubItems(7).Text)
                    lvi = Nothing

                    Exit For
                End If
            Next ik

        Next ix

        Dim Eintrag As ListViewItem
        For Each Eintrag In ListView3.SelectedItems
            ListView3.Items.Remove(Eintrag)
        Next

        ' Appending a space and removing it leaves TextBox1 with its old text but changes Text
        ' twice, which raises TextChanged for its handlers; an empty box is skipped.
        If TextBox1.Text = "" Then
        Else

            TextBox1.Text = TextBox1.Text & " "
            TextBox1.Text = TextBox1.Text.Remove(TextBox1.Text.Length - 1)
            ListView3.Select()
            ListView3.MultiSelect = False
            ListView3.MultiSelect = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the selection and then selects the item that took the place of the first removed
    ''' one, so repeated Delete presses walk down the list.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim AuswahlIndex As Integer
        Try
            ' This is the index of the first selected item before removal. With nothing selected
            ' it fails, the error is logged, and AuswahlIndex stays 0.
            AuswahlIndex = ListView3.SelectedItems(0).Index

        Catch ex As Exception
            Dim logWriter As New System.IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            logWriter.WriteLine(Now & ": " & ex.ToString)
            logWriter.Close()
        End Try

        Entfernen()

        ' After removal, the item that followed sits at the old index: removing index 5 of 10
        ' selects the new item 5. If the last item was removed, Items(AuswahlIndex) is out of
        ' range and the one before is selected, such as index 8 after removing index 9 of 10; that
        ' first failure is still logged.
        Try
            ListView3.Items(AuswahlIndex).Selected = True
            ListView3.SelectedItems(0).EnsureVisible()
            ListView3.Select()
        Catch ex As Exception

            Try
                ListView3.Items(AuswahlIndex - 1).Selected = True
                ListView3.SelectedItems(0).EnsureVisible()
                ListView3.Select()
            Catch
            End Try

            Dim logWriter As New System.IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            logWriter.WriteLine(Now & ": " & ex.ToString)
            logWriter.Close()
        End Try


        ' The status label shows the new count, and if the menu option for automatically closing
        ' gaps is checked, Button12's handler runs with the same arguments.
        ToolStripStatusLabel2.Text = "Sender in Vorsortierung: " & ListView3.Items.Count
        If LückenInVorsortierungAutomatischSchließenToolStripMenuItem.CheckState = CheckState.Checked Then
            Button12_Click(sender, e)
        End If

        ' The move, remove and Button12 buttons stay enabled only while the list has items.
        If ListView3.Items.Count = 0 Then
            Button2.Enabled = False
            Button3.Enabled = False
            Button5.Enabled = False
            Button12.Enabled = False
        Else
            Button2.Enabled = True
            Button3.Enabled = True
            Button5.Enabled = True
            Button12.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListView2.Sorting = SortOrder.Ascending
    End Sub

    ''' <summary>
    ''' Loads the transponder list chosen in ComboBox1. It first resets ComboBox3 to its single
    ''' no-filter entry, then finds the list's file name in TPLoad.ini and calls LoadTP. Combo3Reset
    ''' is set before ComboBox3 changes its selection.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim Antwort As MsgBoxResult
        OpenFileDialog2.FileName = Nothing
        Label10.Visible = False
        ComboBox3.Items.Clear()
        Combo3Reset = True
        ComboBox3.Items.Add("<<< Kein Programmanbieter Filter >>>")
        ComboBox3.SelectedItem = "<<< Kein Programmanbieter Filter >>>"

        ' Label15 is set to "False" only when an entry is selected.
        If ComboBox1.SelectedIndex = -1 Then

        Else
            Label15.Text = "False"
        End If


        Dim Auswahl As String = ComboBox1.SelectedItem

        Dim Teile() As String

        Dim Zeile As String
        ' TPLoad.ini is read as UTF-8, one entry per line in the form name=file.
        Dim reader2 As New StreamReader(Application.StartupPath & "\TPLists\TPLoad.ini", System.Text.Encoding.UTF8)

        ' In Visual Basic a string equals Nothing also when it is empty, so an empty ComboBox1
        ' text closes the reader and leaves without loading anything.
        If ComboBox1.Text = Nothing Then
            reader2.Close()
            Exit Sub
        Else


            ' Each line is split at "=", and the first line whose left part equals the selected
            ' item sets TransponderListeLaden to that file inside TPLists; for "Name=List.csv" the
            ' path ends in TPLists\List.csv. Text after a second "=" is not part of Teile(1).
            Do
                Zeile = reader2.ReadLine()
                Teile = Zeile.Split("="c)
                If Teile(0) = Auswahl Then
                    TransponderListeLaden = Application.StartupPath & "\TPLists\" & Teile(1)
                    Exit Do

                End If

            Loop Until reader2 Is Nothing

            Antwort = MsgBoxResult.No

            ' When Antwort is Yes, the list path is written under the current user's
            ' TransponderLists registry key with a fixed value name for each of seven known file
            ' names; any other file first shows Form6 as a dialog and uses TPMapping as the value
            ' name.
            If Antwort = MsgBoxResult.Yes Then

                If Teile(1) = "Astra192.csv" Then _
                    Dim TPR01 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True) : TPR01.SetValue("ASTRA192", TransponderListeLaden)
                If Teile(1) = "Hotbird130.csv" Then _
                    Dim TPR02 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True) : TPR02.SetValue("HB130", TransponderListeLaden)
                If Teile(1) = "Astra235.csv" Then _
                    Dim TPR03 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True) : TPR03.SetValue("ASTRA235", TransponderListeLaden)
                If Teile(1) = "Astra282.csv" Then _
                    Dim TPR04 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True) : TPR04.SetValue("ASTRA282", TransponderListeLaden)
                If Teile(1) = "KabelBW.csv" Then _
                    Dim TPR06 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True) : TPR06.SetValue("KABELBW", TransponderListeLaden)
                If Teile(1) = "KabelDeutschland.csv" Then _
                    Dim TPR07 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True) : TPR07.SetValue("KABELDE", TransponderListeLaden)
                If Teile(1) = "UnityMedia.csv" Then _
                    Dim TPR08 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True) : TPR08.SetValue("KABELUM", TransponderListeLaden)

                If Teile(1) = "KabelDeutschland.csv" Or Teile(1) = "UnityMedia.csv" Or Teile(1) = "KabelBW.csv" _
                    Or Teile(1) = "Astra282.csv" Or Teile(1) = "Astra235.csv" Or Teile(1) = "Astra192.csv" _
                    Or Teile(1) = "Hotbird130.csv" Then
                Else
                    Form6.ShowDialog()
                    Dim TPR09 As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Digital Devices\DVBCineConfig\TransponderLists\", True)
                    TPR09.SetValue(TPMapping, TransponderListeLaden)
                End If
            End If

        End If

        ' LoadTP runs after TransponderListeLaden is set, then TextBox1_TextChanged is called
        ' directly with this event's arguments; the reader is closed only at the end.
        LoadTP()
        TextBox1_TextChanged(sender, e)
        reader2.Close()
    End Sub

End Class
