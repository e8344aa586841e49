<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class M_品目_編集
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(M_品目_編集))
        Label1 = New Label()
        TextBox1 = New TextBox()
        TextBox2 = New TextBox()
        Label3 = New Label()
        Button1 = New Button()
        Button2 = New Button()
        TextBox3 = New TextBox()
        Label2 = New Label()
        TextBox4 = New TextBox()
        Label4 = New Label()
        TextBox5 = New TextBox()
        Label5 = New Label()
        Label6 = New Label()
        Label7 = New Label()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label1.Location = New Point(12, 22)
        Label1.Name = "Label1"
        Label1.Size = New Size(71, 20)
        Label1.TabIndex = 0
        Label1.Text = "*管理ID："
        ' 
        ' TextBox1
        ' 
        TextBox1.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
        TextBox1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox1.ImeMode = ImeMode.Disable
        TextBox1.Location = New Point(83, 19)
        TextBox1.MaxLength = 8
        TextBox1.Name = "TextBox1"
        TextBox1.ShortcutsEnabled = False
        TextBox1.Size = New Size(70, 27)
        TextBox1.TabIndex = 1
        ' 
        ' TextBox2
        ' 
        TextBox2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox2.Location = New Point(83, 52)
        TextBox2.MaxLength = 50
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(250, 27)
        TextBox2.TabIndex = 2
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label3.Location = New Point(27, 55)
        Label3.Name = "Label3"
        Label3.Size = New Size(56, 20)
        Label3.TabIndex = 4
        Label3.Text = "*品目："
        ' 
        ' TextBox3
        ' 
        TextBox3.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox3.ImeMode = ImeMode.Disable
        TextBox3.Location = New Point(83, 85)
        TextBox3.MaxLength = 8
        TextBox3.Name = "TextBox3"
        TextBox3.ShortcutsEnabled = False
        TextBox3.Size = New Size(70, 27)
        TextBox3.TabIndex = 3
        TextBox3.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label2.Location = New Point(35, 88)
        Label2.Name = "Label2"
        Label2.Size = New Size(48, 20)
        Label2.TabIndex = 9
        Label2.Text = "単価："
        ' 
        ' TextBox4
        ' 
        TextBox4.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox4.ImeMode = ImeMode.Disable
        TextBox4.Location = New Point(83, 118)
        TextBox4.MaxLength = 8
        TextBox4.Name = "TextBox4"
        TextBox4.ShortcutsEnabled = False
        TextBox4.Size = New Size(70, 27)
        TextBox4.TabIndex = 4
        TextBox4.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label4.Location = New Point(21, 121)
        Label4.Name = "Label4"
        Label4.Size = New Size(62, 20)
        Label4.TabIndex = 10
        Label4.Text = "在庫数："
        ' 
        ' TextBox5
        ' 
        TextBox5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox5.ImeMode = ImeMode.Disable
        TextBox5.Location = New Point(83, 151)
        TextBox5.MaxLength = 8
        TextBox5.Name = "TextBox5"
        TextBox5.ShortcutsEnabled = False
        TextBox5.Size = New Size(70, 27)
        TextBox5.TabIndex = 5
        TextBox5.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label5.Location = New Point(21, 154)
        Label5.Name = "Label5"
        Label5.Size = New Size(62, 20)
        Label5.TabIndex = 11
        Label5.Text = "発注数："
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(300, 22)
        Label6.Name = "Label6"
        Label6.Size = New Size(20, 18)
        Label6.TabIndex = 12
        Label6.Text = "ID"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(159, 122)
        Label7.Name = "Label7"
        Label7.Size = New Size(160, 18)
        Label7.TabIndex = 13
        Label7.Text = "空欄：在庫管理をしない"
        ' 
        ' Button1
        ' 
        Button1.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button1.Location = New Point(136, 194)
        Button1.Name = "Button1"
        Button1.Size = New Size(100, 38)
        Button1.TabIndex = 10
        Button1.Text = "登録"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' Button2
        ' 
        Button2.Font = New Font("メイリオ", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button2.Location = New Point(242, 194)
        Button2.Name = "Button2"
        Button2.Size = New Size(100, 38)
        Button2.TabIndex = 11
        Button2.Text = "キャンセル"
        Button2.UseVisualStyleBackColor = True
        ' 
        ' M_品目_編集
        ' 
        AutoScaleDimensions = New SizeF(7F, 18F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(354, 244)
        Controls.Add(Label7)
        Controls.Add(Label6)
        Controls.Add(TextBox5)
        Controls.Add(Label5)
        Controls.Add(TextBox4)
        Controls.Add(Label4)
        Controls.Add(TextBox3)
        Controls.Add(Label2)
        Controls.Add(Button2)
        Controls.Add(Button1)
        Controls.Add(TextBox2)
        Controls.Add(Label3)
        Controls.Add(TextBox1)
        Controls.Add(Label1)
        Font = New Font("メイリオ", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Margin = New Padding(3, 4, 3, 4)
        MaximizeBox = False
        MinimizeBox = False
        Name = "M_品目_編集"
        StartPosition = FormStartPosition.CenterScreen
        Text = "品目編集"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
End Class
