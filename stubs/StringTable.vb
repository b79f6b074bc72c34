' Stand-in for the program's hidden string table (Lookup.StringTable), which is not part of
' this source. It decodes nothing: each index N gives a neutral marker made from N's digits.
Namespace Lookup
    Public NotInheritable Class StringTable
        Public Shared Function ch(ByVal N As Integer) As String
            Return N.ToString()
        End Function
    End Class
End Namespace
