' Stand-in for the program's hidden strings. It decodes nothing: every string is empty and every
' flag is False.
Namespace StringResources
Public Class ResourceKeyLookup
    Public Shared Function GetString(ByVal key As Integer) As String
        Return ""
    End Function
    Public Shared Function IsFlagSet(ByVal key As Integer) As Boolean
        Return False
    End Function
    Public Shared Function ffZVTBYJmY(ByVal key As Integer) As String
        Return ""
    End Function
End Class
End Namespace

Public Class EncDec
    Public Shared Function Dec(ByVal text As String) As String
        Return ""
    End Function
End Class

Public Module EncDecStrings
    Public Function String_Array_Dic(ByVal key As String) As String
        Return ""
    End Function
End Module
