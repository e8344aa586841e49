Imports System.Data.SQLite

''' <summary>
''' Updates the 管理番号 row whose ID is in Label6, changing its ID code and category name.
''' </summary>
Public Class M_管理番号_編集
    Dim cn As New SQLiteConnection("Data Source = data.db")

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '登録（Label6 のIDの行を更新する）
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both boxes must be filled before the confirmation is offered.
        If TextBox1.TextLength = 0 Or TextBox5.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "管理番号編集", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("管理番号情報を更新します。", "管理番号編集", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' The WHERE clause uses the ID column, while @kanri sets the 管理ID text. They are
                ' separate values taken from Label6 and TextBox1.
                Dim sql As String = "UPDATE 管理番号 set '管理ID' = @kanri, '分類名' = @name where ID = @ID"
                Dim updateCmd As New SQLiteCommand(sql, cn)
                updateCmd.Parameters.AddWithValue("@kanri", TextBox1.Text)
                updateCmd.Parameters.AddWithValue("@name", TextBox5.Text)
                ' If Label6 matches no row, nothing changes and no exception is raised, so the
                ' success message still shows.
                updateCmd.Parameters.AddWithValue("@ID", Label6.Text)
                updateCmd.ExecuteNonQuery()
                ' The connection is closed before the message box.
                cn.Close()
                MessageBox.Show("登録が完了しました。", "管理番号編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only on success. After an error the edited values stay on
                ' screen.
                Me.Close()
            Catch ex As Exception
                cn.Close()
                MessageBox.Show("管理番号情報を更新できませんでした。", "エラーコード：M_管理番号_編集-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
