' Login window that fades in, opens an Access database connection on load, and checks the typed
' account and password against the adminuser table. Leaving both fields blank opens Form1
' directly, while a matching row opens Form1 with Button1 hidden and several other buttons shown.
' The connection is opened in Load, used by Button1_Click, and closed either after a successful
' login or when the form closes.
Imports System.Data.OleDb
Public Class login

    Dim cnn As OleDbConnection


    ''' <summary>
    ''' FType is untyped and compared as a string, so any value other than "in" or "out" skips the
    ''' animation. Each fade takes nine 50 ms steps, about 450 ms, and blocks the UI thread.
    ''' </summary>
    Public Sub FormFade(ByVal FType)
        Dim i As Integer
        Select Case FType
            Case "in" '淡入
                For i = 10 To 90 Step 10
                    Me.Opacity = i / 100
                    Me.Refresh()
                    System.Threading.Thread.Sleep(50)
                Next i
            Case "out" '淡出
                For i = 90 To 10 Step -10
                    Me.Opacity = i / 100
                    Me.Refresh()
                    System.Threading.Thread.Sleep(50)
                Next i
        End Select
        Me.Opacity = 99 / 100 '因为窗体的不透明度设置为1后,再进行其他设置会失效,所以设置成99%
    End Sub

    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormFade("in")
        cnn = New OleDbConnection
        ' The Jet 4.0 provider expects db.mdb in the application's startup folder, and Open throws
        ' if the file is missing.
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cnn.Open()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FormFade("out")
        Me.Close()
    End Sub

    Private Sub Button1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.MouseHover
        ToolTip1.ToolTipTitle = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With both fields empty, Form1 opens without the extra buttons that a successful login
        ' reveals.
        If TextBox1.Text = "" And TextBox2.Text = "" Then
            Form1.Show()
            FormFade("out")
            Me.Close()
        ElseIf TextBox1.Text <> "" And TextBox2.Text = "" Then
            MsgBox("请输入密码!", MsgBoxStyle.OkOnly, "提示")
        ElseIf TextBox1.Text = "" And TextBox2.Text <> "" Then
            MsgBox("请输入帐号!", MsgBoxStyle.OkOnly, "提示")
        Else
            Dim cmd As OleDbCommand = New OleDbCommand
            cmd.Connection = cnn
            ' OleDb binds ? placeholders by position, so the order of the two AddWithValue calls
            ' matters, not their names.
            cmd.CommandText = "Select * From adminuser Where name = ? AND password = ?"
            cmd.Parameters.AddWithValue("@name", TextBox1.Text)
            cmd.Parameters.AddWithValue("@password", TextBox2.Text)
            ' ExecuteScalar returns the first column of the first matching row, or Nothing when no
            ' row matches, which this comparison treats as zero.
            If cmd.ExecuteScalar > 0 Then
                cnn.Close()
                FormFade("out")
                Form1.Show()
                Form1.Button1.Visible = False
                Form1.cmdNew.Visible = True
                Form1.cmdEdit.Visible = True
                Form1.cmdSave.Visible = True
                Form1.cmdCancel.Visible = True
                Form1.Button2.Visible = True
                Form1.Button4.Visible = True
                Me.Close()
            Else
                MessageBox.Show("用户名或密码错误，请重新输入!")
                ' A failed check clears both fields.
                TextBox1.Clear()
                TextBox2.Clear()
            End If

        End If
    End Sub
    Private Sub Login_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '检测连接对象是不是已经关闭,如果没关那么关闭连接
        Try
            ' The State check keeps a connection already closed after login from being closed
            ' again.
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
        Catch ex As NullReferenceException
            Me.Dispose()
        End Try
    End Sub
End Class
