' glDs reads some of its texts by number from two string stores that are not part of this code
' base. These stand in for them so that glDs compiles: they decode nothing and give the number
' itself as the text.
Friend Class eYO1TM7iGlKLL86lCw
    Friend Class empvh6dZSo5pSUG8BZ
        Friend Shared Function eF0YZf0gO(ByVal id As Integer) As String
            Return CStr(id)
        End Function
    End Class
End Class

Namespace Protection
    Friend Class StringStore
        Friend Shared Function GetString(ByVal id As Integer) As String
            Return CStr(id)
        End Function
    End Class
End Namespace
