' Stand-in for the licensing component, built as authentication.dll. It always refuses: it loads
' no licence, reports nothing valid or registered, and registers, verifies or revokes nothing.
Public Class License
    Public Enum edbtype
        Ventas = 1
    End Enum

    Public Property Customername As String = ""
    Public Property ContactPerson As String = ""
    Public Property Address As String = ""
    Public Property Telephone As String = ""
    Public Property Mobile As String = ""
    Public Property Email As String = ""
    Public Property Website As String = ""
    Public Property Productname As String = ""
    Public Property ProductEdition As String = ""
    Public Property ProductVersion As String = ""
    Public Property LicenseType As String = ""
    Public Property NoOfUsers As Long
    Public Property OldProductCode As String = ""
    Public Property Notes As String = ""
    Public ReadOnly Property CusID As String = ""
    Public ReadOnly Property ProID As String = ""
    Public ReadOnly Property ExpiryDate As String = ""
    Public ReadOnly Property Status As String = ""
    Public ReadOnly Property IsActive As Boolean = False
    Public ReadOnly Property IsBlocked As Boolean = False
    Public ReadOnly Property IsExpired As Boolean = False
    Public ReadOnly Property IsRegistered As Boolean = False
    Public ReadOnly Property IsSurrendered As Boolean = False
    Public ReadOnly Property NeedsUpdate As Boolean = False
    Public ReadOnly Property GetExpiryDays As Long = -1

    Public Sub New(ByVal hostPath As String, ByVal certificatePath As String, ByVal fromDate As String, ByVal toDate As String, ByVal dbType As edbtype, ByVal key As String)
    End Sub

    Public Sub LoadValues()
    End Sub

    Public Function IsValid() As Boolean
        Return False
    End Function

    Public Function VerifyROTP(ByVal key As String, ByVal productName As String, ByVal edition As String, ByVal licenseKind As String, ByVal users As Long, ByRef outstr As String) As Long
        outstr = "The licence server refused this code."
        Return 0
    End Function

    Public Sub Register(ByVal serverCode As Long)
        Throw New InvalidOperationException("The licence server refused the registration.")
    End Sub

    Public Sub UpdateLocalDB()
    End Sub

    Public Function SurrenderKeyNow() As String
        Return ""
    End Function

    Public Function RevokeSurrenderKey(ByVal key As String) As Boolean
        Return False
    End Function

    Public Sub CheckAllConnection(ByRef networkInterface As Boolean, ByRef lanInternet As Boolean, ByRef cableInternet As Boolean)
        networkInterface = False
        lanInternet = False
        cableInternet = False
    End Sub
End Class
