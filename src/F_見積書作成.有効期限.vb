Partial Public Class F_見積書作成
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker

    Private Sub DateTimePicker2_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker2.ValueChanged
        ' 30 applies when pdline is missing, and also when the dsm key is missing (GetValue gives
        ' Nothing).
        Dim leadDays As Integer = CInt(If(Microsoft.Win32.Registry.GetValue(
                        "HKEY_CURRENT_USER\Software\dsm", "pdline", 30), 30))
        Me.DateTimePicker1.Value = DateTimePicker2.Value.AddDays(leadDays) 'リードタイム加算
    End Sub
End Class
