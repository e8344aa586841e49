' Shows and stamps the delivery note for one order, whose ID is read from the hidden Label1's text
' and must be set before the form loads. On load, the order's detail lines are grouped into the
' grid. Button2 checks that both text boxes are filled, writes today's date as the delivery note
' output date on the matching 受注 and 請求 rows, then opens one of two print previews. The connection
' cn is opened and closed inside each handler.
Imports System.Data.SQLite
Imports RprtCtrl
Partial Public Class F_納品書作成
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents PrintPreviewDialog2 As PrintPreviewDialog

    '印刷書式作成用　2023/10/28
    Dim printFont As Font
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 受注明細set As New DataSet("t_受注明細")
    Dim cmd As SQLiteCommand
    Dim ipagenum As Integer

    Private Sub F_納品書作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Hide()
        '行の高さ変更
        DataGridView1.RowTemplate.Height = 30

        cn.Open()
        ' Rows with the same 品目 and 単価 merge into one, with quantity and amounts summed; for
        ' example, two lines at 単価 100 with 数量 2 and 3 show as one line with 数量 5.
        dadp = New SQLiteDataAdapter("SELECT 品目, 単価, SUM(数量) AS 数量, SUM(小計金額) AS 小計金額, SUM(消費税額) AS 消費税額 FROM 受注明細 WHERE 受注ID = @id GROUP BY 品目, 単価 ORDER BY ID ASC", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@id", Label1.Text)
        dadp.Fill(受注明細set, "t_受注明細") 'DBから抽出したレコードをデータセットに格納
        DataGridView1.DataSource = 受注明細set.Tables("t_受注明細")
        cn.Close()

        ' Column indexes follow the SELECT order: 0 品目, 1 単価, 2 数量, 3 小計金額, 4 消費税額.
        DataGridView1.Columns(1).Width = 80
        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 80

        '列事に並べ替え不可にする
        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView1.Columns(0).Width = 400

        ' Clears the selection so that no row shows as highlighted when the form opens.
        DataGridView1.ClearSelection()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    'データベース変更・印刷予定　2023/10/28
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim 印刷日付 As Date = DateTime.Parse(DateTimePicker2.Text).ToString("yyyy/MM/dd")
        ' Any empty box stops here, before anything is written to the database.
        If TextBox1.TextLength = 0 OrElse TextBox2.TextLength = 0 Then
            MessageBox.Show("未入力項目があります。", "納品書作成", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
            '納品書出力 2023/10/21 データベース変更
        End If
        Try
            cn.Open()
            Dim UP As String = "UPDATE 受注 set '納品書出力日' = @date where 受注ID = @id"
            cmd = New SQLiteCommand(UP, cn)
            ' Stores CStr(Today), the current date as a string in the current culture's format,
            ' not the value of DateTimePicker2.
            cmd.Parameters.AddWithValue("@date", CStr(Today))
            cmd.Parameters.AddWithValue("@id", Label1.Text)
            cmd.ExecuteNonQuery()
            UP = "UPDATE 請求 set '納品書出力日' = @date where 受注ID = @id"
            cmd = New SQLiteCommand(UP, cn)
            cmd.Parameters.AddWithValue("@date", CStr(Today))
            cmd.Parameters.AddWithValue("@id", Label1.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            ipagenum = 0
            ' If neither radio button is checked, no preview opens, but both dates have already
            ' been updated.
            If RadioButton1.Checked Then
                PrintPreviewDialog1.StartPosition = FormStartPosition.CenterScreen
                PrintPreviewDialog1.ShowDialog()
            ElseIf RadioButton2.Checked Then
                PrintPreviewDialog2.StartPosition = FormStartPosition.CenterScreen
                PrintPreviewDialog2.ShowDialog()
            End If
            printFont = New Font("ＭＳ Ｐゴシック", 10)
        Catch ex As Exception
            ' On any failure the connection is closed, an error message is shown and the form
            ' closes.
            cn.Close()
            MessageBox.Show("納品書の印刷が実行できませんでした。", "エラーコード : F_納品書作成-B2-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub
End Class
