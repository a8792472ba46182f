' Loads a preset list of stations into the main form. Each button reads one CSV file from the
' presetgen folder under the application directory, skips its header row and splits each later row
' on commas. For every row, the first item of Form1.ListView1 whose first column equals the row's
' first field is selected, and then Form1.Hinzufuegen is called, so rows reach Form1 one at a time
' through its list selection. An exception while reading rows is appended with a timestamp to
' DDCGLog.txt. Afterwards the first selected item of Form1.ListView3 is scrolled into view. The
' field u is the only state the handlers share.
Imports System.IO
Public Class presetC
    ''' <summary>
    ''' Running count of parsed data rows. All four handlers add to it, and nothing here resets it.
    ''' </summary>
    Dim u As Integer
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Line counter for the file; the value 1 marks the CSV header row, which is skipped.
        Dim liste As Integer = 0
        Dim presetdat As StreamReader
        ' The reader is opened before the Try, so a missing file raises out of the handler and is
        ' not written to the log.
        presetdat = New StreamReader(Application.StartupPath & "\presetgen\PresetSkyStarter.csv")
        Try
            ' The loop ends at end of file. A row with fewer than nine fields, or an empty field 0
            ' or 8, throws; the Catch logs it, and every later row is skipped.
            Do While True
                Dim nextZeile As String
                Dim presetFeld() As String
                Dim sender_name As String
                Dim k As Integer
                liste = liste + 1
                nextZeile = presetdat.ReadLine()
                If nextZeile Is Nothing Then Exit Do
                If liste = 1 Then
                    Continue Do
                End If
                ' The split is on commas only, so a comma inside a field shifts every later index.
                presetFeld = nextZeile.Split(",")
                u = u + 1

                ' Drops the first and last character of field 0. For example, the 5-character
                ' field xABCy becomes ABCy, then k = 3 and Remove(3) leaves ABC. A 1-character
                ' field becomes empty, k = -1, and Remove throws.
                presetFeld(0) = presetFeld(0).Remove(0, 1)
                k = presetFeld(0).Length
                k = k - 1
                presetFeld(0) = presetFeld(0).Remove(k)

                ' Field 8 is trimmed the same way, so every row needs at least nine fields even
                ' though only field 0 is used for matching.
                presetFeld(8) = presetFeld(8).Remove(0, 1)
                k = presetFeld(8).Length
                k = k - 1
                presetFeld(8) = presetFeld(8).Remove(k)
                ' Maps the flag in field 4 from 0 to Nein and from 1 to Ja; any other value stays
                ' as it is. The second If cannot undo the first, because Nein is not 1.
                If presetFeld(4) = "0" Then
                    presetFeld(4) = "Nein"
                End If
                If presetFeld(4) = "1" Then
                    presetFeld(4) = "Ja"
                End If
                ' Linear search over all items by exact text of the first column.
                For p = 0 To Form1.ListView1.Items.Count - 1
                    sender_name = Form1.ListView1.Items(p).SubItems(0).Text


                    If sender_name = presetFeld(0) Then
                        Form1.ListView1.Items(p).Selected = True
                        ' Processes pending window messages so that handlers reacting to the
                        ' selection change can run before Hinzufuegen is called.
                        System.Windows.Forms.Application.DoEvents()
                        Form1.Hinzufuegen("False", "False")
                        ' Leaves the For loop and reads the next row, so each row uses only its
                        ' first matching item. A row with no match adds nothing and raises no
                        ' error.
                        Continue Do
                    End If

                Next p
            Loop
        Catch ex As Exception
            ' The True argument appends to the log file and creates it if it is absent.
            Dim DDCGlog As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            DDCGlog.WriteLine(Now & ": " & ex.ToString)
            DDCGlog.Close()
        End Try
        ' The reader is closed after the Try, so this also runs after a logged exception.
        presetdat.Close()
        ' With no selected item in Form1.ListView3, for example when no station matched, there is
        ' nothing to scroll to.
        If Form1.ListView3.SelectedItems.Count > 0 Then Form1.ListView3.SelectedItems.Item(0).EnsureVisible()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Unlike Button10, this handler first sets Form1.ComboBox1 to index 1. The remaining steps
        ' repeat Button10's, reading PresetHD+.csv instead.
        Form1.ComboBox1.SelectedIndex = 1
        Dim liste As Integer = 0
        Dim presetdat As StreamReader
        presetdat = New StreamReader(Application.StartupPath & "\presetgen\PresetHD+.csv")
        Try
            Do While True
                Dim nextZeile As String
                Dim presetFeld() As String
                Dim sender_name As String
                Dim k As Integer

                liste = liste + 1
                nextZeile = presetdat.ReadLine()
                If nextZeile Is Nothing Then Exit Do
                If liste = 1 Then
                    Continue Do
                End If
                presetFeld = nextZeile.Split(",")
                u = u + 1

                presetFeld(0) = presetFeld(0).Remove(0, 1)
                k = presetFeld(0).Length
                k = k - 1
                presetFeld(0) = presetFeld(0).Remove(k)

                presetFeld(8) = presetFeld(8).Remove(0, 1)
                k = presetFeld(8).Length
                k = k - 1
                presetFeld(8) = presetFeld(8).Remove(k)
                If presetFeld(4) = "0" Then
                    presetFeld(4) = "Nein"
                End If
                If presetFeld(4) = "1" Then
                    presetFeld(4) = "Ja"
                End If
                For p = 0 To Form1.ListView1.Items.Count - 1
                    sender_name = Form1.ListView1.Items(p).SubItems(0).Text


                    If sender_name = presetFeld(0) Then
                        Form1.ListView1.Items(p).Selected = True
                        System.Windows.Forms.Application.DoEvents()
                        Form1.Hinzufuegen("False", "False")
                        Continue Do
                    End If

                Next p
            Loop
        Catch ex As Exception
            Dim DDCGlog As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            DDCGlog.WriteLine(Now & ": " & ex.ToString)
            DDCGlog.Close()
        End Try
        presetdat.Close()
        ' This runs after the file is closed, whether the rows ended normally or through a logged
        ' exception.
        If Form1.ListView3.SelectedItems.Count > 0 Then Form1.ListView3.SelectedItems.Item(0).EnsureVisible()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same steps as Button3, including the ComboBox1 index of 1, but reading PresetSD.csv.
        Form1.ComboBox1.SelectedIndex = 1
        Dim liste As Integer = 0
        Dim presetdat As StreamReader
        presetdat = New StreamReader(Application.StartupPath & "\presetgen\PresetSD.csv")
        Try
            Do While True
                Dim nextZeile As String
                Dim presetFeld() As String
                Dim sender_name As String
                Dim k As Integer

                liste = liste + 1
                nextZeile = presetdat.ReadLine()
                If nextZeile Is Nothing Then Exit Do
                If liste = 1 Then
                    Continue Do
                End If
                presetFeld = nextZeile.Split(",")
                ' The count grows before a row is trimmed, so a row that then throws is still
                ' counted.
                u = u + 1

                presetFeld(0) = presetFeld(0).Remove(0, 1)
                k = presetFeld(0).Length
                k = k - 1
                presetFeld(0) = presetFeld(0).Remove(k)

                presetFeld(8) = presetFeld(8).Remove(0, 1)
                k = presetFeld(8).Length
                k = k - 1
                presetFeld(8) = presetFeld(8).Remove(k)
                If presetFeld(4) = "0" Then
                    presetFeld(4) = "Nein"
                End If
                If presetFeld(4) = "1" Then
                    presetFeld(4) = "Ja"
                End If
                For p = 0 To Form1.ListView1.Items.Count - 1
                    sender_name = Form1.ListView1.Items(p).SubItems(0).Text


                    If sender_name = presetFeld(0) Then
                        Form1.ListView1.Items(p).Selected = True
                        System.Windows.Forms.Application.DoEvents()
                        Form1.Hinzufuegen("False", "False")
                        Continue Do
                    End If

                Next p
            Loop
        Catch ex As Exception
            Dim DDCGlog As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            DDCGlog.WriteLine(Now & ": " & ex.ToString)
            DDCGlog.Close()
        End Try
        ' Closing here releases the file even when the loop stopped on an exception.
        presetdat.Close()
        If Form1.ListView3.SelectedItems.Count > 0 Then Form1.ListView3.SelectedItems.Item(0).EnsureVisible()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Same steps as Button3, including the ComboBox1 index of 1, but reading PresetOER.csv.
        Form1.ComboBox1.SelectedIndex = 1
        Dim liste As Integer = 0
        Dim presetdat As StreamReader
        presetdat = New StreamReader(Application.StartupPath & "\presetgen\PresetOER.csv")
        Try
            Do While True
                Dim nextZeile As String
                Dim presetFeld() As String
                Dim sender_name As String
                Dim k As Integer

                liste = liste + 1
                nextZeile = presetdat.ReadLine()
                If nextZeile Is Nothing Then Exit Do
                If liste = 1 Then
                    Continue Do
                End If
                presetFeld = nextZeile.Split(",")
                ' The same shared counter as in the other handlers, so repeated clicks keep adding
                ' to it.
                u = u + 1

                presetFeld(0) = presetFeld(0).Remove(0, 1)
                k = presetFeld(0).Length
                k = k - 1
                presetFeld(0) = presetFeld(0).Remove(k)

                presetFeld(8) = presetFeld(8).Remove(0, 1)
                k = presetFeld(8).Length
                k = k - 1
                presetFeld(8) = presetFeld(8).Remove(k)
                If presetFeld(4) = "0" Then
                    presetFeld(4) = "Nein"
                End If
                If presetFeld(4) = "1" Then
                    presetFeld(4) = "Ja"
                End If
                For p = 0 To Form1.ListView1.Items.Count - 1
                    sender_name = Form1.ListView1.Items(p).SubItems(0).Text


                    If sender_name = presetFeld(0) Then
                        Form1.ListView1.Items(p).Selected = True
                        System.Windows.Forms.Application.DoEvents()
                        ' Called once per matched row, with the same two string arguments in every
                        ' handler.
                        Form1.Hinzufuegen("False", "False")
                        Continue Do
                    End If

                Next p
            Loop
        Catch ex As Exception
            Dim DDCGlog As New IO.StreamWriter(Application.StartupPath & "\DDCGLog.txt", True)
            DDCGlog.WriteLine(Now & ": " & ex.ToString)
            DDCGlog.Close()
        End Try
        presetdat.Close()
        ' ListView3 is scrolled, not ListView1, where the matches were selected.
        If Form1.ListView3.SelectedItems.Count > 0 Then Form1.ListView3.SelectedItems.Item(0).EnsureVisible()
    End Sub
End Class
