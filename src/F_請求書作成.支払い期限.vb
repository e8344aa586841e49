Imports Microsoft.Win32

Partial Public Class F_請求書作成
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker

    Private Sub DateTimePicker2_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker2.ValueChanged
        ' Yields 30 when the value is missing, and when the key is missing (Nothing).
        Dim leadDays As Integer = CInt(If(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "pdline", 30), 30))
        Me.DateTimePicker1.Value = Me.DateTimePicker2.Value.AddDays(leadDays)
    End Sub
End Class
