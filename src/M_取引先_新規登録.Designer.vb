<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class M_取引先_新規登録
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(M_取引先_新規登録))
        Label1 = New Label()
        TextBox1 = New TextBox()
        Label3 = New Label()
        TextBox3 = New TextBox()
        Label4 = New Label()
        TextBox4 = New TextBox()
        Label5 = New Label()
        TextBox5 = New TextBox()
        Label7 = New Label()
        TextBox7 = New TextBox()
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
        Label1.Text = "*取引先名："
        ' 
        ' TextBox1
        ' 
        TextBox1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox1.ImeMode = ImeMode.Hiragana
        TextBox1.Location = New Point(110, 19)
        TextBox1.MaxLength = 50
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(300, 27)
        TextBox1.TabIndex = 1
        ' 
        ' Label3
        ' 
        Label3.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label3.Location = New Point(8, 52)
        Label3.Name = "Label3"
        Label3.Size = New Size(100, 27)
        Label3.TextAlign = ContentAlignment.MiddleRight
        Label3.Text = "電話番号："
        ' 
        ' TextBox3
        ' 
        TextBox3.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox3.ImeMode = ImeMode.Disable
        TextBox3.Location = New Point(110, 52)
        TextBox3.MaxLength = 15
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New Size(150, 27)
        TextBox3.TabIndex = 2
        ' 
        ' Label4
        ' 
        Label4.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label4.Location = New Point(8, 85)
        Label4.Name = "Label4"
        Label4.Size = New Size(100, 27)
        Label4.TextAlign = ContentAlignment.MiddleRight
        Label4.Text = "郵便番号："
        ' 
        ' TextBox4
        ' 
        TextBox4.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox4.ImeMode = ImeMode.Disable
        TextBox4.Location = New Point(110, 85)
        TextBox4.MaxLength = 8
        TextBox4.Name = "TextBox4"
        TextBox4.Size = New Size(100, 27)
        TextBox4.TabIndex = 3
        ' 
        ' Label5
        ' 
        Label5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label5.Location = New Point(8, 118)
        Label5.Name = "Label5"
        Label5.Size = New Size(100, 27)
        Label5.TextAlign = ContentAlignment.MiddleRight
        Label5.Text = "住所："
        ' 
        ' TextBox5
        ' 
        TextBox5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox5.ImeMode = ImeMode.Hiragana
        TextBox5.Location = New Point(110, 118)
        TextBox5.MaxLength = 100
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New Size(300, 27)
        TextBox5.TabIndex = 4
        ' 
        ' Label7
        ' 
        Label7.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label7.Location = New Point(8, 151)
        Label7.Name = "Label7"
        Label7.Size = New Size(100, 27)
        Label7.TextAlign = ContentAlignment.MiddleRight
        Label7.Text = "取引先メモ："
        ' 
        ' TextBox7
        ' 
        TextBox7.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox7.ImeMode = ImeMode.Hiragana
        TextBox7.Location = New Point(110, 151)
        TextBox7.MaxLength = 200
        TextBox7.Multiline = True
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New Size(300, 60)
        TextBox7.TabIndex = 5
        ' 
        ' Button1
        ' 
        Button1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button1.Location = New Point(210, 226)
        Button1.Name = "Button1"
        Button1.Size = New Size(100, 38)
        Button1.TabIndex = 6
        Button1.Text = "登録"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' Button2
        ' 
        Button2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button2.Location = New Point(316, 226)
        Button2.Name = "Button2"
        Button2.Size = New Size(100, 38)
        Button2.TabIndex = 7
        Button2.Text = "キャンセル"
        Button2.UseVisualStyleBackColor = True
        ' 
        ' M_取引先_新規登録
        ' 
        AutoScaleDimensions = New SizeF(7F, 18F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(422, 276)
        Controls.Add(Button2)
        Controls.Add(Button1)
        Controls.Add(TextBox7)
        Controls.Add(Label7)
        Controls.Add(TextBox5)
        Controls.Add(Label5)
        Controls.Add(TextBox4)
        Controls.Add(Label4)
        Controls.Add(TextBox3)
        Controls.Add(Label3)
        Controls.Add(TextBox1)
        Controls.Add(Label1)
        Font = New Font("メイリオ", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Margin = New Padding(3, 4, 3, 4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "M_取引先_新規登録"
        StartPosition = FormStartPosition.CenterScreen
        Text = "取引先新規登録"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
