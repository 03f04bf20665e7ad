''' <summary>
''' Runs one scenario of the program that ends the process, for the tests that watch it end. Each
''' message box that it shows is printed as it is answered.
''' </summary>
Public Module Program
    Public Function Main(ByVal args As String()) As Integer
        TestDb.Fresh()
        Dim dialogs As New Dialogs()
        Dim scenario As Action = Scenarios.ByName(args(0))
        scenario()
        Console.WriteLine("NOT ENDED")
        Return 1
    End Function
End Module
