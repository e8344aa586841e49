'受注・見積・請求・領収のテストで使う補助
Imports Microsoft.Win32

''' <summary>
''' Builds a fresh test database holding one business partner, one order source, one stocked item
''' and one purchase of it, then drives the order screens as a user would: it double-clicks text
''' boxes to open pickers, selects a grid row and presses the confirm button. A dialog blocks the
''' double-click that opens it, so 画面応答 must be created before that double-click and acts on the
''' dialog from timer ticks. Other pickers are fetched with 開いている after the double-click returns.
''' 日本語環境 swaps the thread culture and restores the saved one on Dispose.
''' </summary>
Module 受注テスト補助

    '取引先・受注元・在庫管理する品目とその仕入（税率8%）
    Public Sub 受注マスター()
        新しいデータベース()
        税率(8)
        SQL値("INSERT INTO 取引先(取引先名) VALUES('山田商店')")
        SQL値("INSERT INTO 受注元(受注元,仲介金率,仲介手数料,委託金率,委託手数料) VALUES('A店','10%',0,'',NULL)")
        SQL値("INSERT INTO 品目(管理ID,品目,単価,在庫数) VALUES('P1','部品',1000,'10')")
        ' 品目ID 1 refers to the item inserted just above, which takes ID 1 in the new database.
        SQL値("INSERT INTO 仕入(品目ID,仕入日,仕入額,数量,残数,仕入先) VALUES(1,'2026/01/01',600,10,10,'問屋')")
    End Sub

    '受注登録・見積登録で取引先と受注元を一覧の先頭から選ぶ
    Public Sub 取引先と受注元(f As Form)
        ' The responder's tick picks row 0 and confirms, closing the dialog so the double-click
        ' call can return.
        Using p As New 画面応答(Of F_受注登録_取引先選択)(Sub(x) 選んで決定(x, 0))
            ダブルクリック(部品(f, "TextBox2"))
        End Using
        Using p As New 画面応答(Of F_受注登録_受注元選択)(Sub(x) 選んで決定(x, 0))
            ダブルクリック(部品(f, "TextBox5"))
        End Using
    End Sub

    '品目と仕入を一覧の先頭から選び、数量 n の明細を登録する
    Public Sub 明細登録(f As Form, n As Integer)
        ダブルクリック(部品(f, "TextBox3"))
        選んで決定(開いている(Of F_受注登録_品目選択)(), 0)
        ダブルクリック(部品(f, "TextBox1"))
        選んで決定(開いている(Of F_受注登録_仕入額選択)(), 0)
        ' The quantity is set before Button4 is pressed, so the detail line is registered with n.
        CType(部品(f, "NumericUpDown1"), NumericUpDown).Value = n
        CType(部品(f, "Button4"), Button).PerformClick()
    End Sub

    Public Function 部品(f As Form, 名前 As String) As Control
        ' Find searches nested containers too, and indexing the empty result throws when no
        ' control has that name.
        Return f.Controls.Find(名前, True)(0)
    End Function

    '品目の在庫数と仕入の残数
    Public Function 在庫と残数() As String
        ' The cross join gives a single value only while each table has one row, e.g. "10/10"
        ' right after 受注マスター.
        Return CStr(SQL値("SELECT 在庫数 || '/' || 残数 FROM 品目, 仕入"))
    End Function

    '消費税率（プログラムはレジストリから読む）
    Public Sub 税率(n As Integer)
        Registry.SetValue("HKEY_CURRENT_USER\Software\dsm", "tax", n)
    End Sub

    'ダブルクリックで開く画面を、利用者と同じくダブルクリックで開く
    Public Sub ダブルクリック(c As Control)
        ' OnDoubleClick is protected, so reflection raises DoubleClick; DoEvents lets the opened
        ' screen handle its pending messages.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    '開いている画面（最後に開いたもの）
    Public Function 開いている(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    'グリッドの i 行目を現在行にする
    Public Sub 行を選ぶ(g As DataGridView, i As Integer)
        ' CurrentCell must be a visible cell, so the first visible column is used.
        g.CurrentCell = g(g.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index, i)
        Application.DoEvents()
    End Sub

    'ピッカーで i 行目を選んで決定する
    Public Sub 選んで決定(p As Form, i As Integer)
        ' Controls("…") looks only at direct children, unlike 部品.
        Dim g As DataGridView = CType(p.Controls("DataGridView1"), DataGridView)
        行を選ぶ(g, i)
        CType(p.Controls("Button1"), Button).PerformClick()
        Application.DoEvents()
    End Sub
End Module

' ShowDialog で開かれた画面をタイマーで見つけて操作する
Public Class 画面応答(Of T As Form)
    Implements IDisposable

    ''' <summary>
    ''' A WinForms timer ticks on the UI thread, so it still fires while ShowDialog's modal loop
    ''' pumps messages.
    ''' </summary>
    Private WithEvents タイマー As New Timer With {.Interval = 50}
    Private ReadOnly 操作 As Action(Of T)

    Public Sub New(操作 As Action(Of T))
        Me.操作 = 操作
        タイマー.Start()
    End Sub

    Private Sub タイマー_Tick(sender As Object, e As EventArgs) Handles タイマー.Tick
        ' Stopping before the action runs it only once, even while the action itself blocks.
        Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
        If f Is Nothing Then Exit Sub
        タイマー.Stop()
        操作(f)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        タイマー.Dispose()
    End Sub
End Class

' 日本語の環境（日付は yyyy/MM/dd）で動かし、終わったら元に戻す。
' Mono の DateTimePicker は Text を表示の書式でしか読まないので、日付を結び付ける画面はこの中で開く
Public Class 日本語環境
    Implements IDisposable

    ''' <summary>
    ''' Captured before New changes the culture, so Dispose restores the caller's culture.
    ''' </summary>
    Private ReadOnly 元 As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = 元
    End Sub
End Class
