Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers

    ' Runs SQL on the program's db.mdb and returns the rows it reads.
    Function Db(ByVal sql As String) As DataTable
        Dim t As New DataTable
        Using c As New SqliteConnection("Data Source=" & Application.StartupPath & "/db.mdb")
            Call New SqliteDataAdapter(sql, c).Fill(t)
        End Using
        Return t
    End Function

    ' Closes what an earlier test left open, starts from db.sql with two drugs, and shows login.
    Function Start() As login
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        IO.File.Delete(Application.StartupPath & "/db.mdb")
        Forms.login.Show()
        Db("Insert Into drug (name, amount) Values ('Ethanol', 500), ('NaCl', 20)")
        Return Forms.login
    End Function

    ' The drug names that Form1's grid shows.
    Function Names(ByVal f As Form1) As String()
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("name").Value)).ToArray()
    End Function

    Function SignIn(ByVal name As String, ByVal password As String) As login
        Dim l = Start()
        l.TextBox1.Text = name
        l.TextBox2.Text = password
        l.Button1.PerformClick()
        Return l
    End Function

    ' Clicks a button that shows a message box; closes the box and returns its text.
    Function Answer(ByVal button As Button) As String
        Dim text As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                               If box Is Nothing Then Return
                               t.Stop()
                               text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                               box.Close()
                           End Sub
        t.Start()
        button.PerformClick()
        t.Stop()
        Return text
    End Function

    Function State(ByVal l As login) As ConnectionState
        Return GetType(login).GetField("cnn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(l).State
    End Function
End Module
