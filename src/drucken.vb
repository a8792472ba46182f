Public Class drucken

    ' Next row of Form1.ListView3 to print; PrintPage carries it from page to page.
    Private Zeile As Integer

    Private Sub drucken_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PrintPreviewControl1.Document = PrintDocument1
        ' The form is reused: redraw from the current list, not the pages of the last opening.
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Zeile = 0
    End Sub

    ''' <summary>
    ''' Prints one line per channel: number (column 0), name (the rename in column 2 where set,
    ''' else column 1) and provider (column 9), as many lines as fit, then asks for another page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Drawn at points only: under Mono, text in a layout rectangle is lost on paper. Mono also
        ' prints text as if the unit were points, so on paper the page is laid out in points; the
        ' preview keeps the default 1/100 inch, which Mono's preview draws right.
        Dim Faktor As Single = 1
        If Not PrintDocument1.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            Faktor = 0.72F
        End If
        Dim Schrift As New Font("Arial", 10)
        Dim Rand As New RectangleF(e.MarginBounds.Left * Faktor, e.MarginBounds.Top * Faktor, e.MarginBounds.Width * Faktor, e.MarginBounds.Height * Faktor)
        Dim Höhe As Single = Schrift.GetHeight(e.Graphics)
        Dim xName As Single = Rand.Left + 60 * Faktor
        Dim xProvider As Single = Rand.Left + Rand.Width * 0.6F
        Dim y As Single = Rand.Top

        Do While Zeile < Form1.ListView3.Items.Count AndAlso y + Höhe <= Rand.Bottom
            Dim Eintrag As ListViewItem = Form1.ListView3.Items(Zeile)
            Dim Sendername As String = Eintrag.SubItems(2).Text
            If Sendername = "" Then Sendername = Eintrag.SubItems(1).Text
            e.Graphics.DrawString(Eintrag.SubItems(0).Text, Schrift, Brushes.Black, Rand.Left, y)
            e.Graphics.DrawString(Sendername, Schrift, Brushes.Black, xName, y)
            e.Graphics.DrawString(Eintrag.SubItems(9).Text, Schrift, Brushes.Black, xProvider, y)
            y += Höhe
            Zeile += 1
        Loop

        e.HasMorePages = Zeile < Form1.ListView3.Items.Count
        Schrift.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Mono's preview leaves its own controller on the document; without this Print only redraws the preview.
            PrintDocument1.PrintController = New PrintControllerWithStatusDialog(New System.Drawing.Printing.StandardPrintController())
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
