''' <summary>
''' Runs one scenario of the program that ends it, for the tests that watch it end. As in the
''' program, the message loop ends once all forms are closed. Each message box is printed as it is
''' answered.
''' </summary>
Public Module Program
    Public Function Main(ByVal args As String()) As Integer
        TestDb.Fresh()
        Dim dialogs As New Dialogs()
        If args.Length > 1 Then dialogs.ChosenPath = args(1)
        Dim started As Boolean = False
        Dim clock As New Timer With {.Interval = 50}
        AddHandler clock.Tick, Sub()
                                   If Not started Then
                                       started = True
                                       Scenarios.ByName(args(0))()
                                   ElseIf Application.OpenForms.Count = 0 Then
                                       Application.ExitThread()
                                   End If
                               End Sub
        clock.Start()
        Application.Run()
        Return 0
    End Function
End Module
