''' <summary>
''' Drives Form1 after SignIn, which resets db.mdb to two drugs, Ethanol 500 and NaCl 20. The tests
''' cover four paths: adding and editing then saving, editing and deleting then cancelling, deleting
''' then saving, and signing in as administrator from the read-only list. Each test checks both the
''' grid and, through Db, what the file holds.
''' </summary>
Public Class Form1Tests

    <Fact>
    Sub NewAndChangedRowsSavedAreThereWhenTheTableIsReadAgain()
        SignIn("admin", "admin")
        Dim f = Forms.Form1
        f.cmdNew.PerformClick()
        Assert.False(f.DataGridView1.ReadOnly)
        ' Row 2 is the blank row cmdNew appended after the two seeded drugs.
        f.DataGridView1.Rows(2).Cells("name").Value = "KCl"
        f.DataGridView1.Rows(2).Cells("amount").Value = 7
        ' Typed as a user types: the cell's edit ends, the row's stays open until 保存.
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells("name")
        f.DataGridView1.BeginEdit(True)
        f.DataGridView1.EditingControl.Text = "Water"
        f.DataGridView1.EndEdit()
        f.cmdSave.PerformClick()
        Assert.True(f.DataGridView1.ReadOnly)
        ' The new row had no ID until cmdSave read the table back; the database gave it 3, the
        ' next after the two seeded rows.
        Assert.Equal(3L, f.DataGridView1.Rows(2).Cells("ID").Value)
        ' Water replaced Ethanol in place and kept its amount of 500.
        Assert.Equal({"Water|500", "NaCl|20", "KCl|7"}, Db("Select * From drug Order By ID").Rows.Cast(Of DataRow).Select(Function(r) r!name & "|" & r!amount))
    End Sub

    <Fact>
    Sub ChangesCancelledLeaveTheDatabaseAndTheGridAsTheyWere()
        SignIn("admin", "admin")
        Dim f = Forms.Form1
        f.cmdEdit.PerformClick()
        Assert.False(f.DataGridView1.ReadOnly)
        f.DataGridView1.Rows(0).Cells("name").Value = "Water"
        ' Making a cell of row 1 current makes NaCl the current row, so Button2 deletes it.
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(1)
        f.Button2.PerformClick()
        Assert.Equal({"Water"}, Names(f))
        f.cmdCancel.PerformClick()
        Assert.True(f.DataGridView1.ReadOnly)
        ' Cancel restores both the edited name and the deleted row, and nothing reached the
        ' database.
        Assert.Equal({"Ethanol", "NaCl"}, Names(f))
        Assert.Equal(2, Db("Select * From drug Where name In ('Ethanol', 'NaCl')").Rows.Count)
    End Sub

    <Fact>
    Sub ADeletedRowSavedIsGone()
        SignIn("admin", "admin")
        Dim f = Forms.Form1
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(1)
        f.Button2.PerformClick()
        f.cmdSave.PerformClick()
        ' cmdSave sent the delete, and the grid it read back matches the file.
        Assert.Equal({"Ethanol"}, Db("Select name From drug").Rows.Cast(Of DataRow).Select(Function(r) r!name))
        Assert.Equal({"Ethanol"}, Names(f))
    End Sub

    <Fact>
    Sub AnAdministratorSignsInFromTheListAndLeavesIt()
        ' Empty fields give the read-only list, where Button1 offers a sign-in.
        SignIn("", "")
        Dim f = Forms.Form1
        f.Button1.PerformClick()
        Dim l = Forms.login
        Assert.True(l.Visible)
        l.TextBox1.Text = "admin"
        l.TextBox2.Text = "admin"
        l.Button1.PerformClick()
        ' Signing in again keeps the same Form1 instance and reveals its editing buttons.
        Assert.Same(f, Forms.Form1)
        Assert.True(f.cmdSave.Visible And Not f.Button1.Visible)
        f.Button4.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
