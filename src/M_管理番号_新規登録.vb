Imports System.Data.SQLite

''' <summary>
''' Inserts one 管理番号 row that pairs an ID code with a category name.
''' </summary>
Public Class M_管理番号_新規登録
    Dim cn As New SQLiteConnection("Data Source = data.db")

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '登録
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both the ID and the category name are required. Or evaluates both tests, which has no
        ' side effect here.
        If TextBox1.TextLength = 0 Or TextBox5.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "管理番号登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("管理番号情報を登録します。", "管理番号登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' Parameters carry the values as typed, so quotes in the input cannot alter the
                ' statement.
                Dim sql As String = "INSERT INTO 管理番号('管理ID','分類名') VALUES(@ID,@name)"
                Dim insertCmd As New SQLiteCommand(sql, cn)
                insertCmd.Parameters.AddWithValue("@ID", TextBox1.Text)
                insertCmd.Parameters.AddWithValue("@name", TextBox5.Text)
                insertCmd.ExecuteNonQuery()
                ' The connection is closed before the message, so the database is not held while
                ' the dialog is shown.
                cn.Close()
                MessageBox.Show("登録が完了しました。", "管理番号登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only after a successful insert. On error the input stays for a
                ' retry.
                Me.Close()
            Catch ex As Exception
                cn.Close()
                MessageBox.Show("管理番号情報を登録できませんでした。", "エラーコード：M_管理番号_新規登録-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
