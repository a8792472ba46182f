' Renumbers and reorders the four-digit channel numbers shown as item text in ListView3 so that
' the selected channel moves one place up or down. Items that share a number form a merged block.
' The routines compare the selected text with the items one and two rows above and below it, and
' from that decide whether to swap numbers with a neighbour, join a block, leave a block or shift
' every later number by one. Numbers are kept as strings, so arithmetic relies on VB's implicit
' string-to-number conversion, and results are padded back to four digits, mostly by NullGen
' writing the shared DEintrag field. After renumbering, the list is re-sorted and the item is
' refocused and scrolled into view; Button2 starts the upward move through Kanalrauf4.
Imports System
Imports System.Xml.XPath
Imports System.Xml.Schema

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Working number shared by Kanalrauf4, Kanalrunter2, KanalRauf2 and NullGen. NullGen pads this
    ''' field in place, so a caller must store the raw number here before calling it and read the
    ''' padded value back from here.
    ''' </summary>
    Public DEintrag As String

    ''' <summary>
    ''' Moves the single selected item one row up by removing it and reinserting it at Index - 1,
    ''' then reselects, scrolls to and focuses it. Returns True only when a move happened; with zero
    ''' or several selected items, or with the item already at row 0, it reaches End Function and
    ''' returns the Boolean default False.
    ''' </summary>
    Public Function lvItem_Up(ByVal sender As ListView) As Boolean
        Dim Index As Integer
        Dim Item As ListViewItem
        With sender
            If .SelectedItems.Count = 1 Then
                Item = .SelectedItems(0)
                Index = Item.Index
                If Index > 0 Then
                    ' The item is removed before it is inserted again, because a ListViewItem that
                    ' still belongs to a list cannot be added a second time.
                    .SelectedItems(0).Remove()
                    .Items.Insert(Index - 1, Item)
                    ' Selection and focus are set again after the reinsert so the moved item stays
                    ' the current one for the next click.
                    Item.Selected = True
                    Item.EnsureVisible()
                    Item.Focused = True
                    Return True
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Mirror of lvItem_Up: moves the single selected item to Index + 1 unless it is the last row,
    ''' and returns False when nothing moved.
    ''' </summary>
    Public Function lvItem_Down(ByVal sender As ListView) As Boolean
        Dim Index As Integer
        Dim Item As ListViewItem
        With sender
            If .SelectedItems.Count = 1 Then
                Item = .SelectedItems(0)
                Index = Item.Index
                If Index < .Items.Count - 1 Then
                    .SelectedItems(0).Remove()
                    .Items.Insert(Index + 1, Item)
                    Item.Selected = True
                    Item.EnsureVisible()
                    Item.Focused = True
                    Return True
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Moves the selected channel one number up when no merged block is involved: a gap above only
    ''' lowers the number, while an adjacent number swaps both number and row with the item above.
    ''' SelectedItems(0) is read before any error handler is set, so calling this with nothing
    ''' selected raises an exception.
    ''' </summary>
    Private Sub KanalRauf()
        Dim event1 As Integer
        event1 = ListView3.SelectedItems(0).Index
        ' Row 0 cannot move up, so the list only gets the focus back.
        If event1 <= 0 Then
            ListView3.Select()
            Exit Sub
        End If
        Dim Eintrag As String
        Dim Eintrag1 As String
        Dim Eintrag2 As String
        Dim Eintrag3 As String
        Dim Eintrag4 As String
        Eintrag = ListView3.Items(event1).SubItems(0).Text
        Eintrag1 = ListView3.Items(event1 - 1).SubItems(0).Text
        ' From here to the end of the method On Error Resume Next stays in force, so a read past
        ' either end of the list is skipped and leaves Eintrag2 to Eintrag4 as Nothing.
        On Error Resume Next
        Eintrag2 = ListView3.Items(event1 - 2).SubItems(0).Text
        On Error Resume Next
        Eintrag3 = ListView3.Items(event1 + 1).SubItems(0).Text
        On Error Resume Next
        Eintrag4 = ListView3.Items(event1 + 2).SubItems(0).Text

        ' The + 1 turns the text into a number, so this is a numeric test. With 0003, 0003, 0004
        ' (selected), 4 = 3 + 1 and the two items above are equal, so moving up would land in a
        ' merged block, which is refused.
        If Eintrag = Eintrag1 + 1 And Eintrag1 = Eintrag2 Then

            MsgBox("Das verschieben in einen zusammengeführten Block ist nicht möglich !", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A selected item that shares its number with the item directly above or below belongs to
        ' a merged block and is not moved.
        If Eintrag = Eintrag1 Or Eintrag = Eintrag3 Then
            MsgBox("Das verschieben aus einen zusammengeführten Block ist nicht möglich !", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Adjacent numbers: the selected item and the one above swap numbers and rows, so 0004,
        ' 0005 (selected) becomes 0004 (selected), 0005.
        If Eintrag1 = Eintrag - 1 Then
            If Eintrag = 0 Or Eintrag = Eintrag1 Then
                Exit Sub
            End If
            ' A string minus an Integer yields a number, so 0005 becomes 4. The length of the
            ' result (1 here) picks how many zeros restore the four-digit form, giving 0004;
            ' lengths of 4 or more are left as they are.
            Eintrag = Eintrag - 1
            Dim Eintragidl As Integer
            Eintragidl = Eintrag.Length
            If Eintragidl = 1 Then
                Eintrag = "000" & Eintrag
            End If

            If Eintragidl = 2 Then
                Eintrag = "00" & Eintrag
            End If

            If Eintragidl = 3 Then
                Eintrag = "0" & Eintrag
            End If

            ListView3.Items(event1).SubItems(0).Text = Eintrag
            lvItem_Up(ListView3)
            ListView3.Select()

            ' After the move, the item that used to be above sits directly below the selection, so
            ' it is found at the selected index + 1 and gets the incremented number.
            event1 = ListView3.SelectedItems(0).Index + 1
            Eintrag = ListView3.Items(event1).SubItems(0).Text
            Eintrag = Eintrag + 1

            Dim Eintragid As Integer
            Eintragid = Eintrag.Length
            If Eintragid = 1 Then
                Eintrag = "000" & Eintrag
            End If

            If Eintragid = 2 Then
                Eintrag = "00" & Eintrag
            End If

            If Eintragid = 3 Then
                Eintrag = "0" & Eintrag
            End If
            ListView3.Items(event1).SubItems(0).Text = Eintrag
            ListView3.Select()
            ' Setting Sorting to None first makes the Ascending assignment a real change, so the
            ' ListView sorts again.
            ListView3.Sorting = SortOrder.None
            ListView3.Sorting = SortOrder.Ascending

            Exit Sub

        Else

            ' Gap above, as in 0003 then 0007 (selected): only the number drops, to 0006, and the
            ' row order stays.
            Eintrag = Eintrag - 1
            Dim EintragidA As Integer
            EintragidA = Eintrag.Length
            If EintragidA = 1 Then
                Eintrag = "000" & Eintrag
            End If

            If EintragidA = 2 Then
                Eintrag = "00" & Eintrag
            End If

            If EintragidA = 3 Then
                Eintrag = "0" & Eintrag
            End If

            ListView3.Items(event1).SubItems(0).Text = Eintrag
            ListView3.Select()

        End If
    End Sub


    ''' <summary>
    ''' Ignores its argument and zero-pads the DEintrag field to four characters in place, so 12
    ''' becomes 0012. It has no Return, so its result is Nothing and callers use only the side
    ''' effect.
    ''' </summary>
    Private Function NullGen(ByVal Sender As String) As String
        Dim DEintraglaenge As Integer

        DEintraglaenge = DEintrag.Length
        If DEintraglaenge = 1 Then
            DEintrag = "000" & DEintrag
        End If

        If DEintraglaenge = 2 Then
            DEintrag = "00" & DEintrag
        End If

        If DEintraglaenge = 3 Then
            DEintrag = "0" & DEintrag
        End If

    End Function
    ''' <summary>
    ''' Applies the same padding to the Channel member instead of DEintrag; its argument is also
    ''' ignored.
    ''' </summary>
    Private Function NullGen2(ByVal Sender As String) As String
        Dim Channellaenge As Integer

        Channellaenge = Channel.Length
        If Channellaenge = 1 Then
            Channel = "000" & Channel
        End If

        If Channellaenge = 2 Then
            Channel = "00" & Channel
        End If

        If Channellaenge = 3 Then
            Channel = "0" & Channel
        End If

    End Function

    
    ''' <summary>
    ''' Moves the selected channel up one number and handles merged blocks. It lowers the number,
    ''' re-sorts, moves the item to the top of any group that now shares that number, and then
    ''' renumbers a neighbour or the rest of the list, depending on whether the item or its target
    ''' belonged to a block. On Error Resume Next is set before the first statement, so any failing
    ''' index read is skipped for the whole method.
    ''' </summary>
    Private Sub Kanalrauf4()

        On Error Resume Next
        Dim EventIndex As Integer
        EventIndex = ListView3.SelectedItems(0).Index
        On Error Resume Next
        Dim EventIndex1 As Integer
        EventIndex1 = ListView3.SelectedItems(0).Index - 1
        On Error Resume Next
        Dim DEintrag1 As String
        ' The texts one row above and below and two rows above and below are read; a read outside
        ' the list is skipped and leaves the string as Nothing.
        DEintrag1 = ListView3.Items(EventIndex1).Text
        On Error Resume Next
        Dim EventIndex2 As Integer
        EventIndex2 = ListView3.SelectedItems(0).Index + 1
        On Error Resume Next
        Dim EventIndex4 As Integer
        ' EventIndex4 keeps the row that was originally below the selection, for the tail
        ' renumbering further down, while EventIndex2 is recomputed inside the loop.
        EventIndex4 = ListView3.SelectedItems(0).Index + 1
        On Error Resume Next
        Dim DEintrag2 As String
        DEintrag2 = ListView3.Items(EventIndex2).Text
        On Error Resume Next
        Dim EventIndex3 As Integer
        EventIndex3 = ListView3.SelectedItems(0).Index - 2
        On Error Resume Next
        Dim DEintrag3 As String
        DEintrag3 = ListView3.Items(EventIndex3).Text
        On Error Resume Next
        Dim EventIndex5 As Integer
        EventIndex5 = ListView3.SelectedItems(0).Index + 2
        On Error Resume Next
        Dim DEintrag5 As String
        DEintrag5 = ListView3.Items(EventIndex5).Text

        DEintrag = ListView3.SelectedItems(0).Text

        ' 0001 is the lowest number, so nothing is changed.
        If DEintrag = "0001" Then
            ListView3.Select()
            Exit Sub
        End If

        Dim ziment As Integer
        Dim SelectedInhaltEin As Boolean = False
        Dim eintraghoch As Boolean = False

        ' SelectedInhaltEin records that the item starts inside a merged block, meaning it shares
        ' its number with a direct neighbour.
        If DEintrag = DEintrag2 Or DEintrag = DEintrag1 Then
            SelectedInhaltEin = True
        End If

        ' New number: the string minus one gives a number, and NullGen pads the DEintrag field
        ' back to four digits, so 0005 becomes 0004.
        DEintrag = DEintrag - 1
        NullGen(DEintrag)
        Dim DEi As Integer
        ' Counts the rows from the top through the selected row that already carry the new number.
        ' The selected row still holds its old text here, so a count above 1 means at least two
        ' items above form a merged block that the item will join.
        For DEi = 0 To EventIndex
            If ListView3.Items(DEi).Text = DEintrag Then
                ziment = ziment + 1
            End If
        Next
        If ziment > 1 Then
            eintraghoch = True
        End If

        ListView3.SelectedItems(0).Text = DEintrag

        ' Assigning a new comparer makes the ListView sort its items with ListviewComparer, which
        ' places the renumbered item among its new neighbours.
        ListView3.ListViewItemSorter = New ListviewComparer


        ' Walks the selected item up past each row directly above it that has the same number, so
        ' it ends up first in that group. It stops at the top row (EventIndex1 = -1) or at the
        ' first different number. The neighbour texts read on the last pass are used after the
        ' loop.
        Do
            On Error Resume Next
            EventIndex1 = ListView3.SelectedItems(0).Index - 1
            On Error Resume Next
            DEintrag1 = ListView3.Items(EventIndex1).Text
            On Error Resume Next
            EventIndex2 = ListView3.SelectedItems(0).Index + 1
            On Error Resume Next
            DEintrag2 = ListView3.Items(EventIndex2).Text
            On Error Resume Next
            EventIndex3 = ListView3.SelectedItems(0).Index - 2
            On Error Resume Next
            DEintrag3 = ListView3.Items(EventIndex3).Text
            On Error Resume Next
            EventIndex5 = ListView3.SelectedItems(0).Index + 2
            On Error Resume Next
            DEintrag5 = ListView3.Items(EventIndex5).Text

            If EventIndex1 <> -1 Then

                If ListView3.Items(EventIndex1).Text = ListView3.SelectedItems(0).Text Then
                    Dim item1 As ListViewItem = ListView3.SelectedItems(0)

                    ListView3.SelectedItems(0).Remove()
                    ListView3.Items.Insert(EventIndex1, item1)

                Else
                    Exit Do
                End If

            Else
                Exit Do
            End If
        Loop
        ' The target was a merged block. If the item also came from a block, the re-sort is
        ' enough; otherwise its old number is now unused, so every number from the original row
        ' below down to the end drops by one.
        If eintraghoch = True Then
            If SelectedInhaltEin = True Then
                ListView3.ListViewItemSorter = New ListviewComparer


                ListView3.SelectedItems(0).EnsureVisible()
                ListView3.Select()
            Else

                Dim Dintt As Integer
                ' Example: 0001, 0001, 0002 (selected), 0003 becomes 0001, 0001, 0001, 0003 after
                ' the sort, and this loop turns the last row into 0002 so that no number is
                ' skipped.
                For Dintt = EventIndex4 To ListView3.Items.Count - 1
                    DEintrag = ListView3.Items(Dintt).SubItems(0).Text
                    DEintrag = DEintrag - 1
                    NullGen(DEintrag)
                    ListView3.Items(Dintt).SubItems(0).Text = DEintrag

                Next


                ListView3.ListViewItemSorter = New ListviewComparer


                ListView3.SelectedItems(0).EnsureVisible()
                ListView3.Select()
            End If
            Exit Sub


        End If
        ' The new number equals the row below but not the row two below, so the item now sits
        ' directly above the item that held that number before. For example, 0003, 0004, 0005
        ' (selected) has become 0003, 0004 (selected), 0004.
        If DEintrag = DEintrag2 And Not DEintrag = DEintrag5 Then
            If SelectedInhaltEin = True Then


                ' The item came from a merged block. It takes its old number back and every row
                ' after its lower neighbour goes up by one: 0004, 0005, 0005 (selected), 0006 ends
                ' with 0005 for the item, 0006 for its former partner and 0007 for the old 0006.
                If ListView3.SelectedItems(0).Text = ListView3.Items(EventIndex2).Text Then
                    DEintrag = DEintrag + 1
                    NullGen(DEintrag)
                    ListView3.SelectedItems(0).Text = DEintrag
                    Dim Dint As Integer
                    For Dint = EventIndex2 + 1 To ListView3.Items.Count - 1
                        DEintrag = ListView3.Items(Dint).SubItems(0).Text
                        DEintrag = DEintrag + 1
                        NullGen(DEintrag)
                        ListView3.Items(Dint).SubItems(0).Text = DEintrag

                    Next


                    ListView3.ListViewItemSorter = New ListviewComparer


                    ListView3.SelectedItems(0).EnsureVisible()
                    ListView3.Select()
                    Exit Sub

                End If
            Else
                ' A single item: the lower neighbour takes the old number, which completes the
                ' swap, so the example above ends with 0003, 0004 (selected), 0005.
                DEintrag = ListView3.Items(EventIndex2).SubItems(0).Text
                DEintrag = DEintrag + 1
                NullGen(DEintrag)
                ListView3.Items(EventIndex2).SubItems(0).Text = DEintrag
                ListView3.ListViewItemSorter = New ListviewComparer
                ListView3.SelectedItems(0).EnsureVisible()
                ListView3.Select()
                Exit Sub

            End If

            ' Reached when the item came from a block but no longer matches the row below; the
            ' lower row is incremented just as for a single item.
            DEintrag = ListView3.Items(EventIndex2).SubItems(0).Text
            DEintrag = DEintrag + 1
            NullGen(DEintrag)
            ListView3.Items(EventIndex2).SubItems(0).Text = DEintrag
            ListView3.ListViewItemSorter = New ListviewComparer
            ListView3.SelectedItems(0).EnsureVisible()
            ListView3.Select()
            Exit Sub
        End If
        ' No case applied, so only focus and visibility are restored.
        If Not DEintrag = DEintrag2 Then
            ListView3.Select()
            ListView3.SelectedItems(0).EnsureVisible()

            Exit Sub
        Else


        End If

    End Sub

   
    ''' <summary>
    ''' Moves the selected channel down one number; it is the counterpart of Kanalrauf4. It raises
    ''' the number, re-sorts, moves the item to the bottom of the group that now shares that number,
    ''' and renumbers the row above or the rest of the list. On Error Resume Next covers the whole
    ''' method from the first statement.
    ''' </summary>
    Private Sub Kanalrunter2()

        Dim EventIndex As Integer
        Dim EventIndex1 As Integer
        Dim EventIndex2 As Integer
        Dim DEintrag1 As String
        Dim DEintrag2 As String
        Dim i As Integer
        Dim SelectedInhaltEin As Boolean = False
        Dim eintraghoch As Boolean = False

        On Error Resume Next
        EventIndex = ListView3.SelectedItems(0).Index
        On Error Resume Next
        EventIndex1 = ListView3.SelectedItems(0).Index - 1
        On Error Resume Next
        DEintrag1 = ListView3.Items(EventIndex1).Text
        On Error Resume Next
        EventIndex2 = ListView3.SelectedItems(0).Index + 1
        On Error Resume Next
        DEintrag2 = ListView3.Items(EventIndex2).Text
        On Error Resume Next
        Dim EventIndex3 As Integer
        EventIndex3 = ListView3.SelectedItems(0).Index - 2
        On Error Resume Next
        Dim DEintrag3 As String
        DEintrag3 = ListView3.Items(EventIndex3).Text
        On Error Resume Next
        Dim EventIndex6 As Integer
        EventIndex6 = ListView3.SelectedItems(0).Index + 2
        On Error Resume Next
        Dim DEintrag6 As String
        DEintrag6 = ListView3.Items(EventIndex6).Text

        DEintrag = ListView3.SelectedItems(0).Text


        'Zählt die einträge als Zusammengeführt
        If DEintrag = DEintrag2 Or DEintrag = DEintrag1 Then
            SelectedInhaltEin = True
        End If
        Dim ziment As Integer
        Dim ziment2 As Integer

        Dim DEi As Integer
        ' Counts every row that carries the current number; a count of exactly two means the item
        ' is one half of a two-item block, which is stored in ziment2.
        For DEi = 0 To ListView3.Items.Count - 1
            If ListView3.Items(DEi).Text = DEintrag Then
                ziment = ziment + 1
            End If
        Next
        If ziment = 2 Then
            ziment2 = 1
        End If
        ziment = 0
        DEintrag = DEintrag + 1
        NullGen(DEintrag)

        ' Counts the rows that have the new number. The selected row still holds its old text, so
        ' a count above one means the item is about to join a merged block of at least two items.
        For DEi = 0 To ListView3.Items.Count - 1
            If ListView3.Items(DEi).Text = DEintrag Then
                ziment = ziment + 1
            End If
        Next
        If ziment > 1 Then
            eintraghoch = True

        End If


        'erhöht die ausgewählte Zeile
        ListView3.SelectedItems(0).Text = DEintrag

        ' The comparer assignment sorts the list once before the item is walked down through its
        ' new group.
        ListView3.ListViewItemSorter = New ListviewComparer
        i = 0
        ' Moves the item down past each following row with the same number, so it becomes the last
        ' item in that group.
        Do
            On Error Resume Next
            EventIndex1 = ListView3.SelectedItems(0).Index - 1
            On Error Resume Next
            DEintrag1 = ListView3.Items(EventIndex1).Text
            On Error Resume Next
            EventIndex2 = ListView3.SelectedItems(0).Index + 1
            ' DEintrag2 is cleared before the read, so a failed read below the last row leaves
            ' Nothing, and that ends the loop at the bottom of the list.
            DEintrag2 = Nothing
            On Error Resume Next
            DEintrag2 = ListView3.Items(EventIndex2).Text
            On Error Resume Next
            EventIndex3 = ListView3.SelectedItems(0).Index - 2
            On Error Resume Next
            DEintrag3 = ListView3.Items(EventIndex3).Text
            On Error Resume Next
            EventIndex6 = ListView3.SelectedItems(0).Index + 2
            On Error Resume Next
            DEintrag6 = ListView3.Items(EventIndex6).Text
            ' Sorting is switched off on every pass, before the item is removed and reinserted at
            ' a fixed index.
            ListView3.Sorting = SortOrder.None
            If DEintrag2 = Nothing Then

                Exit Do

            End If
            If ListView3.Items(EventIndex2).Text = ListView3.SelectedItems(0).Text Then
                i = i + 1
                Dim item1 As ListViewItem = ListView3.SelectedItems(0)
                ListView3.SelectedItems(0).Remove()
                ListView3.Items.Insert(EventIndex2, item1)
                ' When no row existed two below at the last read, the item has reached the end.
                ' The neighbour texts are refreshed for the checks after the loop, and the walk
                ' stops.
                If DEintrag6 = Nothing Then
                    On Error Resume Next
                    EventIndex1 = ListView3.SelectedItems(0).Index - 1
                    On Error Resume Next
                    DEintrag1 = ListView3.Items(EventIndex1).Text
                    On Error Resume Next
                    EventIndex2 = ListView3.SelectedItems(0).Index + 1
                    On Error Resume Next
                    DEintrag2 = ListView3.Items(EventIndex2).Text
                    On Error Resume Next
                    EventIndex3 = ListView3.SelectedItems(0).Index - 2
                    On Error Resume Next
                    DEintrag3 = ListView3.Items(EventIndex3).Text
                    On Error Resume Next
                    EventIndex6 = ListView3.SelectedItems(0).Index + 2
                    On Error Resume Next
                    DEintrag6 = ListView3.Items(EventIndex6).Text

                    Exit Do
                End If

            Else
                Exit Do

            End If

        Loop
        ' The item left a two-item block, so it is put back at EventIndex1, the row that was above
        ' it at the last read.
        If ziment2 = 1 Then
            Dim item6 As ListViewItem = ListView3.SelectedItems(0)
            ListView3.SelectedItems(0).Remove()
            ListView3.Items.Insert(EventIndex1, item6)
        End If
        ' The item joined a block. Unless it came from a block, its old number is now unused, so
        ' every row from the original position to the end drops by one: 0001 (selected), 0002,
        ' 0002, 0003 becomes 0001, 0001, 0001, 0002.
        If eintraghoch = True Then
            If SelectedInhaltEin = True Then
                ListView3.Select()
                ListView3.SelectedItems(0).EnsureVisible()

                Exit Sub

            Else

                Dim Dint As Integer
                For Dint = EventIndex To ListView3.Items.Count - 1
                    DEintrag = ListView3.Items(Dint).SubItems(0).Text
                    DEintrag = DEintrag - 1
                    NullGen(DEintrag)
                    ListView3.Items(Dint).SubItems(0).Text = DEintrag

                Next


                ListView3.Select()
                ListView3.SelectedItems(0).EnsureVisible()
                Exit Sub
            End If

        End If
        ' The new number equals the row above but not the row two below, so the item has passed
        ' the row that held that number. For example, 0003 (selected), 0004, 0005 has become 0004,
        ' 0004 (selected), 0005.
        If DEintrag = DEintrag1 And Not DEintrag = DEintrag6 Then
            If SelectedInhaltEin = True Then

                ' The item came from a merged block, so every row from the item's own position to
                ' the end is incremented by one.
                If ListView3.SelectedItems(0).Text = ListView3.Items(EventIndex1).Text Then
                    Dim Dint As Integer
                    For Dint = EventIndex2 - 1 To ListView3.Items.Count - 1
                        DEintrag = ListView3.Items(Dint).SubItems(0).Text
                        DEintrag = DEintrag + 1
                        NullGen(DEintrag)
                        ListView3.Items(Dint).SubItems(0).Text = DEintrag

                    Next


                    ListView3.Select()
                    ListView3.SelectedItems(0).EnsureVisible()
                    Exit Sub
                End If
            Else
                ' A single item: the row above takes one less, which completes the swap, so the
                ' example ends with 0003, 0004 (selected), 0005.
                DEintrag = ListView3.Items(EventIndex1).SubItems(0).Text
                DEintrag = DEintrag - 1
                NullGen(DEintrag)
                ListView3.Items(EventIndex1).SubItems(0).Text = DEintrag
                ListView3.Select()
                ListView3.SelectedItems(0).EnsureVisible()
                Exit Sub

            End If

            ' Reached when the item came from a block but no longer matches the row above; the
            ' upper row is lowered just as for a single item.
            DEintrag = ListView3.Items(EventIndex1).SubItems(0).Text
            DEintrag = DEintrag - 1
            NullGen(DEintrag)
            ListView3.Items(EventIndex1).SubItems(0).Text = DEintrag
            ListView3.Select()
            ListView3.SelectedItems(0).EnsureVisible()
            Exit Sub
        End If




        ' Otherwise the item is only refocused, and the list is sorted again with
        ' ListviewComparer.
        If Not DEintrag = DEintrag1 Then
            ListView3.Select()
            ListView3.SelectedItems(0).EnsureVisible()

            ListView3.ListViewItemSorter = New ListviewComparer
        Else
        End If

    End Sub

    ''' <summary>
    ''' Another upward move that works only from the neighbour texts. It pads the selected number,
    ''' chooses a case from the items one and two rows above and below, renumbers, and re-sorts by
    ''' switching Sorting. On Error Resume Next is active from the second statement on, so neighbour
    ''' reads outside the list leave the strings as Nothing.
    ''' </summary>
    Private Sub KanalRauf2()
        DEintrag = ListView3.SelectedItems(0).Text
        On Error Resume Next
        Dim EventIndex1 As Integer
        EventIndex1 = ListView3.SelectedItems(0).Index - 1
        On Error Resume Next
        Dim DEintrag1 As String
        DEintrag1 = ListView3.Items(EventIndex1).Text
        On Error Resume Next
        Dim EventIndex2 As Integer
        EventIndex2 = ListView3.SelectedItems(0).Index + 1
        On Error Resume Next
        Dim DEintrag2 As String
        DEintrag2 = ListView3.Items(EventIndex2).Text
        On Error Resume Next
        Dim EventIndex3 As Integer
        EventIndex3 = ListView3.SelectedItems(0).Index - 2
        On Error Resume Next
        Dim DEintrag3 As String
        DEintrag3 = ListView3.Items(EventIndex3).Text
        On Error Resume Next
        Dim EventIndex4 As Integer
        EventIndex4 = ListView3.SelectedItems(0).Index + 2
        On Error Resume Next
        Dim DEintrag4 As String
        DEintrag4 = ListView3.Items(EventIndex4).Text

        ' Pads the selected text to four digits so the string comparisons with the neighbours
        ' below compare fixed-width values.
        Dim DEintraglaenge As Integer

        DEintraglaenge = DEintrag.Length
        If DEintraglaenge = 1 Then
            DEintrag = "000" & DEintrag
        End If

        If DEintraglaenge = 2 Then
            DEintrag = "00" & DEintrag
        End If

        If DEintraglaenge = 3 Then
            DEintrag = "0" & DEintrag
        End If

        ' The item and the row above both carry single numbers. The number is lowered, and if it
        ' now equals the number above, that row gets the next number so the two swap. For example,
        ' 0004, 0005 (selected) becomes 0005, 0004 (selected), which sorts to 0004 (selected),
        ' 0005.
        If Not DEintrag = DEintrag2 And Not DEintrag = DEintrag1 And Not DEintrag1 = DEintrag3 Then
            DEintrag = DEintrag - 1

            DEintraglaenge = DEintrag.Length
            If DEintraglaenge = 1 Then
                DEintrag = "000" & DEintrag
            End If

            If DEintraglaenge = 2 Then
                DEintrag = "00" & DEintrag
            End If

            If DEintraglaenge = 3 Then
                DEintrag = "0" & DEintrag
            End If

            ListView3.SelectedItems(0).Text = DEintrag

            If DEintrag = DEintrag1 Then
                DEintrag = ListView3.Items(EventIndex1).Text
                DEintrag = DEintrag + 1

                DEintraglaenge = DEintrag.Length
                If DEintraglaenge = 1 Then
                    DEintrag = "000" & DEintrag
                End If

                If DEintraglaenge = 2 Then
                    DEintrag = "00" & DEintrag
                End If

                If DEintraglaenge = 3 Then
                    DEintrag = "0" & DEintrag
                End If

                ListView3.Items(EventIndex1).Text = DEintrag
            End If


            ' Setting Sorting to None first makes the Ascending assignment a change, so the
            ' ListView re-sorts.
            ListView3.Sorting = SortOrder.None

            ListView3.Sorting = SortOrder.Ascending
            ListView3.Select()
            Dim Eventindex As Integer
            Eventindex = ListView3.SelectedItems(0).Index

            ListView3.EnsureVisible(Eventindex)

            Exit Sub
        Else
            ' The row above belongs to a block, so the item's number drops by one; 0003, 0003,
            ' 0004 (selected) gives the item 0003, and it joins that block.
            If DEintrag1 = DEintrag3 Then
                DEintrag = DEintrag - 1


                DEintraglaenge = DEintrag.Length
                If DEintraglaenge = 1 Then
                    DEintrag = "000" & DEintrag
                End If

                If DEintraglaenge = 2 Then
                    DEintrag = "00" & DEintrag
                End If

                If DEintraglaenge = 3 Then
                    DEintrag = "0" & DEintrag
                End If

                ListView3.SelectedItems(0).Text = DEintrag


                ListView3.Sorting = SortOrder.None

                ListView3.Sorting = SortOrder.Ascending
                Dim Eventindex As Integer
                Eventindex = ListView3.SelectedItems(0).Index

                ListView3.EnsureVisible(Eventindex)
                Exit Sub
            Else

                ' The item is itself in a block. It keeps its number and is removed, every row
                ' from the first remaining item with that number to the end is incremented, and
                ' the item is reinserted at row 0 before the re-sort. So 0004, 0005 (selected),
                ' 0005, 0006 ends as 0004, 0005, 0006, 0007.
                If DEintrag = DEintrag2 Or DEintrag = DEintrag1 Then
                    DEintrag = DEintrag - 1
                    Dim DEintragzi As String
                    DEintragzi = ListView3.SelectedItems(0).Text
                    Dim item As ListViewItem = ListView3.SelectedItems(0)

                    ListView3.SelectedItems(0).Remove()

                    ' FindItemWithText matches by prefix and, with includeSubItems True, also
                    ' looks at sub-item text; with four-digit item texts the prefix finds the
                    ' first equal number.
                    Eventindex2 = ListView3.FindItemWithText(DEintragzi, True, 0).Index

                    Dim DEint As Integer

                    For DEint = Eventindex2 To ListView3.Items.Count - 1

                        DEintrag = ListView3.Items(DEint).Text
                        DEintrag = DEintrag + 1

                        DEintraglaenge = DEintrag.Length
                        If DEintraglaenge = 1 Then
                            DEintrag = "000" & DEintrag
                        End If

                        If DEintraglaenge = 2 Then
                            DEintrag = "00" & DEintrag
                        End If

                        If DEintraglaenge = 3 Then
                            DEintrag = "0" & DEintrag
                        End If

                        ListView3.Items(DEint).Text = DEintrag

                    Next

                    ListView3.Items.Insert(0, item)



                    ListView3.Sorting = SortOrder.None

                    ListView3.Sorting = SortOrder.Ascending

                    Dim Eventindex As Integer
                    Eventindex = ListView3.SelectedItems(0).Index
                    ListView3.EnsureVisible(Eventindex)
                    Exit Sub
                Else
                    If DEintrag2 = DEintrag4 And DEintrag1 = DEintrag3 And DEintrag < DEintrag2 And DEintrag > DEintrag1 Then
                        Dim DEintragzi As String
                        DEintragzi = ListView3.SelectedItems(0).Text
                        Dim item As ListViewItem = ListView3.SelectedItems(0)

                        DEintrag = DEintrag - 1

                        DEintraglaenge = DEintrag.Length
                        If DEintraglaenge = 1 Then
                            DEintrag = "000" & DEintrag
                        End If

                        If DEintraglaenge = 2 Then
                            DEintrag = "00" & DEintrag
                        End If

                        If DEintraglaenge = 3 Then
                            DEintrag = "0" & DEintrag
                        End If

                        ListView3.SelectedItems(0).Text = DEintrag


                        Eventindex2 = ListView3.FindItemWithText(DEintragzi, True, 0).Index

                        Dim DEint As Integer

                        For DEint = Eventindex2 To ListView3.Items.Count - 1

                            DEintrag = ListView3.Items(DEint).Text
                            DEintrag = DEintrag - 1

                            DEintraglaenge = DEintrag.Length
                            If DEintraglaenge = 1 Then
                                DEintrag = "000" & DEintrag
                            End If

                            If DEintraglaenge = 2 Then
                                DEintrag = "00" & DEintrag
                            End If

                            If DEintraglaenge = 3 Then
                                DEintrag = "0" & DEintrag
                            End If

                            ListView3.Items(DEint).Text = DEintrag

                        Next


                        ListView3.Sorting = SortOrder.None

                        ListView3.Sorting = SortOrder.Ascending

                        Dim Eventindex As Integer
                        Eventindex = ListView3.SelectedItems(0).Index
                        ListView3.EnsureVisible(Eventindex)
                        Exit Sub



                    Else
                        If DEintrag = DEintrag1 And DEintrag2 = DEintrag4 And DEintrag - 1 = DEintrag1 And DEintrag1 = DEintrag3 Then
                            DEintrag = DEintrag - 1

                            DEintraglaenge = DEintrag.Length
                            If DEintraglaenge = 1 Then
                                DEintrag = "000" & DEintrag
                            End If

                            If DEintraglaenge = 2 Then
                                DEintrag = "00" & DEintrag
                            End If

                            If DEintraglaenge = 3 Then
                                DEintrag = "0" & DEintrag
                            End If

                            ListView3.SelectedItems(0).Text = DEintrag


                            ListView3.Sorting = SortOrder.None

                            ListView3.Sorting = SortOrder.Ascending

                            Dim Eventindex As Integer
                            Eventindex = ListView3.SelectedItems(0).Index
                            ListView3.EnsureVisible(Eventindex)
                        Else

                            Exit Sub

                        End If
                    End If
                End If
            End If
        End If


    End Sub

    

    ''' <summary>
    ''' Moves the selected channel up through Kanalrauf4, with layout logic of ListView3 suspended
    ''' during the renumbering and resumed afterwards.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ListView3.SuspendLayout()

        Kanalrauf4()


        ListView3.ResumeLayout()
    End Sub

 
 
End Class
