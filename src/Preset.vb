' Lets the user pick channel presets stored as CSV files in the presetgen folder under the
' application's startup path. Each preset button first clears the selection in Form1's first two
' lists. It then runs PresetGen, which reads the chosen file, skips the header row, normalises
' each row's name and radio flag, and selects every matching row of Form1.ListView1, calling
' Form1.Hinzufuegen once per match. On load, each button gets a tooltip listing the channel names
' in its file. Form1's controls and the field u are the state these methods share.
Imports System.IO

Public Class Preset
    ''' <summary>
    ''' Counts data rows read by PresetGen across all calls. It goes up once per non-header line and
    ''' is never reset in this class.
    ''' </summary>
    Public u As Integer = 0

    ''' <summary>
    ''' Clears the selection in both lists, so the selections PresetGen makes come from the current
    ''' preset only. PresetGen selects items without clearing, so without this step selections from
    ''' earlier presets would remain.
    ''' </summary>
    Private Sub DeSelect()
        For Each item As ListViewItem In Form1.ListView1.Items
            If (item.Selected = True) Then
                item.Selected = False
            End If
        Next
        For Each item As ListViewItem In Form1.ListView2.Items
            If (item.Selected = True) Then
                item.Selected = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every preset button calls DeSelect before PresetGen. The first argument is the ComboBox1
    ''' index to enforce, and the flag chooses whether the CSV's own channel field is passed on.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DeSelect()
        PresetGen(1, "PresetOER.csv", False)
    End Sub

    ''' <summary>
    ''' Reads the CSV twice: once to count lines for the progress bar range, then again to match
    ''' rows. Layout of ListView3 is suspended around the work and resumed at the end.
    ''' </summary>
    Private Function PresetGen(ByVal SelectIndex As Integer, ByVal Dateiname As String, ByVal Use_Channel_No_from_Preset As Boolean)
        Form1.ListView3.SuspendLayout()
        ' ComboBox1 is only changed when DVBS is True and the index differs. Only the CH_HD preset
        ' asks for index 0; every other button asks for 1.
        If DVBS = True Then
            If Form1.ComboBox1.SelectedIndex <> SelectIndex Then

                Form1.ComboBox1.SelectedIndex = SelectIndex

            End If
        End If
        Dim counter As Integer = 0
        Dim called As Integer = 0
        Dim strArray() As String
        ' This first pass only sets the progress range; the file is then opened again below. A
        ' missing file throws here, outside any Try.
        Dim Datei As StreamReader = New StreamReader(Application.StartupPath + "\presetgen\" + Dateiname)
        ' Because the check is at the loop's end, the body runs at least once, so an empty file
        ' still gives called = 1. The header is counted too: a header plus 30 rows sets Maximum to
        ' 31.
        Do

            called += 1
            Datei.ReadLine()

        Loop Until Datei.Peek = -1
        Datei.Close()
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = called
        Dim StreamRead As StreamReader = New StreamReader(Application.StartupPath + "\presetgen\" + Dateiname)
        Dim currentline As String
        Dim AnzahlChar As Integer
        Dim SearchName As String
        Dim SearchRadio As String
        Try
            ' The loop has no exit test. At end of file ReadLine returns Nothing, the Split below
            ' throws, and the empty Catch ends the loop. Any other exception on a row likewise
            ' stops processing of all later rows.
            Do

                counter += 1
                currentline = StreamRead.ReadLine

                If counter <> 1 Then
                    ' A plain comma split with no quote handling, so a quoted name containing a
                    ' comma would spread over two fields.
                    strArray = currentline.Split(",")
                    u += 1

                    ' Drops the first and last character of field 0, e.g. "Das Erste" with its
                    ' quotes becomes Das Erste. This must happen before the comparison below.
                    strArray(0) = strArray(0).Remove(0, 1)
                    AnzahlChar = strArray(0).Length
                    AnzahlChar -= 1
                    strArray(0) = strArray(0).Remove(AnzahlChar)

                    Try
                        ' A row with fewer than nine fields throws here, and the empty Catch lets
                        ' the row still be matched. Field 8 loses its first and last character
                        ' like field 0.
                        strArray(8) = strArray(8).Remove(0, 1)
                        AnzahlChar = strArray(8).Length
                        AnzahlChar -= 1
                        strArray(8) = strArray(8).Remove(AnzahlChar)
                    Catch
                    End Try

                    ' Maps the CSV's 0/1 radio flag to the German text shown in ListView1's second
                    ' column, e.g. "1" becomes "Ja", so the comparison below can match.
                    If strArray(4) = "0" Then
                        strArray(4) = "Nein"
                    End If
                    If strArray(4) = "1" Then
                        strArray(4) = "Ja"
                    End If

                    ' Both the name (column 0) and the radio flag (column 1) must equal the row's
                    ' fields for a match.
                    For p = 0 To (Form1.ListView1.Items.Count - 1)
                        SearchName = Form1.ListView1.Items(p).SubItems(0).Text
                        SearchRadio = Form1.ListView1.Items(p).SubItems(1).Text
                        If (SearchName = strArray(0) And SearchRadio = strArray(4)) Then
                            Form1.ListView1.Items(p).Selected = True
                            ' With the flag False the literal "False" is passed. With True the
                            ' seventh CSV field (index 6) is passed instead.
                            If Use_Channel_No_from_Preset = False Then
                                Form1.Hinzufuegen("False", "False")
                            End If
                            If Use_Channel_No_from_Preset = True Then
                                Form1.Hinzufuegen(strArray(6), "False")
                            End If


                            ' Stops at the first matching ListView1 item, so each CSV row selects
                            ' at most one item and triggers at most one Hinzufuegen call.
                            GoTo Lbl
                        End If
                    Next
Lbl:
                End If
            Loop
        Catch ex As Exception
            ' Do nicht
        End Try
        ' Reached in all cases once the file has opened, because every exception in the loop is
        ' caught above.
        StreamRead.Close()


        Form1.ListView3.ResumeLayout()
        ' Callers ignore the result.
        Return Nothing
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DeSelect()
        PresetGen(1, "PresetDE_HD.csv", False)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DeSelect()
        PresetGen(1, "PresetOER_Reg.csv", False)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        DeSelect()
        PresetGen(1, "PresetSD.csv", False)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        DeSelect()
        PresetGen(1, "PresetHD+.csv", False)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        DeSelect()
        PresetGen(1, "PresetSkyStarter.csv", False)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        DeSelect()
        PresetGen(1, "PresetSkyWeltSat.csv", False)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        DeSelect()
        PresetGen(1, "PresetSkyFilm.csv", False)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        DeSelect()
        PresetGen(1, "PresetSkyFilmHD.csv", False)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        DeSelect()
        PresetGen(1, "PresetSkySportHD.csv", False)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        DeSelect()
        PresetGen(1, "PresetSkySport.csv", False)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        DeSelect()
        PresetGen(1, "PresetSkyBundesliga.csv", False)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        DeSelect()
        PresetGen(1, "PresetSkyBundesligaHD.csv", False)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        DeSelect()
        PresetGen(1, "PresetSkySelect.csv", False)
    End Sub

    ''' <summary>
    ''' Builds every tooltip at form load, so each listed file is read once here. Buttons 24 to 28
    ''' get no tooltip.
    ''' </summary>
    Private Sub Preset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTipp(Button9, "PresetSkyWeltSat.csv")
        ToolTipp(Button1, "PresetOER.csv")
        ToolTipp(Button3, "PresetOER_Reg.csv")
        ToolTipp(Button4, "PresetSD.csv")
        ToolTipp(Button5, "PresetHD+.csv")
        ToolTipp(Button20, "PresetAustria.csv")
        ToolTipp(Button2, "PresetAustriaPrivatSD.csv")
        ToolTipp(Button11, "PresetSkySportHD.csv")
        ToolTipp(Button6, "PresetSkySport.csv")
        ToolTipp(Button7, "PresetSkyFilmHD.csv")
        ToolTipp(Button8, "PresetSkyFilm.csv")
        ToolTipp(Button10, "PresetSkyStarter.csv")
        ToolTipp(Button18, "PresetCH_SD.csv")
        ToolTipp(Button15, "PresetCH_HD.csv")
        ToolTipp(Button12, "PresetSkyBundesliga.csv")
        ToolTipp(Button13, "PresetSkyBundesligaHD.csv")
        ToolTipp(Button14, "PresetSkySelect.csv")
        ToolTipp(Button17, "PresetHD+Austria.csv")

        ' The Radio4 tooltip uses the two-names-per-line builder; the other radio presets list one
        ' name per line.
        ToolTipp2SP(Button22, "PresetRadio4.csv")
        ToolTipp(Button19, "PresetRadio3.csv")
        ToolTipp(Button21, "PresetRadio2.csv")
        ToolTipp(Button16, "PresetRadio1.csv")
        ToolTipp(Button23, "PresetRadio5.csv")

    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        DeSelect()
        PresetGen(1, "PresetAustria.csv", False)
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DeSelect()
        PresetGen(1, "PresetAustriaPrivatSD.csv", False)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        DeSelect()
        PresetGen(1, "PresetHD+Austria.csv", False)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        DeSelect()
        PresetGen(0, "PresetCH_HD.csv", False)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        DeSelect()
        PresetGen(1, "PresetCH_SD.csv", False)
    End Sub
    ''' <summary>
    ''' Builds a tooltip from field 0 of each data row. Quotes are not stripped here, so names
    ''' appear with their quotes. Text is appended at the end; every call in this class leaves it
    ''' empty. A new ToolTip is created for each button.
    ''' </summary>
    Private Function ToolTipp(ByVal Button As Button, ByVal Filename As String, Optional ByVal Text As String = "")
        Dim strArray() As String
        Dim currentline As String
        Dim messung As Integer
        Dim Preset As String
        Dim counter As Integer
        Dim tt As New ToolTip
        With tt
            .IsBalloon = False

            .ToolTipTitle = "Hier enthaltene Kanäle:"
            .UseAnimation = True
            .UseFading = True
        End With
        Dim StreamRead As StreamReader = New StreamReader(Application.StartupPath + "\presetgen\" + Filename)
        Try
            Do
                counter += 1
                currentline = StreamRead.ReadLine
                ' The split happens before the header check, so end of file throws here on a
                ' Nothing line and leaves the loop through the empty Catch.
                strArray = currentline.Split(",")
                If counter <> 1 Then
                    Dim laenge As Integer = Len(Preset)
                    messung = Len(strArray(0))
                    ' The cap counts only names, not the line breaks added after them. Example:
                    ' with 590 characters so far and a 12-character name, 602 > 600, so "..." is
                    ' appended and the loop is left.
                    If laenge + messung > 600 Then
                        Preset &= "..."
                        GoTo Lbl
                    End If
                    Preset &= strArray(0) & (vbNewLine)
                End If
            Loop
        Catch ex As Exception
        End Try
Lbl:
        ' Also reached after normal end of file, since the Catch falls through to this label.
        tt.SetToolTip(Button, Preset & Text)
        StreamRead.Close()
        counter = 0
        Preset = Nothing
        Return Nothing
    End Function
    ''' <summary>
    ''' Like ToolTipp but puts two names per line, joined by ", ", and has no length cap. Each pass
    ''' reads a second line itself. With an odd number of data rows, the last name ends with ", "
    ''' and no line break, because the extra read throws.
    ''' </summary>
    Private Function ToolTipp2SP(ByVal Button As Button, ByVal Filename As String, Optional ByVal Text As String = "")
        Dim strArray() As String
        Dim Preset As String
        Dim currentline As String
        Dim counter As Integer
        Dim tt As New ToolTip
        With tt
            .IsBalloon = False

            .ToolTipTitle = "Hier enthaltene Kanäle:"
            .UseAnimation = True
            .UseFading = True
        End With
        Dim StreamRead As StreamReader = New StreamReader(Application.StartupPath + "\presetgen\" + Filename)
        Try
            Do

                counter += 1
                currentline = StreamRead.ReadLine
                strArray = currentline.Split(",")
                If counter <> 1 Then
                    ' The second name of the pair is read inside the same pass, so counter
                    ' advances by two per pass.
                    Preset &= strArray(0) & ", "
                    counter += 1
                    currentline = StreamRead.ReadLine
                    strArray = currentline.Split(",")
                    Preset &= strArray(0) & (vbNewLine)
                End If
            Loop
        Catch ex As Exception
        End Try
        tt.SetToolTip(Button, Preset & Text)
        StreamRead.Close()
        counter = 0
        Preset = Nothing
        Return Nothing
    End Function



    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        DeSelect()
        PresetGen(1, "PresetRadio1.csv", False)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        DeSelect()
        PresetGen(1, "PresetRadio2.csv", False)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        DeSelect()
        PresetGen(1, "PresetRadio3.csv", False)
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        DeSelect()
        PresetGen(1, "PresetRadio4.csv", False)
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        DeSelect()
        PresetGen(1, "PresetRadio5.csv", False)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        DeSelect()
        ' Buttons 24 to 28 pass True, so the channel field from the CSV is used.
        PresetGen(1, "PresetDE_DD.csv", True)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        DeSelect()
        ' Informs the user that this preset needs channels from two satellites before loading it.
        ' The load itself is the same as for the other buttons.
        MsgBox("Hinweis für den Empfang via DVB-S (Satellit):" & vbNewLine & vbNewLine & "Um die gesamten Sender in dieser Liste zu laden benötigen Sie für Satelliten Empfang die Satelliten:" & vbNewLine & vbNewLine & _
               "Astra 19,2° Ost" & vbNewLine & _
               "HotBird 13,0° Ost" & vbNewLine & vbNewLine & _
               "Rufen Sie diese Presetliste einmal für jeden Ihrer verfügbaren Satelliten auf !", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Mehrere Satelliten notwendig...")

        PresetGen(1, "PresetCH_DD.csv", True)
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        DeSelect()
        PresetGen(1, "PresetAT_DD.csv", True)
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        DeSelect()
        PresetGen(1, "PresetSKY_DD.csv", True)
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        DeSelect()
        PresetGen(1, "PresetRadio_DD.csv", True)
    End Sub
End Class
