' Registers a new item row in the SQLite table 品目 from this form's text boxes. The price box is
' filtered on each key press, checked as a whole integer on each change, and set to 0 when it is
' left blank. The register button checks the required fields and asks for confirmation. It then
' inserts the row, either with an explicit stock count of 0 or without one, depending on the
' checkbox. Double-clicking the ID box opens an ID picker and disables this form until the
' picker's FormClosed event re-enables it.
Imports System.Data.SQLite

Public Class M_品目_新規登録
    Dim cn As New SQLiteConnection("Data Source = data.db") 'データベースに接続する
    Dim cmd As SQLiteCommand

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Only character codes 45 through 57 (hyphen, period, slash, digits) and backspace (8) get
        ' through; e.g. 'a' (97) is swallowed, while '.' passes here and is rejected later by
        ' TextChanged.
        If Asc(e.KeyChar) < 45 Or Asc(e.KeyChar) > 57 Then
            If Asc(e.KeyChar) <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click '登録ボタンが押されたときの処理を記述
        Dim sql As String
        ' Only the ID and name boxes are required here; the price box is not checked.
        If TextBox1.TextLength = 0 Or TextBox2.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "品目登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("品目情報を登録します。", "品目登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' When checked, 在庫数 is left out of the insert; when unchecked, it is written as
                ' '0'.
                If CheckBox1.Checked = True Then
                    sql = "INSERT INTO 品目(" & "'管理ID','品目','単価'" & ") VALUES(" & "@ID,@Name,@Price)"
                    Dim insertCmd As New SQLiteCommand(sql, cn)
                    insertCmd.Parameters.AddWithValue("@ID", TextBox1.Text)
                    insertCmd.Parameters.AddWithValue("@Name", TextBox2.Text)
                    insertCmd.Parameters.AddWithValue("@Price", TextBox3.Text)
                    insertCmd.ExecuteNonQuery()
                ElseIf CheckBox1.Checked = False Then
                    sql = "INSERT INTO 品目(" & "'管理ID','品目','単価','在庫数'" & ") VALUES(" & "@ID,@Name,@Price,'0')"
                    Dim insertCmd As New SQLiteCommand(sql, cn)
                    insertCmd.Parameters.AddWithValue("@ID", TextBox1.Text)
                    insertCmd.Parameters.AddWithValue("@Name", TextBox2.Text)
                    insertCmd.Parameters.AddWithValue("@Price", TextBox3.Text)
                    insertCmd.ExecuteNonQuery()
                End If
                cn.Close()
                MessageBox.Show("登録が完了しました。", "品目登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Catch ex As Exception
                MessageBox.Show("品目情報を登録できませんでした。" & vbCrLf & "商品名が重複していないか確認してください。", "エラーコード：M_品目_新規登録-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error) 'とあるエラーメッセージを表示
                cn.Close() '仮に追加できませんでした！
            End Try
        Else
            Exit Sub
        End If
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        If TextBox3.TextLength = 0 OrElse TextBox3.Text = "-" Then
            ' An empty price, or a lone "-", becomes "0" once the box loses focus.
            TextBox3.Text = "0"
        End If
    End Sub

    Private Sub f1_closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Me.Enabled = True
    End Sub

    Private Sub TextBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.DoubleClick
        Dim f As New F_管理ID選択
        ' f1_closed has no Handles clause, so this AddHandler is its only wiring; without it this
        ' form would stay disabled.
        AddHandler f.FormClosed, AddressOf f1_closed
        f.Label2.Text = "品目新規登録"
        Me.Enabled = False
        f.Show(Me)
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            ' A lone '-' is allowed as the start of a negative number.
            If TextBox3.Text = "-" Then
                Exit Sub
            End If
            ' For example, '12' parses, while '1.5' throws and the box is cleared, which raises
            ' this event again with empty text that is skipped.
            If TextBox3.TextLength > 0 Then
                Int32.Parse(TextBox3.Text)
            End If
        Catch ex As Exception
            MessageBox.Show("整数を入力してください。", "品目新規登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox3.Clear()
        End Try
    End Sub

End Class
