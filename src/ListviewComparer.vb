Imports System.Collections

Public Class ListviewComparer
    Implements IComparer
    ''' <summary>
    ''' Compares item texts as integers, so "9" sorts before "10", which plain text order would
    ''' reverse. A text that is not an integer, such as an empty one, sorts after every integer and
    ''' equal to any other such text.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim ix As Integer
        Dim iy As Integer
        If Not Integer.TryParse(DirectCast(x, ListViewItem).Text, ix) Then
            If Not Integer.TryParse(DirectCast(y, ListViewItem).Text, iy) Then
                Return 0
            End If
            Return 1
        End If

        If Not Integer.TryParse(DirectCast(y, ListViewItem).Text, iy) Then
            Return -1
        End If

        If Integer.Parse(DirectCast(x, ListViewItem).Text) > Integer.Parse(DirectCast(y, ListViewItem).Text) Then
            Return 1
        ElseIf Integer.Parse(DirectCast(x, ListViewItem).Text) = Integer.Parse(DirectCast(y, ListViewItem).Text) Then
            Return 0
        ElseIf Integer.Parse(DirectCast(x, ListViewItem).Text) < Integer.Parse(DirectCast(y, ListViewItem).Text) Then
            Return -1
        End If
    End Function
End Class
