Module PublicFunctions
    ''' <summary>
    ''' The text as a quoted SQL literal, e.g. O'Neil gives 'O''Neil'.
    ''' </summary>
    Public Function accessSafeString(ByVal strText As String) As String
        Return "'" & Replace(strText, "'", "''") & "'"
    End Function
End Module
