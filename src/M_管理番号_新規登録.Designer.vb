<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class M_管理番号_新規登録
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(M_管理番号_新規登録))
        Label1 = New Label()
        TextBox1 = New TextBox()
        Label5 = New Label()
        TextBox5 = New TextBox()
        Button1 = New Button()
        Button2 = New Button()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label1.Location = New Point(8, 19)
        Label1.Name = "Label1"
        Label1.Size = New Size(100, 27)
        Label1.TextAlign = ContentAlignment.MiddleRight
        Label1.Text = "*管理ID："
        ' 
        ' TextBox1
        ' 
        TextBox1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox1.ImeMode = ImeMode.Disable
        TextBox1.Location = New Point(110, 19)
        TextBox1.MaxLength = 8
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(70, 27)
        TextBox1.TabIndex = 1
        ' 
        ' Label5
        ' 
        Label5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label5.Location = New Point(8, 52)
        Label5.Name = "Label5"
        Label5.Size = New Size(100, 27)
        Label5.TextAlign = ContentAlignment.MiddleRight
        Label5.Text = "*分類名："
        ' 
        ' TextBox5
        ' 
        TextBox5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox5.ImeMode = ImeMode.Hiragana
        TextBox5.Location = New Point(110, 52)
        TextBox5.MaxLength = 50
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New Size(250, 27)
        TextBox5.TabIndex = 2
        ' 
        ' Button1
        ' 
        Button1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button1.Location = New Point(160, 97)
        Button1.Name = "Button1"
        Button1.Size = New Size(100, 38)
        Button1.TabIndex = 3
        Button1.Text = "登録"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' Button2
        ' 
        Button2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button2.Location = New Point(266, 97)
        Button2.Name = "Button2"
        Button2.Size = New Size(100, 38)
        Button2.TabIndex = 4
        Button2.Text = "キャンセル"
        Button2.UseVisualStyleBackColor = True
        ' 
        ' M_管理番号_新規登録
        ' 
        AutoScaleDimensions = New SizeF(7F, 18F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(372, 147)
        Controls.Add(Button2)
        Controls.Add(Button1)
        Controls.Add(TextBox5)
        Controls.Add(Label5)
        Controls.Add(TextBox1)
        Controls.Add(Label1)
        Font = New Font("メイリオ", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Margin = New Padding(3, 4, 3, 4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "M_管理番号_新規登録"
        StartPosition = FormStartPosition.CenterScreen
        Text = "管理番号新規登録"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
