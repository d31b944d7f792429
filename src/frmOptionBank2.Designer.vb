<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionBank2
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
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdForder = New System.Windows.Forms.Button
        Me.cmdSansyo = New System.Windows.Forms.Button
        Me.txtUserBankSaveForder = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtUserBankSyubetuCode = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtUserBankDataSet = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label11 = New System.Windows.Forms.Label
        Me.lbShitenName = New System.Windows.Forms.Label
        Me.lbBankName = New System.Windows.Forms.Label
        Me.cmbUserBankKozaSyubetu = New WakoCombBoxEx.WakoComboBoxEx
        Me.txtUserBankFileName = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtUserBankKozaNumber = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtUserBankShitenCode = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtUserBankCode = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtUserBankItakuName = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUserBankItakuNumber = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(614, 22)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(99, 37)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "保存(&S)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(614, 74)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 37)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdForder)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo)
        Me.GroupBox1.Controls.Add(Me.txtUserBankSaveForder)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtUserBankSyubetuCode)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtUserBankDataSet)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lbShitenName)
        Me.GroupBox1.Controls.Add(Me.lbBankName)
        Me.GroupBox1.Controls.Add(Me.cmbUserBankKozaSyubetu)
        Me.GroupBox1.Controls.Add(Me.txtUserBankFileName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtUserBankKozaNumber)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtUserBankShitenCode)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtUserBankCode)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtUserBankItakuName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtUserBankItakuNumber)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(596, 357)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "登録情報"
        '
        'cmdForder
        '
        Me.cmdForder.Location = New System.Drawing.Point(524, 313)
        Me.cmdForder.Name = "cmdForder"
        Me.cmdForder.Size = New System.Drawing.Size(66, 30)
        Me.cmdForder.TabIndex = 25
        Me.cmdForder.Text = "参照(&2)"
        Me.cmdForder.UseVisualStyleBackColor = True
        '
        'cmdSansyo
        '
        Me.cmdSansyo.Location = New System.Drawing.Point(227, 99)
        Me.cmdSansyo.Name = "cmdSansyo"
        Me.cmdSansyo.Size = New System.Drawing.Size(66, 30)
        Me.cmdSansyo.TabIndex = 6
        Me.cmdSansyo.Text = "参照(&B)"
        Me.cmdSansyo.UseVisualStyleBackColor = True
        '
        'txtUserBankSaveForder
        '
        Me.txtUserBankSaveForder.BackColor = System.Drawing.Color.White
        Me.txtUserBankSaveForder.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankSaveForder.Location = New System.Drawing.Point(109, 318)
        Me.txtUserBankSaveForder.Name = "txtUserBankSaveForder"
        Me.txtUserBankSaveForder.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankSaveForder.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankSaveForder.Size = New System.Drawing.Size(409, 22)
        Me.txtUserBankSaveForder.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 320)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 15)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "保存場所"
        '
        'txtUserBankSyubetuCode
        '
        Me.txtUserBankSyubetuCode.BackColor = System.Drawing.Color.White
        Me.txtUserBankSyubetuCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankSyubetuCode.Location = New System.Drawing.Point(109, 281)
        Me.txtUserBankSyubetuCode.Name = "txtUserBankSyubetuCode"
        Me.txtUserBankSyubetuCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankSyubetuCode.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankSyubetuCode.Size = New System.Drawing.Size(151, 22)
        Me.txtUserBankSyubetuCode.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 284)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 15)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "種別番号"
        '
        'txtUserBankDataSet
        '
        Me.txtUserBankDataSet.BackColor = System.Drawing.Color.White
        Me.txtUserBankDataSet.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankDataSet.Location = New System.Drawing.Point(110, 244)
        Me.txtUserBankDataSet.Name = "txtUserBankDataSet"
        Me.txtUserBankDataSet.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankDataSet.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankDataSet.Size = New System.Drawing.Size(260, 22)
        Me.txtUserBankDataSet.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 247)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 15)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "データ名"
        '
        'lbShitenName
        '
        Me.lbShitenName.Location = New System.Drawing.Point(401, 139)
        Me.lbShitenName.Name = "lbShitenName"
        Me.lbShitenName.Size = New System.Drawing.Size(186, 18)
        Me.lbShitenName.TabIndex = 10
        Me.lbShitenName.Text = "*"
        '
        'lbBankName
        '
        Me.lbBankName.Location = New System.Drawing.Point(107, 139)
        Me.lbBankName.Name = "lbBankName"
        Me.lbBankName.Size = New System.Drawing.Size(186, 18)
        Me.lbBankName.TabIndex = 9
        Me.lbBankName.Text = "*"
        '
        'cmbUserBankKozaSyubetu
        '
        Me.cmbUserBankKozaSyubetu.BackColor = System.Drawing.Color.White
        Me.cmbUserBankKozaSyubetu.FormattingEnabled = True
        Me.cmbUserBankKozaSyubetu.Items.AddRange(New Object() {"1-普通預金", "2-当座預金"})
        Me.cmbUserBankKozaSyubetu.Location = New System.Drawing.Point(109, 166)
        Me.cmbUserBankKozaSyubetu.Name = "cmbUserBankKozaSyubetu"
        Me.cmbUserBankKozaSyubetu.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbUserBankKozaSyubetu.OutBackColor = System.Drawing.Color.White
        Me.cmbUserBankKozaSyubetu.Size = New System.Drawing.Size(124, 23)
        Me.cmbUserBankKozaSyubetu.TabIndex = 14
        '
        'txtUserBankFileName
        '
        Me.txtUserBankFileName.BackColor = System.Drawing.Color.White
        Me.txtUserBankFileName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankFileName.Location = New System.Drawing.Point(109, 207)
        Me.txtUserBankFileName.Name = "txtUserBankFileName"
        Me.txtUserBankFileName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankFileName.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankFileName.Size = New System.Drawing.Size(260, 22)
        Me.txtUserBankFileName.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 210)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 15)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "ファイル名"
        '
        'txtUserBankKozaNumber
        '
        Me.txtUserBankKozaNumber.BackColor = System.Drawing.Color.White
        Me.txtUserBankKozaNumber.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankKozaNumber.Location = New System.Drawing.Point(354, 169)
        Me.txtUserBankKozaNumber.Name = "txtUserBankKozaNumber"
        Me.txtUserBankKozaNumber.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankKozaNumber.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankKozaNumber.Size = New System.Drawing.Size(151, 22)
        Me.txtUserBankKozaNumber.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(263, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "預金番号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "預金種別"
        '
        'txtUserBankShitenCode
        '
        Me.txtUserBankShitenCode.BackColor = System.Drawing.Color.White
        Me.txtUserBankShitenCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankShitenCode.Location = New System.Drawing.Point(404, 104)
        Me.txtUserBankShitenCode.Name = "txtUserBankShitenCode"
        Me.txtUserBankShitenCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankShitenCode.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankShitenCode.Size = New System.Drawing.Size(101, 22)
        Me.txtUserBankShitenCode.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(328, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "支店コード"
        '
        'txtUserBankCode
        '
        Me.txtUserBankCode.BackColor = System.Drawing.Color.White
        Me.txtUserBankCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankCode.Location = New System.Drawing.Point(110, 104)
        Me.txtUserBankCode.Name = "txtUserBankCode"
        Me.txtUserBankCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankCode.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankCode.Size = New System.Drawing.Size(101, 22)
        Me.txtUserBankCode.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "銀行コード"
        '
        'txtUserBankItakuName
        '
        Me.txtUserBankItakuName.BackColor = System.Drawing.Color.White
        Me.txtUserBankItakuName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtUserBankItakuName.Location = New System.Drawing.Point(110, 67)
        Me.txtUserBankItakuName.Name = "txtUserBankItakuName"
        Me.txtUserBankItakuName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankItakuName.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankItakuName.Size = New System.Drawing.Size(260, 22)
        Me.txtUserBankItakuName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "委託者名"
        '
        'txtUserBankItakuNumber
        '
        Me.txtUserBankItakuNumber.BackColor = System.Drawing.Color.White
        Me.txtUserBankItakuNumber.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserBankItakuNumber.Location = New System.Drawing.Point(110, 32)
        Me.txtUserBankItakuNumber.Name = "txtUserBankItakuNumber"
        Me.txtUserBankItakuNumber.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserBankItakuNumber.OutBackColor = System.Drawing.Color.White
        Me.txtUserBankItakuNumber.Size = New System.Drawing.Size(151, 22)
        Me.txtUserBankItakuNumber.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "委託者コード"
        '
        'frmOptionBank2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 375)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptionBank2"
        Me.Text = "銀行振込みサービス情報"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankFileName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankKozaNumber As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankShitenCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankItakuName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankItakuNumber As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents cmbUserBankKozaSyubetu As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents txtUserBankSaveForder As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankSyubetuCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtUserBankDataSet As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbShitenName As System.Windows.Forms.Label
    Friend WithEvents lbBankName As System.Windows.Forms.Label
    Friend WithEvents cmdForder As System.Windows.Forms.Button
    Friend WithEvents cmdSansyo As System.Windows.Forms.Button
End Class
