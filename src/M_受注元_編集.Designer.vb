<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class M_受注元_編集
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(M_受注元_編集))
        Label1 = New Label()
        TextBox1 = New TextBox()
        Label3 = New Label()
        TextBox3 = New TextBox()
        Label4 = New Label()
        TextBox4 = New TextBox()
        Label2 = New Label()
        TextBox2 = New TextBox()
        Label5 = New Label()
        TextBox5 = New TextBox()
        Label7 = New Label()
        TextBox7 = New TextBox()
        Label9 = New Label()
        Label10 = New Label()
        Label11 = New Label()
        Label12 = New Label()
        Label6 = New Label()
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
        Label1.Text = "*受注元："
        ' 
        ' TextBox1
        ' 
        TextBox1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox1.ImeMode = ImeMode.Hiragana
        TextBox1.Location = New Point(110, 19)
        TextBox1.MaxLength = 50
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(250, 27)
        TextBox1.TabIndex = 1
        ' 
        ' Label3
        ' 
        Label3.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label3.Location = New Point(8, 52)
        Label3.Name = "Label3"
        Label3.Size = New Size(100, 27)
        Label3.TextAlign = ContentAlignment.MiddleRight
        Label3.Text = "仲介金率："
        ' 
        ' TextBox3
        ' 
        TextBox3.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox3.ImeMode = ImeMode.Disable
        TextBox3.Location = New Point(110, 52)
        TextBox3.MaxLength = 6
        TextBox3.Name = "TextBox3"
        TextBox3.ShortcutsEnabled = False
        TextBox3.Size = New Size(60, 27)
        TextBox3.TabIndex = 2
        TextBox3.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label4
        ' 
        Label4.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label4.Location = New Point(8, 85)
        Label4.Name = "Label4"
        Label4.Size = New Size(100, 27)
        Label4.TextAlign = ContentAlignment.MiddleRight
        Label4.Text = "仲介手数料："
        ' 
        ' TextBox4
        ' 
        TextBox4.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox4.ImeMode = ImeMode.Disable
        TextBox4.Location = New Point(110, 85)
        TextBox4.MaxLength = 8
        TextBox4.Name = "TextBox4"
        TextBox4.ShortcutsEnabled = False
        TextBox4.Size = New Size(80, 27)
        TextBox4.TabIndex = 3
        TextBox4.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label2
        ' 
        Label2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label2.Location = New Point(8, 118)
        Label2.Name = "Label2"
        Label2.Size = New Size(100, 27)
        Label2.TextAlign = ContentAlignment.MiddleRight
        Label2.Text = "委託金率："
        ' 
        ' TextBox2
        ' 
        TextBox2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox2.ImeMode = ImeMode.Disable
        TextBox2.Location = New Point(110, 118)
        TextBox2.MaxLength = 6
        TextBox2.Name = "TextBox2"
        TextBox2.ShortcutsEnabled = False
        TextBox2.Size = New Size(60, 27)
        TextBox2.TabIndex = 4
        TextBox2.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label5
        ' 
        Label5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label5.Location = New Point(8, 151)
        Label5.Name = "Label5"
        Label5.Size = New Size(100, 27)
        Label5.TextAlign = ContentAlignment.MiddleRight
        Label5.Text = "委託手数料："
        ' 
        ' TextBox5
        ' 
        TextBox5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox5.ImeMode = ImeMode.Disable
        TextBox5.Location = New Point(110, 151)
        TextBox5.MaxLength = 8
        TextBox5.Name = "TextBox5"
        TextBox5.ShortcutsEnabled = False
        TextBox5.Size = New Size(80, 27)
        TextBox5.TabIndex = 5
        TextBox5.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label7
        ' 
        Label7.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label7.Location = New Point(8, 184)
        Label7.Name = "Label7"
        Label7.Size = New Size(100, 27)
        Label7.TextAlign = ContentAlignment.MiddleRight
        Label7.Text = "備考："
        ' 
        ' TextBox7
        ' 
        TextBox7.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox7.ImeMode = ImeMode.Hiragana
        TextBox7.Location = New Point(110, 184)
        TextBox7.MaxLength = 200
        TextBox7.Multiline = True
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New Size(250, 60)
        TextBox7.TabIndex = 6
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label9.Location = New Point(172, 55)
        Label9.Name = "Label9"
        Label9.Size = New Size(20, 20)
        Label9.Text = "%"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label10.Location = New Point(192, 88)
        Label10.Name = "Label10"
        Label10.Size = New Size(20, 20)
        Label10.Text = "円"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label11.Location = New Point(172, 121)
        Label11.Name = "Label11"
        Label11.Size = New Size(20, 20)
        Label11.Text = "%"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label12.Location = New Point(192, 154)
        Label12.Name = "Label12"
        Label12.Size = New Size(20, 20)
        Label12.Text = "円"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label6.Location = New Point(12, 268)
        Label6.Name = "Label6"
        Label6.Size = New Size(24, 20)
        Label6.Text = "ID"
        ' 
        ' Button1
        ' 
        Button1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button1.Location = New Point(160, 259)
        Button1.Name = "Button1"
        Button1.Size = New Size(100, 38)
        Button1.TabIndex = 7
        Button1.Text = "登録"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' Button2
        ' 
        Button2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button2.Location = New Point(266, 259)
        Button2.Name = "Button2"
        Button2.Size = New Size(100, 38)
        Button2.TabIndex = 8
        Button2.Text = "キャンセル"
        Button2.UseVisualStyleBackColor = True
        ' 
        ' M_受注元_編集
        ' 
        AutoScaleDimensions = New SizeF(7F, 18F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(372, 309)
        Controls.Add(Button2)
        Controls.Add(Button1)
        Controls.Add(Label6)
        Controls.Add(Label12)
        Controls.Add(Label11)
        Controls.Add(Label10)
        Controls.Add(Label9)
        Controls.Add(TextBox7)
        Controls.Add(Label7)
        Controls.Add(TextBox5)
        Controls.Add(Label5)
        Controls.Add(TextBox2)
        Controls.Add(Label2)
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
        Name = "M_受注元_編集"
        StartPosition = FormStartPosition.CenterScreen
        Text = "受注元編集"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
