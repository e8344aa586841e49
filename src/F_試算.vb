'呼び出し元が触れるコントロールだけを持つフォーム（この画面の処理はまだない）
Public Class F_試算
End Class
