' Orders ListView items so that any item whose image index is above zero comes before those
' without one, then compares items by their text.
Imports System.Collections
Imports System.Windows.Forms

Public Class ListViewSort
	Implements IComparer
	Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim a As ListViewItem = CType(x, ListViewItem)
		Dim b As ListViewItem = CType(y, ListViewItem)
		If (a.ImageIndex > 0) AndAlso (b.ImageIndex <= 0) Then Return -1
        If (a.ImageIndex <= 0) AndAlso (b.ImageIndex > 0) Then Return 1
        Return a.Text.CompareTo(b.Text)
	End Function
End Class
