Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the program's message boxes and file dialogs while a test runs, as a user would, and
''' keeps the text of each message box.
''' </summary>
Public Class Dialogs
    Implements IDisposable
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The buttons to press on the next message boxes; Cancel when none is left.</summary>
    Public ReadOnly Replies As New Queue(Of DialogResult)
    ''' <summary>The folder or file that the next dialogs choose; Nothing cancels them.</summary>
    Public ChosenPath As String
    Private WithEvents Clock As New System.Windows.Forms.Timer With {.Interval = 30}

    Public Sub New()
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Dim text As String = CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f))
                    Messages.Add(text)
                    Console.WriteLine("MSG: " & text)
                    f.DialogResult = If(Replies.Count > 0, Replies.Dequeue(), DialogResult.Cancel)
                Case "DialogForm"
                    Dim owner As Object = f.GetType().GetField("owner", Hidden).GetValue(f)
                    If ChosenPath IsNot Nothing Then
                        If TypeOf owner Is FolderBrowserDialog Then
                            DirectCast(owner, FolderBrowserDialog).SelectedPath = ChosenPath
                        Else
                            DirectCast(owner, FileDialog).FileName = ChosenPath
                        End If
                    End If
                    f.DialogResult = DialogResult.Cancel
            End Select
        Next
    End Sub

    Public Function Saw(ByVal text As String) As Boolean
        Return Messages.Any(Function(m) m.Contains(text))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Stop()
        Clock.Dispose()
    End Sub
End Class

''' <summary>
''' Reaches the controls of a form by their designer names and runs its message loop.
''' </summary>
Public Module Ui
    Private Const Declared As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly

    Public Function Part(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim type As Type = owner.GetType()
        Do
            Dim f As FieldInfo = type.GetField(name, Declared)
            If f IsNot Nothing Then Return CType(f.GetValue(owner), T)
            ' A control declared WithEvents is a property over a hidden field.
            Dim p As PropertyInfo = type.GetProperty(name, Declared)
            If p IsNot Nothing Then Return CType(p.GetValue(owner), T)
            type = type.BaseType
        Loop
    End Function

    Public Sub Click(ByVal owner As Object, ByVal name As String)
        Dim item As Object = Part(Of Object)(owner, name)
        If TypeOf item Is ToolStripItem Then
            DirectCast(item, ToolStripItem).PerformClick()
        Else
            item.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item, {EventArgs.Empty})
        End If
        Pump(100)
    End Sub

    Public Sub Pump(ByVal milliseconds As Integer, Optional ByVal done As Func(Of Boolean) = Nothing)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            If done IsNot Nothing AndAlso done() Then Return
            Thread.Sleep(10)
        Loop
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function
End Module

''' <summary>
''' Makes the program's database, and its Data and Files folders, anew from the schema that
''' ships with it.
''' </summary>
Public Module TestDb
    Public ReadOnly Property DatabaseFile As String = Paths.AppPaths.AppDirectory & "BB_DAT.mdb"

    Public Sub Fresh()
        AppState.AppState2.ValidationCode = 0
        AppState.AppState2.SessionStatus = 1
        If IO.File.Exists(DatabaseFile) Then IO.File.Delete(DatabaseFile)
        For Each folder As String In {"Data", "Files"}
            If IO.Directory.Exists(Paths.AppPaths.AppDirectory & folder) Then IO.Directory.Delete(Paths.AppPaths.AppDirectory & folder, True)
            IO.Directory.CreateDirectory(Paths.AppPaths.AppDirectory & folder)
        Next
        Using connection As New SqliteConnection("Data Source=" & DatabaseFile)
            connection.Open()
            Using command As New SqliteCommand(IO.File.ReadAllText(Paths.AppPaths.AppDirectory & "BB_DAT.sql"), connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Value(ByVal sql As String) As Object
        Return clsDataStore.Access.GetSingleValue(sql)
    End Function
End Module
