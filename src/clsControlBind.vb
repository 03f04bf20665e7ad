''' <summary>
''' Carries a user ID, a password and a URL as three string properties that store whatever they are
''' given; only the password carries attributes, which group it under Security and mask it in a
''' property grid.
''' </summary>
Public Class clsControlBind

    Private _UserID As String
    Private _Password As String
    Private _URL As String

    Public Property UserID() As String
        Get
            Return _UserID
        End Get
        Set(ByVal Value As String)
            _UserID = Value
        End Set
    End Property

    ''' <summary>
    ''' PasswordPropertyText only changes how editors display the value; _Password keeps the string
    ''' exactly as set.
    ''' </summary>
    <System.ComponentModel.Category("Security"), _
    System.ComponentModel.Description("Demonstrates PasswordPropertyTextAttribute"), _
    System.ComponentModel.PasswordPropertyText(True)> Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal Value As String)
            _Password = Value
        End Set
    End Property


    Public Property URL() As String
        Get
            Return _URL
        End Get
        Set(ByVal Value As String)
            _URL = Value
        End Set
    End Property


End Class
