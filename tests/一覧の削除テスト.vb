'請求・仕入とマスターの一覧で行を削除したあと、グリッドと隠しラベルが data.db に合うこと
Public Class 一覧の削除テスト

    ' 一覧の先頭の行を削除し「グリッドの行の ID / 選ばれている行の ID / 隠しラベルの ID」を返す
    Private Function 先頭を削除(Of T As {Form, New})(削除 As Func(Of T, ToolStripMenuItem), ラベル As Func(Of T, Label)) As String
        Dim f = 開く(Of T)()
        ' The grid is found by name through nested controls, because each list form holds it at a
        ' different depth.
        Dim g As DataGridView = CType(f.Controls.Find("DataGridView1", True)(0), DataGridView)
        行を選ぶ(g, 0)
        Using m As New メッセージ応答()
            削除(f).PerformClick()
            Assert.EndsWith("を削除しました。", m.表示.Last())
        End Using
        ' The result joins the remaining IDs, the current row's ID and the hidden label's ID, as
        ' in "2,3/2/2".
        Dim 結果 As String = 列の値(g, "ID") & "/" & CStr(g.CurrentRow.Cells("ID").Value) & "/" & ラベル(f).Text
        f.Close()
        Return 結果
    End Function

    <Fact>
    Public Sub 先頭の行を削除すると_残った行が並び_選ばれた行のIDで次の操作をする()
        新しいデータベース()
        Dim 表 = {"請求", "仕入", "取引先", "受注元", "仕入先", "管理番号", "品目"}
        For Each t In 表
            ' Each table gets IDs 1 to 3, so deleting the first row should leave 2 and 3.
            SQL値("INSERT INTO " & t & "(ID) VALUES(1),(2),(3)")
        Next
        Assert.Equal("2,3/2/2", 先頭を削除(Of D_請求)(Function(f) f.削除ToolStripMenuItem, Function(f) f.Label2))
        Assert.Equal("2,3/2/2", 先頭を削除(Of D_仕入)(Function(f) f.削除ToolStripMenuItem, Function(f) f.Label2))
        Assert.Equal("2,3/2/2", 先頭を削除(Of M_取引先)(Function(f) f.削除ToolStripMenuItem, Function(f) f.Label2))
        Assert.Equal("2,3/2/2", 先頭を削除(Of M_受注元)(Function(f) f.削除ToolStripMenuItem, Function(f) f.Label2))
        Assert.Equal("2,3/2/2", 先頭を削除(Of M_仕入先)(Function(f) f.削除ToolStripMenuItem, Function(f) f.Label2))
        Assert.Equal("2,3/2/2", 先頭を削除(Of M_管理番号)(Function(f) f.削除ToolStripMenuItem, Function(f) f.Label2))
        Assert.Equal("2,3/2/2", 先頭を削除(Of M_品目)(Function(f) f.削除ToolStripMenuItem, Function(f) f.Label2))
        For Each t In 表
            ' The table name is prefixed so that a failure shows which table kept the wrong IDs.
            Assert.Equal(t & ":2,3", t & ":" & CStr(SQL値("SELECT group_concat(ID) FROM " & t)))
        Next
    End Sub
End Class
