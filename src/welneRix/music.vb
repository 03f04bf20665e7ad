' A form lists, adds and removes music entries through the list object held by Main_Form.zilp. It
' refills a table in DataSet1 from that object after each change, and the grid shows that table.
' The load handler must run first, because it defines the table's two columns before the grid is
' bound.
Namespace welneRix
Public Class music
    Private Sub LoadListInDatagrid()
        Main_Form.zilp.musicliste(Me.DataSet1.Tables("music"))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub EkleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EkleToolStripMenuItem.Click
        Me.OpenFileDialog1.Multiselect = True
        Me.OpenFileDialog1.Filter = StringResources.ResourceKeyLookup.ffZVTBYJmY(22600)
        If Me.OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Return
        End If
        ' Each picked file becomes one entry. The entry is the last piece of its split path, then
        ' a lookup separator, then the full path.
        For i As Integer = 0 To Me.OpenFileDialog1.FileNames.Length - 1 Step 1
            Dim arr() As String = Split(Me.OpenFileDialog1.FileNames(i), StringResources.ResourceKeyLookup.ffZVTBYJmY(240))
            Main_Form.zilp.musicekle(arr(arr.Length - 1) + StringResources.ResourceKeyLookup.ffZVTBYJmY(24262) + Me.OpenFileDialog1.FileNames(i))
        Next
        LoadListInDatagrid()
    End Sub

    Private Sub SilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SilToolStripMenuItem.Click
        If Me.DataGridView1.SelectedRows.Count = 0 Then
            Return
        End If
        ' Only the first selected row's first cell is passed, even if several rows are selected.
        Main_Form.zilp.musicsil(CStr(Me.DataGridView1.SelectedRows(0).Cells(0).Value))
        LoadListInDatagrid()
    End Sub

    Private Sub music_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset drops the old columns and rows, so adding the columns again on a reload does not
        ' duplicate them.
        Me.DataSet1.Tables(StringResources.ResourceKeyLookup.ffZVTBYJmY(22764)).Reset()
        Me.DataSet1.Tables(StringResources.ResourceKeyLookup.ffZVTBYJmY(22764)).Columns.Add(StringResources.ResourceKeyLookup.ffZVTBYJmY(22778), Type.[GetType](StringResources.ResourceKeyLookup.ffZVTBYJmY(22792)))
        Me.DataSet1.Tables(StringResources.ResourceKeyLookup.ffZVTBYJmY(22764)).Columns.Add(StringResources.ResourceKeyLookup.ffZVTBYJmY(22822), Type.[GetType](StringResources.ResourceKeyLookup.ffZVTBYJmY(22792)))
        LoadListInDatagrid()
        Me.DataGridView1.Refresh()
        Me.DataGridView1.DataSource = Me.DataSet1.Tables(StringResources.ResourceKeyLookup.ffZVTBYJmY(22764))
        ' The second column stays bound but hidden; only the first column is shown, filled to
        ' width and sorted ascending.
        Me.DataGridView1.Columns(1).Visible = False
        Me.DataGridView1.Columns(0).HeaderText = StringResources.ResourceKeyLookup.ffZVTBYJmY(22778)
        Me.DataGridView1.Columns(0).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridView1.Sort(Me.DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
End Class
End Namespace
