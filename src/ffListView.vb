''' <summary>
''' ListView that switches on double buffering at construction, so repaints are drawn off-screen
''' first.
''' </summary>
Public Class ffListView
    Inherits ListView
    Public Sub New()
        Me.DoubleBuffered = True
    End Sub
End Class
