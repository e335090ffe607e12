Imports System.Data.OleDb
''' <summary>
''' Created once in Form1_Load and shared by every handler below, so each button assumes Load has
''' already run and filled dt.
''' </summary>
Public Class Form1

    Dim cnn As OleDbConnection
    Dim da As OleDbDataAdapter
    Dim cb As OleDbCommandBuilder
    Dim dt As DataTable

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cnn = New OleDbConnection
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        da = New OleDbDataAdapter("Select * From drug", cnn)
        ' Builds the insert, update and delete commands for da from its Select, which da.Update in
        ' cmdSave_Click needs to write rows back.
        cb = New OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ' Appends a blank row in the Added state; it reaches the database only through cmdSave,
        ' and cmdCancel removes it again.
        dt.Rows.Add()
        DataGridView1.ReadOnly = False
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        DataGridView1.ReadOnly = False
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Commits the row still being edited into dt; without this, da.Update would miss that
        ' row's values.
        Me.BindingContext(dt).EndCurrentEdit()
        da.Update(dt)
        '重新读取,显示数据库中现有的数据
        dt.Clear()
        ' Reading back shows values the database set itself, such as a new row's ID.
        da.Fill(dt)
        DataGridView1.ReadOnly = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Returns dt to what the last Fill read: added rows go, deleted rows return and edited
        ' cells get their old values.
        dt.RejectChanges()
        DataGridView1.ReadOnly = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGridView1.CurrentRow IsNot Nothing Then
            ' Only marks the row Deleted in dt: it leaves the grid now, but the database loses it
            ' only on save, and cancel brings it back.
            DataGridView1.CurrentRow.DataBoundItem.Delete()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        login.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
