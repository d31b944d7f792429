<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOption
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtHikiotoshiDay = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdSansyo = New System.Windows.Forms.Button
        Me.txtHoukanDB = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbPrinter = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtKasanMoney = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.chkKokyakuNumber = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkKokyakuNumber)
        Me.GroupBox1.Controls.Add(Me.txtHikiotoshiDay)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo)
        Me.GroupBox1.Controls.Add(Me.txtHoukanDB)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbPrinter)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtKasanMoney)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(408, 263)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "設定"
        '
        'txtHikiotoshiDay
        '
        Me.txtHikiotoshiDay.BackColor = System.Drawing.Color.White
        Me.txtHikiotoshiDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHikiotoshiDay.Location = New System.Drawing.Point(115, 199)
        Me.txtHikiotoshiDay.Name = "txtHikiotoshiDay"
        Me.txtHikiotoshiDay.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHikiotoshiDay.OutBackColor = System.Drawing.Color.White
        Me.txtHikiotoshiDay.Size = New System.Drawing.Size(61, 22)
        Me.txtHikiotoshiDay.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 202)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "引落日"
        '
        'cmdSansyo
        '
        Me.cmdSansyo.Location = New System.Drawing.Point(320, 71)
        Me.cmdSansyo.Name = "cmdSansyo"
        Me.cmdSansyo.Size = New System.Drawing.Size(69, 29)
        Me.cmdSansyo.TabIndex = 2
        Me.cmdSansyo.Text = "参照(&B)"
        Me.cmdSansyo.UseVisualStyleBackColor = True
        '
        'txtHoukanDB
        '
        Me.txtHoukanDB.BackColor = System.Drawing.Color.White
        Me.txtHoukanDB.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHoukanDB.Location = New System.Drawing.Point(9, 42)
        Me.txtHoukanDB.Name = "txtHoukanDB"
        Me.txtHoukanDB.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHoukanDB.OutBackColor = System.Drawing.Color.White
        Me.txtHoukanDB.Size = New System.Drawing.Size(381, 22)
        Me.txtHoukanDB.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "訪看鳥DB"
        '
        'cmbPrinter
        '
        Me.cmbPrinter.BackColor = System.Drawing.Color.White
        Me.cmbPrinter.FormattingEnabled = True
        Me.cmbPrinter.Location = New System.Drawing.Point(115, 155)
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbPrinter.OutBackColor = System.Drawing.Color.White
        Me.cmbPrinter.Size = New System.Drawing.Size(264, 23)
        Me.cmbPrinter.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "出力プリンタ"
        '
        'txtKasanMoney
        '
        Me.txtKasanMoney.BackColor = System.Drawing.Color.White
        Me.txtKasanMoney.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKasanMoney.Location = New System.Drawing.Point(115, 112)
        Me.txtKasanMoney.Name = "txtKasanMoney"
        Me.txtKasanMoney.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKasanMoney.OutBackColor = System.Drawing.Color.White
        Me.txtKasanMoney.Size = New System.Drawing.Size(115, 22)
        Me.txtKasanMoney.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 15)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "手数料加算額"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(426, 64)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 37)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(426, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(99, 37)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "保存(&S)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'chkKokyakuNumber
        '
        Me.chkKokyakuNumber.AutoSize = True
        Me.chkKokyakuNumber.Location = New System.Drawing.Point(11, 238)
        Me.chkKokyakuNumber.Name = "chkKokyakuNumber"
        Me.chkKokyakuNumber.Size = New System.Drawing.Size(192, 19)
        Me.chkKokyakuNumber.TabIndex = 9
        Me.chkKokyakuNumber.Text = "利用者IDを顧客番号にする"
        Me.chkKokyakuNumber.UseVisualStyleBackColor = True
        '
        'frmOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 287)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOption"
        Me.Text = "オプション"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtKasanMoney As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbPrinter As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo As System.Windows.Forms.Button
    Friend WithEvents txtHoukanDB As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHikiotoshiDay As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkKokyakuNumber As System.Windows.Forms.CheckBox
End Class
