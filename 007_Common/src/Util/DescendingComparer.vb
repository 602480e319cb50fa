Namespace Util

    ''' <summary>
    ''' 降順の比較子（既定の比較の逆）。
    ''' </summary>
    Public Class DescendingComparer
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' The arguments are swapped, so the sign is reversed. Compare(1, 2) is positive, which
            ' sorts 2 before 1.
            Return Comparer.Default.Compare(y, x)
        End Function

    End Class

End Namespace
