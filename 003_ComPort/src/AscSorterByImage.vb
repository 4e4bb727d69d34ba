' Orders list view items so that items whose image index is 0 or 7 come after all the others.
' Within each group, items are sorted by the text of their first subitem.
Imports System
Imports System.Windows.Forms
Imports System.Collections

Public Class AscSorterByImage
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim tx As ListViewItem = x
        Dim ty As ListViewItem = y

        ' And binds tighter than Or, so this holds only when both items have index 0 or both have
        ' index 7.
        If tx.ImageIndex = 0 And ty.ImageIndex = 0 Or tx.ImageIndex = 7 And ty.ImageIndex = 7 Then
            Return String.Compare(tx.SubItems(0).Text, ty.SubItems(0).Text)
        ElseIf tx.ImageIndex = 0 Or tx.ImageIndex = 7 Then
            Return 1
        ElseIf ty.ImageIndex = 0 Or ty.ImageIndex = 7 Then
            Return -1
        Else
            Return String.Compare(tx.SubItems(0).Text, ty.SubItems(0).Text)
        End If

    End Function 'IComparer.Compare

End Class
