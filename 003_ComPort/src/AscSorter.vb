' Orders tree nodes by their text in ascending order, for use anywhere an IComparer is accepted.
Imports System
Imports System.Windows.Forms
Imports System.Collections

Public Class AscSorter
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim tx As TreeNode = x
        Dim ty As TreeNode = y

        ' Swapping the arguments and negating the result gives ascending order: for "a" and "b",
        ' Compare("b","a") is 1, which becomes -1.
        Return (-1 * String.Compare(ty.Text, tx.Text))

    End Function 'IComparer.Compare

End Class
