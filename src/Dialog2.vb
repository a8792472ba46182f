''' <summary>
''' Shows a channel missing from the transponder list. Each button closes the dialog through
''' its DialogResult: OK takes over the selected entry (from ListView2 when CheckBox1 is
''' checked, else from ListView1), No removes the channel, Ignore keeps it, Cancel stops.
''' Form1 fills and reads the lists.
''' </summary>
Public Class Dialog2

End Class
