Imports System.Data.SQLite

Public Class F_商品仕入_発注登録
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim cmd As SQLiteCommand

    Private Sub F_商品仕入_発注登録_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Label5 は品目ID（呼び出し元でバインド）
        Label5.Hide()
        ' Label5 is read here, so the opener must set it before Show.
        cn.Open()
        '品目名と現在の発注数
        cmd = New SQLiteCommand("SELECT 品目, 発注数 FROM 品目 WHERE ID = @id", cn)
        cmd.Parameters.AddWithValue("@id", Label5.Text)
        Using r As SQLiteDataReader = cmd.ExecuteReader()
            If r.Read() Then
                ' A NULL 発注数 shows as empty, and with no matching row Label7 keeps its designed
                ' text.
                Label7.Text = r("品目").ToString & "（発注数：" & r("発注数").ToString & "）"
            End If
        End Using
        '仕入先の候補
        cmd = New SQLiteCommand("SELECT 仕入先名 FROM 仕入先 ORDER BY 仕入先名 ASC", cn)
        Using r As SQLiteDataReader = cmd.ExecuteReader()
            While r.Read()
                ComboBox1.Items.Add(r("仕入先名").ToString)
            End While
        End Using
        cn.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click '登録
        Dim sql As String
        Dim 仕入額 As Double
        ' Current-culture parse: "2,000" gives 2000, while blank or non-numeric input stops before
        ' any dialog.
        If Not Double.TryParse(TextBox1.Text, 仕入額) Then
            MessageBox.Show("仕入額を正しく入力してください。", "発注登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Cancel skips both statements.
        If MessageBox.Show("発注情報を登録します。", "発注登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' Unlike the 仕入 insert, the 発注 row has no 残数 column.
                sql = "INSERT INTO 発注('品目ID','発注日','仕入額','数量','仕入先') VALUES(@itemId,@date,@price,@qty,@supplier)"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@itemId", Label5.Text)
                ' yyyy/MM/dd text keeps text order equal to date order.
                cmd.Parameters.AddWithValue("@date", DateTimePicker1.Value.ToString("yyyy/MM/dd"))
                cmd.Parameters.AddWithValue("@price", 仕入額)
                cmd.Parameters.AddWithValue("@qty", CInt(NumericUpDown1.Value))
                cmd.Parameters.AddWithValue("@supplier", ComboBox1.Text)
                cmd.ExecuteNonQuery()
                '発注数に発注した数を足す
                sql = "UPDATE 品目 set '発注数' = 発注数 + @qty where ID = @id"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@qty", CInt(NumericUpDown1.Value))
                cmd.Parameters.AddWithValue("@id", Label5.Text)
                cmd.ExecuteNonQuery()
                cn.Close()
                MessageBox.Show("登録が完了しました。", "発注登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Closes only after both writes; on an error the form stays open for a retry.
                Me.Close()
            Catch ex As Exception
                MessageBox.Show("発注情報を登録できませんでした。", "エラーコード：F_商品仕入_発注登録-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
            End Try
        End If
    End Sub
End Class
