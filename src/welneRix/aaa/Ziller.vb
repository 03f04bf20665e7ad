' Keeps semicolon-separated records in three text files (music.txt, kayit.txt, settings.txt) and
' reads or runs SQL against an Access database. Adding a record prepends a line and leaves blank
' lines at the end of the file. Readers load lines into a DataTable by column position and stop at
' the first blank line. Delete and update walk the file line by line, match on leading fields, and
' rewrite the whole file. Each database call opens and closes its own connection to
' StartupPath\veritabaniAdi.accdb.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text

Namespace welneRix.aaa
Public Class Ziller

    Public calisma_sayisi As Integer
    Public lesson_sayisi As Integer
    Public lisance As Boolean
    Public login_date As String
    Public music_yayini As Boolean
    ''' <summary>
    ''' Base name, without extension, of the Access file that verial and veriisle open in
    ''' Application.StartupPath.
    ''' </summary>
    Private veritabaniAdi As String

    Public radio_id As Integer
    Public radio_yayini As Boolean
    Public sirket_adi As String
    Public start_date As String

    Public welneRix_suresi As Integer
    ''' <summary>
    ''' Prepends one line to music.txt and returns True. Any I/O exception makes it return False.
    ''' </summary>
    Public Function musicekle(ByVal text As String) As Boolean
        Try
            Musicekle = True
            Dim sb As New StringBuilder()

            ' GetFiles with an exact name gives zero or one match, looked up in the startup
            ' folder; the write below uses the relative name, which resolves against the current
            ' directory.
            Dim files = Directory.GetFiles(Application.StartupPath, "music.txt")
            ' The new track goes first, whether or not the file is there yet.
            sb.AppendLine(text)
            ' Each append leaves two more blank lines after the old content. The second add gives
            ' "b", "a", "", ""; a third gives "c", "b", "a" and then four blank lines. Records
            ' always stay ahead of the blank tail.
            For Each dosya In files
                Using reader As New StreamReader(dosya)
                    sb.Append(reader.ReadToEnd())
                    sb.AppendLine()
                    sb.AppendLine()
                End Using
            Next

            Using writer As New StreamWriter("music.txt")
                writer.Write(sb.ToString())
            End Using

        Catch ex As Exception
            Musicekle = False
        End Try


    End Function

    ''' <summary>
    ''' Replaces the contents of data with music.txt: field 0 goes to column 0 and field 1 to column
    ''' 1. The table must already have at least two columns.
    ''' </summary>
    Public Sub musicliste(ByVal data As DataTable)
        data.Clear()
        Try
            Using reader As New StreamReader("music.txt")
                Dim line As String
                Do
                    line = reader.ReadLine()
                    If line IsNot Nothing Then
                        Dim lineArray = line.Split(";"c)
                        Dim row = data.NewRow()
                        ' A line whose first field is empty is skipped and does not end the read.
                        If lineArray(0) = "" Then
                        Else
                            row(0) = lineArray(0)
                            ' A line without ";" has no field 1 and throws here; the message box
                            ' shows the error, and rows already added stay in data.
                            row(1) = lineArray(1)
                            data.Rows.Add(row)
                        End If
                    End If
                Loop Until line Is Nothing Or line = ""
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the first music.txt line whose first field equals the first field of text. It
    ''' returns True when nothing matches as well, and False only on an exception.
    ''' </summary>
    Public Function musicsil(ByVal text As String) As Boolean
        Try
            Musicsil = True

            Dim sonrakisatir As String = Nothing
            Dim birlestir1 As String = Nothing
            Dim birlestir2 As String = Nothing

            ' The list and the reader go through the same lines in step, so index i in satirlar is
            ' the line held in sonrakisatir.
            Dim satirlar As New List(Of String)(File.ReadAllLines("music.txt"))
            Using reader As New StreamReader("music.txt")
                sonrakisatir = reader.ReadLine

                For i As Integer = 0 To satirlar.Count - 1
                    birlestir1 = text.Split(";"c)(0)
                    birlestir2 = sonrakisatir.Split(";"c)(0)

                    If (birlestir1 = birlestir2) Then
                        ' The reader still has music.txt open, so it is closed before
                        ' WriteAllLines rewrites the file.
                        reader.Dispose()
                        reader.Close()
                        satirlar.RemoveAt(i)
                        File.WriteAllLines("music.txt", satirlar.ToArray())
                        Exit Function
                    End If
                    sonrakisatir = reader.ReadLine
                Next
            End Using
        Catch ex As Exception
            Musicsil = False
        End Try
    End Function
    ''' <summary>
    ''' Checks an "HH:MM:SS" string: hour from the first two characters, minute from the first two
    ''' of the last five, second from the last two. "12:30:45" gives True and "23:59:60" gives
    ''' False. The separators are not checked.
    ''' </summary>
    Public Function hour_kontrol(ByVal hourt As String) As Boolean
        Try
            ' Non-digit or negative text makes ToUInt32 throw, which ends in the Catch with False.
            Dim Hour As Integer = Convert.ToUInt32(Left(hourt, 2))
            Dim minute As Integer = Convert.ToUInt32(Left(Right(hourt, 5), 2))
            Dim second As Integer = Convert.ToUInt32(Right(hourt, 2)) 'Seconds
            If Hour > 23 Or minute > 59 Or second > 59 Then
                hour_kontrol = False
                Exit Function
            Else
            End If
            hour_kontrol = True
        Catch ex As Exception
            hour_kontrol = False
        End Try
    End Function
    ''' <summary>
    ''' Runs text as a SELECT and loads the result into data.
    ''' </summary>
    Public Sub verial(text As String, data As DataTable)
        data.Clear()
        ' The query text runs exactly as given. This method has no Try, so connection and query
        ' errors reach the caller.
        ' The connection is closed when the query fails too.
        Using VeriKaynagi As New OleDbConnection("provider=Microsoft.ACE.OLEDB.16.0; Data Source=" & Application.StartupPath & "\" & veritabaniAdi & ".accdb") ' Veritabanımızın Bağlantı yeri kısmı
            VeriKaynagi.Open()
            Dim DataAdap As New OleDbDataAdapter   ' Veri Adaptörümüzü Tanıtıyoruz.
            Dim Komut As New OleDbCommand(text, VeriKaynagi)
            DataAdap.SelectCommand = Komut
            ' Clear ran first, so data holds only this query's rows.
            DataAdap.Fill(data)
            VeriKaynagi.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Loads from kayit.txt every line whose first field equals text, copying fields 0 to 10 into
    ''' columns 0 to 10. An empty text matches nothing.
    ''' </summary>
    Public Sub verial2(text As String, data As DataTable)
        data.Clear()
        Try
            Using reader As New System.IO.StreamReader("kayit.txt")
                Dim line As String
                Do
                    line = reader.ReadLine()
                    Dim lineArray = line.Split(";"c)
                    Dim row = data.NewRow()
                    If lineArray(0) = text And text <> "" Then
                        row(0) = lineArray(0)
                        row(1) = lineArray(1)
                        row(2) = lineArray(2)
                        row(3) = lineArray(3)
                        row(4) = lineArray(4)
                        row(5) = lineArray(5)
                        row(6) = lineArray(6)
                        row(7) = lineArray(7)
                        row(8) = lineArray(8)
                        row(9) = lineArray(9)
                        ' A matching line with fewer than eleven fields throws here; the read ends
                        ' and the error goes to the console.
                        row(10) = lineArray(10)
                        data.Rows.Add(row)
                    End If
                Loop Until line Is Nothing Or line = ""

            End Using

        Catch ex As Exception
            Console.WriteLine("Zill-Kayit okuma aşamasında hata oluştu")
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a non-query command. Unlike verial, it catches every error and reports it only as
    ''' False.
    ''' </summary>
    Public Function veriisle(ByVal text As String) As Boolean
        Try

            Using VeriKaynagi As New OleDbConnection("provider=Microsoft.ACE.OLEDB.16.0; Data Source=" & Application.StartupPath & "\" & veritabaniAdi & ".accdb") ' Veritabanımızın Bağlantı yeri kısmı
                VeriKaynagi.Open()
                Dim Komut As New OleDbCommand(text, VeriKaynagi)
                Komut.ExecuteNonQuery()
                VeriKaynagi.Close()
            End Using

            Veriisle = True
        Catch ex As Exception
            Veriisle = False
        End Try

    End Function

    ''' <summary>
    ''' Adds a kayit.txt record when KaydetDuzen is exactly "False"; any other value updates an
    ''' existing record in place.
    ''' </summary>
    Public Function veriisle2(ByVal text As String, KaydetDuzen As String) As Boolean
        Try
            Veriisle2 = True
            Dim sb As New StringBuilder()

            Dim files = Directory.GetFiles(Application.StartupPath, "kayit.txt")
            If KaydetDuzen = "False" Then
                ' New records go to the top of the file, followed by the earlier content and two
                ' blank lines; the first record makes the file.
                sb.AppendLine(text)
                For Each dosya In files
                    Using reader As New StreamReader(dosya)
                        sb.Append(reader.ReadToEnd())
                        sb.AppendLine()
                        sb.AppendLine()
                    End Using
                Next

                Using writer As New StreamWriter("kayit.txt")
                    writer.Write(sb.ToString())
                End Using
                Exit Function
            End If
            'update kayit.txt
            Dim sonrakisatir As String
            Dim birlestir1 As String
            Dim birlestir2 As String
            Dim birlestir3 As String
            Dim birlestir4 As String
            Using reader2 As New StreamReader("kayit.txt")
                sonrakisatir = Nothing
                birlestir1 = Nothing
                birlestir2 = Nothing
                birlestir3 = Nothing
                birlestir4 = Nothing

                ' list2 and reader2 go through the file in step, so index i is the line in
                ' sonrakisatir.
                Dim list2 As New List(Of String)(File.ReadAllLines("kayit.txt"))
                sonrakisatir = reader2.ReadLine

                For i As Integer = 0 To list2.Count - 1
                    Dim veri1 = text.Split(";"c)
                    birlestir1 = veri1(0)
                    birlestir2 = veri1(1)

                    ' A record matches when its first two fields equal those of text. A blank line
                    ' has one field, so reaching the blank tail before a match throws and returns
                    ' False. With no blank lines and no match, nothing is written and the result
                    ' is True.
                    Dim por1 = sonrakisatir.Split(";"c)
                    birlestir3 = por1(0)
                    birlestir4 = por1(1)

                    If (birlestir1 = birlestir3 And birlestir2 = birlestir4) Then
                        ' reader2 is closed first because it still holds kayit.txt open.
                        reader2.Dispose()
                        reader2.Close()
                        list2.RemoveAt(i)
                        list2.Insert(i, text)
                        File.WriteAllLines("kayit.txt", list2.ToArray())
                        Exit Function
                    End If

                    sonrakisatir = reader2.ReadLine
                Next
            End Using

        Catch ex As Exception
            Veriisle2 = False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites settings.txt so it holds only text followed by two blank lines. Returns False if
    ''' the file cannot be written.
    ''' </summary>
    Public Function veriislesettings(ByVal text As String) As Boolean
        Try
            Veriislesettings = True
            Dim sb As New StringBuilder()
            File.Create("settings.txt").Dispose()
            sb.AppendLine(text)
            sb.AppendLine()
            sb.AppendLine()
            Using writer As New StreamWriter("settings.txt")
                writer.Write(sb.ToString())
            End Using
        Catch ex As Exception
            Veriislesettings = False
        End Try
    End Function


    ''' <summary>
    ''' Deletes the first kayit.txt line whose first two fields match those of text. For "a;b;c" the
    ''' key is "a;b". If the blank tail is reached first, the split throws and the call returns
    ''' False.
    ''' </summary>
    Public Function verisil(ByVal text As String) As Boolean
        Try
            Verisil = True

            Dim sonrakisatir As String = Nothing
            Dim birlestir1 As String = Nothing
            Dim birlestir2 As String = Nothing

            Dim satirlar As New List(Of String)(File.ReadAllLines("kayit.txt"))
            Using reader As New StreamReader("kayit.txt")
                sonrakisatir = reader.ReadLine

                For i As Integer = 0 To satirlar.Count - 1
                    Dim veri1 = text.Split(";"c)
                    birlestir1 = (veri1(0) + ";" + veri1(1))

                    Dim por1 = sonrakisatir.Split(";"c)
                    birlestir2 = por1(0) + ";" + por1(1)

                    If (birlestir1 = birlestir2) Then
                        reader.Dispose()
                        reader.Close()
                        satirlar.RemoveAt(i)
                        File.WriteAllLines("kayit.txt", satirlar.ToArray())
                        Exit Function
                    Else

                    End If

                    sonrakisatir = reader.ReadLine
                Next
            End Using
        Catch ex As Exception
            Verisil = False
        End Try

    End Function

    ''' <summary>
    ''' Empties kayit.txt, creating it if it is missing. Returns False if the file cannot be
    ''' created, for example when it is locked.
    ''' </summary>
    Public Function verisiltumu(ByVal text As String) As Boolean
        Try
            Verisiltumu = True
            File.Create("kayit.txt").Dispose()


        Catch ex As Exception
            Verisiltumu = False
        End Try
    End Function
End Class
End Namespace
