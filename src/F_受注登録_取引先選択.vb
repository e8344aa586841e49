' Shows a picker window for 取引先. It loads the 取引先 table from the local SQLite file into a grid,
' filters it by name as the user types, and copies the chosen row's ID and name onto the form that
' owns this window. The shared DataSet 取引先set feeds BindingSource1, which drives both the grid and
' TextBox1/TextBox3, so the grid's current row is what Button1 reads. The text of the hidden
' Label3 decides which owner form type gets the values. Adding a new 取引先 disables this window
' until the registration form closes, and then f_closed reloads everything.
Imports System.Data.SQLite

Public Class F_受注登録_取引先選択
    Dim cn As SQLiteConnection = New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Holds the single table "t_取引先". The grid, the two text boxes and the name filter all work on
    ''' that one DataTable.
    ''' </summary>
    Dim 取引先set As New DataSet("t_取引先")

    Private Sub F_受注登録_取引先選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label3.Hide()


        '行の高さを30に変更
        Me.DataGridView1.RowTemplate.Height = 30

        '取引先テーブル抽出処理
        '接続を開く
        cn.Open()
        ' The Finally block closes the connection even when the query or Fill throws, but the
        ' exception still leaves Load.
        Try
            'DataAdapterを使ってデータを取得
            dadp = New SQLiteDataAdapter("SELECT * FROM 取引先 ORDER BY 取引先名 ASC", cn)
            'データセットを満たす
            dadp.Fill(取引先set, "t_取引先")
            'BindingSourceのデータソースを設定する
            BindingSource1.DataSource = 取引先set.Tables("t_取引先")
            'DataGridView1のデータソースにBindingSource1を設定する
            Me.DataGridView1.DataSource = BindingSource1
        Finally
            '閉じる（失敗しても閉じる）
            cn.Close()
        End Try

        'データグリッドのソースをテキストボックスにバインド
        '取引先ID
        Dim b1 As New Binding("Text", BindingSource1, "ID")
        ' Because the binding goes through BindingSource1, TextBox1 and TextBox3 follow the grid's
        ' current row, so Button1 never reads the grid itself.
        TextBox1.DataBindings.Add(b1)

        'データグリッドのソースをテキストボックスにバインド
        '取引先名
        Dim b3 As New Binding("Text", BindingSource1, "取引先名")
        TextBox3.DataBindings.Add(b3)

        'ID　非表示
        Me.DataGridView1.Columns(0).Visible = False
        '取引先名
        Me.DataGridView1.Columns(1).Width = 200
        '敬称
        Me.DataGridView1.Columns(3).Width = 65
        '住所
        Me.DataGridView1.Columns(4).Width = 260
        'メール
        Me.DataGridView1.Columns(5).Width = 200
    End Sub

    ''' <summary>
    ''' Cancel closes the window without writing anything to the owner.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Empty boxes mean there is no current row, for example when the filter matches nothing,
        ' or the chosen row has a blank ID or name.
        If TextBox1.TextLength = 0 OrElse TextBox3.TextLength = 0 Then
            MessageBox.Show("取引先情報が選択されていません。", "取引先選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim sl As String = Label1.Text
        If sl = "管理ID" Then
            MessageBox.Show("取引先情報が選択されていません。", "取引先選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '呼び出し元フォームへ取引先を送信
        Dim SLabel As String = Label3.Text
        ' Each branch casts Owner to the form type named by Label3, so an Owner of another type
        ' throws. If no text matches, nothing is written and the window stays open.
        If SLabel = "受注登録" Then
            Dim f As F_受注登録 = DirectCast(Me.Owner, F_受注登録)
            f.Label1.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.TextBox2.BackColor = Color.Pink
            f.TextBox2.ReadOnly = True
            Me.Close()
            Exit Sub
        End If
        If SLabel = "仮受注登録" Then
            Dim f As F_仮受注登録 = DirectCast(Me.Owner, F_仮受注登録)
            f.Label1.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.TextBox2.BackColor = Color.Pink
            f.TextBox2.ReadOnly = True
            Me.Close()
            Exit Sub
        End If
        If SLabel = "仮受注編集" Then
            Dim f As F_仮受注編集 = DirectCast(Me.Owner, F_仮受注編集)
            f.Label1.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.TextBox2.BackColor = Color.Pink
            f.TextBox2.ReadOnly = True
            Me.Close()
            Exit Sub
        End If
        ' These forms take the ID in Label6 and hide Label7, while the registration and edit forms
        ' above take it in Label1 and lock the name box as pink and read-only.
        If SLabel = "受注" Then
            Dim f As F_受注 = DirectCast(Me.Owner, F_受注)
            f.Label6.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.Label7.Visible = False
            Me.Close()
            Exit Sub
        End If
        If SLabel = "仮受注" Then
            Dim f As F_仮受注 = DirectCast(Me.Owner, F_仮受注)
            f.Label6.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.Label7.Visible = False
            Me.Close()
            Exit Sub
        End If
        If SLabel = "請求" Then
            Dim f As F_請求 = DirectCast(Me.Owner, F_請求)
            f.Label6.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.Label7.Visible = False
            Me.Close()
            Exit Sub
        End If
        If SLabel = "納品" Then
            Dim f As F_納品 = DirectCast(Me.Owner, F_納品)
            f.Label6.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.Label7.Visible = False
            Me.Close()
            Exit Sub
        End If
        If SLabel = "試算" Then
            Dim f As F_試算 = DirectCast(Me.Owner, F_試算)
            f.Label6.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            Me.Close()
            Exit Sub
        End If
        If SLabel = "領収" Then
            Dim f As F_領収 = DirectCast(Me.Owner, F_領収)
            f.Label6.Text = TextBox1.Text
            f.TextBox2.Text = TextBox3.Text
            f.Label7.Visible = False
            Me.Close()
            Exit Sub
        End If
        ' The two detail forms receive only the name, in TextBox4.
        If SLabel = "未納明細" Then
            Dim f As F_試算_未請求明細 = DirectCast(Me.Owner, F_試算_未請求明細)
            f.TextBox4.Text = TextBox3.Text
            Me.Close()
            Exit Sub
        End If
        If SLabel = "納品明細" Then
            Dim f As F_試算_請求済明細 = DirectCast(Me.Owner, F_試算_請求済明細)
            f.TextBox4.Text = TextBox3.Text
            Me.Close()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ' The filter works on the DataTable's DefaultView, which BindingSource1 shows. Because
        ' f_closed refills the same table, a typed filter stays in force after a reload.
        Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
        dv.RowFilter = ""
        '検索語の特殊文字をエスケープ
        ' Brackets make *, % and the brackets themselves literal in a RowFilter LIKE, and a
        ' doubled quote stays inside the literal, so "A*B'C" becomes "A[*]B''C". An empty box
        ' gives '%%', which keeps every named row.
        dv.RowFilter = String.Format("取引先名 LIKE'%{0}%'", 検索語(Me.TextBox2.Text))
    End Sub

    Private Sub 新規作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規作成ToolStripMenuItem.Click

        Dim newf As New M_取引先_新規登録

        'イベントハンドラを追加
        AddHandler newf.FormClosed, AddressOf f_closed
        ' The new form opens modeless, so disabling this window is what blocks use until f_closed
        ' enables it again.
        Me.Enabled = False
        newf.Show()
    End Sub
    Private Sub f_closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

        Me.Enabled = True

        ' The loop removes row 0 as many times as there were rows at the start, so the index stays
        ' valid while the list shrinks. 取引先set.Clear then empties the table before the refill.
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Me.DataGridView1.Rows.RemoveAt(0)
            Next
        End If
        取引先set.Clear()

        '行の高さを30に変更
        Me.DataGridView1.RowTemplate.Height = 30

        '取引先テーブル抽出処理
        '接続を開く
        cn.Open()
        'DataAdapterを使ってデータを取得
        dadp = New SQLiteDataAdapter("SELECT * FROM 取引先 ORDER BY 取引先名 ASC", cn)
        'データセットを満たす
        dadp.Fill(取引先set, "t_取引先")
        'BindingSourceのデータソースを設定する
        BindingSource1.DataSource = 取引先set.Tables("t_取引先")
        'DataGridView1のデータソースにBindingSource1を設定する
        Me.DataGridView1.DataSource = BindingSource1
        '閉じる
        cn.Close()

        'テキストボックスのバインドをクリア
        TextBox1.DataBindings.Clear()
        ' Both boxes must be cleared first, because adding a second binding to the same Text
        ' property raises an error.
        TextBox3.DataBindings.Clear()

        'データグリッドのソースをテキストボックスにバインド
        '取引先ID
        Dim b1 As New Binding("Text", BindingSource1, "ID")
        TextBox1.DataBindings.Add(b1)

        'データグリッドのソースをテキストボックスにバインド
        '取引先名
        Dim b3 As New Binding("Text", BindingSource1, "取引先名")
        TextBox3.DataBindings.Add(b3)

        'ID　非表示
        Me.DataGridView1.Columns(0).Visible = False
        '取引先名
        Me.DataGridView1.Columns(1).Width = 200
        '敬称
        Me.DataGridView1.Columns(3).Width = 65
        '住所
        Me.DataGridView1.Columns(4).Width = 260
        'メール
        Me.DataGridView1.Columns(5).Width = 200
    End Sub

End Class
