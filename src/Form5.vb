' Filled and closed by Form1.DownloadItemVersion; it has no logic of its own.
Public Class Form5

End Class
