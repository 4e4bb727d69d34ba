' Orders tree nodes by their text in descending order, as an IComparer.
Imports System
Imports System.Windows.Forms
Imports System.Collections

Public Class DescSorter
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim tx As TreeNode = x
        Dim ty As TreeNode = y

        ' Swapping the arguments reverses the order: for "a" and "b" this returns 1, so "b" comes
        ' first.
        Return String.Compare(ty.Text, tx.Text)

    End Function 'IComparer.Compare

End Class
