'品目・仕入のテストで使う補助
Module 品目仕入補助

    ' 子フォームとして開かれたフォームを探す
    Public Function 子フォーム(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' テキストボックスのダブルクリック（OnDoubleClick を呼ぶ）
    Public Sub ダブルクリック(c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub
End Module
