''' <summary>
''' Checks the login window. Start leaves it almost fully opaque with its connection open, and
''' Button2 closes both. Empty fields open Form1 read-only, and a single missing field brings a
''' message box. admin/admin unlocks Form1's editing buttons, while a wrong password is refused and
''' both boxes are emptied.
''' </summary>
Public Class LoginTests

    <Fact>
    Sub StartFadesInWithItsConnectionOpen()
        Dim l = Start()
        Assert.Equal(0.99, l.Opacity, 2)
        Assert.Equal(ConnectionState.Open, State(l))
    End Sub

    <Fact>
    Sub CancelClosesTheWindowAndItsConnection()
        Dim l = Start()
        l.Button2.PerformClick()
        Assert.True(l.IsDisposed)
        Assert.Equal(ConnectionState.Closed, State(l))
        ' No form is left open at all, so Form1 was never shown.
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Sub EmptyFieldsOpenTheDrugListReadOnly()
        Dim l = SignIn("", "")
        Dim f = Forms.Form1
        Assert.True(l.IsDisposed)
        Assert.True(f.Visible And f.Button1.Visible And f.DataGridView1.ReadOnly)
        ' The editing buttons and the exit button all stay hidden for the read-only list.
        Assert.False(f.cmdNew.Visible Or f.cmdEdit.Visible Or f.cmdSave.Visible Or f.cmdCancel.Visible Or f.Button2.Visible Or f.Button4.Visible)
        Assert.Equal({"Ethanol", "NaCl"}, Names(f))
    End Sub

    <Fact>
    Sub AMissingFieldIsAskedFor()
        Dim l = Start()
        l.TextBox1.Text = "admin"
        ' Answer reads the message box's text and closes it, so that PerformClick can return.
        Assert.Equal("请输入密码!", Answer(l.Button1))
        l.TextBox1.Text = ""
        l.TextBox2.Text = "admin"
        Assert.Equal("请输入帐号!", Answer(l.Button1))
        ' A missing field leaves login open for another try.
        Assert.True(l.Visible)
    End Sub

    <Fact>
    Sub AdminGetsTheEditingButtons()
        Dim l = SignIn("admin", "admin")
        Dim f = Forms.Form1
        Assert.True(l.IsDisposed)
        Assert.True(f.cmdNew.Visible And f.cmdEdit.Visible And f.cmdSave.Visible And f.cmdCancel.Visible And f.Button2.Visible And f.Button4.Visible)
        Assert.False(f.Button1.Visible)
    End Sub

    <Fact>
    Sub AWrongPasswordIsRefusedAndCleared()
        Dim l = Start()
        l.TextBox1.Text = "admin"
        l.TextBox2.Text = "nimda"
        Assert.Equal("用户名或密码错误，请重新输入!", Answer(l.Button1))
        Assert.True(l.Visible)
        ' Both fields are cleared, not just the password.
        Assert.Equal("", l.TextBox1.Text & l.TextBox2.Text)
    End Sub
End Class
