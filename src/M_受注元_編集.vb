Imports System.Data.SQLite

''' <summary>
''' Updates the order-source row whose ID is in Label6. It uses the same key filters and "%"
''' handling as the registration form.
''' </summary>
Public Class M_受注元_編集
    Dim cn As New SQLiteConnection("Data Source = data.db")

    ' 率は数字と小数点、手数料は数字だけ（8 は Backspace）
    Private Sub 率_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox2.KeyPress
        ' A per-key filter that allows digits, dots and Backspace. For example, "7.25" can be
        ' typed.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "."c AndAlso Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fee boxes take digits and Backspace only.
    ''' </summary>
    Private Sub 手数料_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress, TextBox5.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '登録（率は % を外した数で受け取るので、"%" を付け直して保存する）
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "受注元編集", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("受注元情報を更新します。", "受注元編集", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' All six columns are rewritten each time. The 仲介 pair comes from TextBox3 and
                ' TextBox4, and the 委託 pair from TextBox2 and TextBox5.
                Dim sql As String = "UPDATE 受注元 set '受注元' = @name, '仲介金率' = @rate1, '仲介手数料' = @fee1, '委託金率' = @rate2, '委託手数料' = @fee2, '備考' = @memo where ID = @ID"
                Dim updateCmd As New SQLiteCommand(sql, cn)
                updateCmd.Parameters.AddWithValue("@name", TextBox1.Text)
                ' For example, a box holding "8" is saved as "8%". An empty box is saved as "0%",
                ' not left blank.
                updateCmd.Parameters.AddWithValue("@rate1", If(TextBox3.TextLength = 0, "0", TextBox3.Text) & "%")
                updateCmd.Parameters.AddWithValue("@fee1", If(TextBox4.TextLength = 0, "0", TextBox4.Text))
                updateCmd.Parameters.AddWithValue("@rate2", If(TextBox2.TextLength = 0, "0", TextBox2.Text) & "%")
                updateCmd.Parameters.AddWithValue("@fee2", If(TextBox5.TextLength = 0, "0", TextBox5.Text))
                updateCmd.Parameters.AddWithValue("@memo", TextBox7.Text)
                ' If no row has this ID, zero rows change without an exception, and the success
                ' message still appears.
                updateCmd.Parameters.AddWithValue("@ID", Label6.Text)
                updateCmd.ExecuteNonQuery()
                ' The connection is closed before the message box.
                cn.Close()
                MessageBox.Show("登録が完了しました。", "受注元編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' On failure the form stays open with the input kept.
                Me.Close()
            Catch ex As Exception
                cn.Close()
                MessageBox.Show("受注元情報を更新できませんでした。", "エラーコード：M_受注元_編集-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
