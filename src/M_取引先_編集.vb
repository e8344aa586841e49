Imports System.Data.SQLite

''' <summary>
''' Updates the customer row whose ID is in Label6 with the contents of the form's text boxes.
''' </summary>
Public Class M_取引先_編集
    Dim cn As New SQLiteConnection("Data Source = data.db")

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '登録（Label6 のIDの行を更新する）
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty name stops the update before the confirmation dialog.
        If TextBox1.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "取引先編集", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("取引先情報を更新します。", "取引先編集", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' Every column is replaced with the current box contents. A box left empty
                ' overwrites the stored value with an empty string.
                Dim sql As String = "UPDATE 取引先 set '取引先名' = @name, '電話番号' = @tel, '郵便番号' = @zip, '住所' = @address, '取引先メモ' = @memo where ID = @ID"
                Dim updateCmd As New SQLiteCommand(sql, cn)
                updateCmd.Parameters.AddWithValue("@name", TextBox1.Text)
                updateCmd.Parameters.AddWithValue("@tel", TextBox3.Text)
                updateCmd.Parameters.AddWithValue("@zip", TextBox4.Text)
                updateCmd.Parameters.AddWithValue("@address", TextBox5.Text)
                updateCmd.Parameters.AddWithValue("@memo", TextBox7.Text)
                ' If Label6 matches no ID, zero rows change and no error is raised, so the success
                ' message still shows.
                updateCmd.Parameters.AddWithValue("@ID", Label6.Text)
                updateCmd.ExecuteNonQuery()
                ' The connection is closed before the message box, so nothing is held while the
                ' dialog is shown.
                cn.Close()
                MessageBox.Show("登録が完了しました。", "取引先編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only on success.
                Me.Close()
            Catch ex As Exception
                cn.Close()
                MessageBox.Show("取引先情報を更新できませんでした。", "エラーコード：M_取引先_編集-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
