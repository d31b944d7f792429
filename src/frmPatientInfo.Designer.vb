<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientInfo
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdWA = New System.Windows.Forms.Button
        Me.cmdRO = New System.Windows.Forms.Button
        Me.cmdRE = New System.Windows.Forms.Button
        Me.cmdRU = New System.Windows.Forms.Button
        Me.cmdRI = New System.Windows.Forms.Button
        Me.cmdRA = New System.Windows.Forms.Button
        Me.cmdYO = New System.Windows.Forms.Button
        Me.cmdYU = New System.Windows.Forms.Button
        Me.cmdYA = New System.Windows.Forms.Button
        Me.cmdMO = New System.Windows.Forms.Button
        Me.cmdME = New System.Windows.Forms.Button
        Me.cmdMU = New System.Windows.Forms.Button
        Me.cmdMI = New System.Windows.Forms.Button
        Me.cmdMA = New System.Windows.Forms.Button
        Me.cmdHO = New System.Windows.Forms.Button
        Me.cmdHE = New System.Windows.Forms.Button
        Me.cmdHU = New System.Windows.Forms.Button
        Me.cmdHI = New System.Windows.Forms.Button
        Me.cmdHA = New System.Windows.Forms.Button
        Me.cmdNO = New System.Windows.Forms.Button
        Me.cmdNE = New System.Windows.Forms.Button
        Me.cmdNU = New System.Windows.Forms.Button
        Me.cmdNI = New System.Windows.Forms.Button
        Me.cmdNA = New System.Windows.Forms.Button
        Me.cmdTO = New System.Windows.Forms.Button
        Me.cmdTE = New System.Windows.Forms.Button
        Me.cmdTU = New System.Windows.Forms.Button
        Me.cmdTI = New System.Windows.Forms.Button
        Me.cmdTA = New System.Windows.Forms.Button
        Me.cmdSO = New System.Windows.Forms.Button
        Me.cmdSE = New System.Windows.Forms.Button
        Me.cmdSU = New System.Windows.Forms.Button
        Me.cmdSI = New System.Windows.Forms.Button
        Me.cmdSA = New System.Windows.Forms.Button
        Me.cmdKO = New System.Windows.Forms.Button
        Me.cmdKE = New System.Windows.Forms.Button
        Me.cmdKU = New System.Windows.Forms.Button
        Me.cmdKI = New System.Windows.Forms.Button
        Me.cmdKA = New System.Windows.Forms.Button
        Me.cmdO = New System.Windows.Forms.Button
        Me.cmdE = New System.Windows.Forms.Button
        Me.cmdU = New System.Windows.Forms.Button
        Me.cmdI = New System.Windows.Forms.Button
        Me.cmdA = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkYuko = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSBirth = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.txtSName = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdSansyo = New System.Windows.Forms.Button
        Me.txtKasanMoney = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtUpdate = New WakoTextBoxEx.WakoTextBoxEx
        Me.txtStartDay = New WakoDateTimePicker.WakoDateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdHonnin = New System.Windows.Forms.Button
        Me.txtUserNumber = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtKozaName = New WakoTextBoxEx.WakoTextBoxEx
        Me.txtKozaNumber = New WakoTextBoxEx.WakoTextBoxEx
        Me.cmbKoza = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbBank = New System.Windows.Forms.Label
        Me.txtShitenCode = New WakoTextBoxEx.WakoTextBoxEx
        Me.cmdBankSearch = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtBankCode = New WakoTextBoxEx.WakoTextBoxEx
        Me.txtHikiotoshiDay = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label11 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 117.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(913, 608)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(905, 125)
        Me.Panel1.TabIndex = 0
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(802, 69)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 39)
        Me.cmdPrint.TabIndex = 4
        Me.cmdPrint.Text = "一覧表(&P)"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(802, 13)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(96, 39)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "閉じる(&C)"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdWA)
        Me.GroupBox2.Controls.Add(Me.cmdRO)
        Me.GroupBox2.Controls.Add(Me.cmdRE)
        Me.GroupBox2.Controls.Add(Me.cmdRU)
        Me.GroupBox2.Controls.Add(Me.cmdRI)
        Me.GroupBox2.Controls.Add(Me.cmdRA)
        Me.GroupBox2.Controls.Add(Me.cmdYO)
        Me.GroupBox2.Controls.Add(Me.cmdYU)
        Me.GroupBox2.Controls.Add(Me.cmdYA)
        Me.GroupBox2.Controls.Add(Me.cmdMO)
        Me.GroupBox2.Controls.Add(Me.cmdME)
        Me.GroupBox2.Controls.Add(Me.cmdMU)
        Me.GroupBox2.Controls.Add(Me.cmdMI)
        Me.GroupBox2.Controls.Add(Me.cmdMA)
        Me.GroupBox2.Controls.Add(Me.cmdHO)
        Me.GroupBox2.Controls.Add(Me.cmdHE)
        Me.GroupBox2.Controls.Add(Me.cmdHU)
        Me.GroupBox2.Controls.Add(Me.cmdHI)
        Me.GroupBox2.Controls.Add(Me.cmdHA)
        Me.GroupBox2.Controls.Add(Me.cmdNO)
        Me.GroupBox2.Controls.Add(Me.cmdNE)
        Me.GroupBox2.Controls.Add(Me.cmdNU)
        Me.GroupBox2.Controls.Add(Me.cmdNI)
        Me.GroupBox2.Controls.Add(Me.cmdNA)
        Me.GroupBox2.Controls.Add(Me.cmdTO)
        Me.GroupBox2.Controls.Add(Me.cmdTE)
        Me.GroupBox2.Controls.Add(Me.cmdTU)
        Me.GroupBox2.Controls.Add(Me.cmdTI)
        Me.GroupBox2.Controls.Add(Me.cmdTA)
        Me.GroupBox2.Controls.Add(Me.cmdSO)
        Me.GroupBox2.Controls.Add(Me.cmdSE)
        Me.GroupBox2.Controls.Add(Me.cmdSU)
        Me.GroupBox2.Controls.Add(Me.cmdSI)
        Me.GroupBox2.Controls.Add(Me.cmdSA)
        Me.GroupBox2.Controls.Add(Me.cmdKO)
        Me.GroupBox2.Controls.Add(Me.cmdKE)
        Me.GroupBox2.Controls.Add(Me.cmdKU)
        Me.GroupBox2.Controls.Add(Me.cmdKI)
        Me.GroupBox2.Controls.Add(Me.cmdKA)
        Me.GroupBox2.Controls.Add(Me.cmdO)
        Me.GroupBox2.Controls.Add(Me.cmdE)
        Me.GroupBox2.Controls.Add(Me.cmdU)
        Me.GroupBox2.Controls.Add(Me.cmdI)
        Me.GroupBox2.Controls.Add(Me.cmdA)
        Me.GroupBox2.Location = New System.Drawing.Point(403, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(393, 106)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'cmdWA
        '
        Me.cmdWA.BackColor = System.Drawing.Color.Orange
        Me.cmdWA.Location = New System.Drawing.Point(332, 66)
        Me.cmdWA.Name = "cmdWA"
        Me.cmdWA.Size = New System.Drawing.Size(28, 27)
        Me.cmdWA.TabIndex = 43
        Me.cmdWA.Text = "わ"
        Me.cmdWA.UseVisualStyleBackColor = False
        '
        'cmdRO
        '
        Me.cmdRO.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRO.Location = New System.Drawing.Point(307, 66)
        Me.cmdRO.Name = "cmdRO"
        Me.cmdRO.Size = New System.Drawing.Size(28, 27)
        Me.cmdRO.TabIndex = 42
        Me.cmdRO.Text = "ろ"
        Me.cmdRO.UseVisualStyleBackColor = False
        '
        'cmdRE
        '
        Me.cmdRE.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRE.Location = New System.Drawing.Point(282, 66)
        Me.cmdRE.Name = "cmdRE"
        Me.cmdRE.Size = New System.Drawing.Size(28, 27)
        Me.cmdRE.TabIndex = 41
        Me.cmdRE.Text = "れ"
        Me.cmdRE.UseVisualStyleBackColor = False
        '
        'cmdRU
        '
        Me.cmdRU.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRU.Location = New System.Drawing.Point(257, 66)
        Me.cmdRU.Name = "cmdRU"
        Me.cmdRU.Size = New System.Drawing.Size(28, 27)
        Me.cmdRU.TabIndex = 40
        Me.cmdRU.Text = "る"
        Me.cmdRU.UseVisualStyleBackColor = False
        '
        'cmdRI
        '
        Me.cmdRI.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRI.Location = New System.Drawing.Point(232, 66)
        Me.cmdRI.Name = "cmdRI"
        Me.cmdRI.Size = New System.Drawing.Size(28, 27)
        Me.cmdRI.TabIndex = 39
        Me.cmdRI.Text = "り"
        Me.cmdRI.UseVisualStyleBackColor = False
        '
        'cmdRA
        '
        Me.cmdRA.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdRA.Location = New System.Drawing.Point(207, 66)
        Me.cmdRA.Name = "cmdRA"
        Me.cmdRA.Size = New System.Drawing.Size(28, 27)
        Me.cmdRA.TabIndex = 38
        Me.cmdRA.Text = "ら"
        Me.cmdRA.UseVisualStyleBackColor = False
        '
        'cmdYO
        '
        Me.cmdYO.BackColor = System.Drawing.Color.Pink
        Me.cmdYO.Location = New System.Drawing.Point(182, 66)
        Me.cmdYO.Name = "cmdYO"
        Me.cmdYO.Size = New System.Drawing.Size(28, 27)
        Me.cmdYO.TabIndex = 37
        Me.cmdYO.Text = "よ"
        Me.cmdYO.UseVisualStyleBackColor = False
        '
        'cmdYU
        '
        Me.cmdYU.BackColor = System.Drawing.Color.Pink
        Me.cmdYU.Location = New System.Drawing.Point(157, 66)
        Me.cmdYU.Name = "cmdYU"
        Me.cmdYU.Size = New System.Drawing.Size(28, 27)
        Me.cmdYU.TabIndex = 36
        Me.cmdYU.Text = "ゆ"
        Me.cmdYU.UseVisualStyleBackColor = False
        '
        'cmdYA
        '
        Me.cmdYA.BackColor = System.Drawing.Color.Pink
        Me.cmdYA.Location = New System.Drawing.Point(132, 66)
        Me.cmdYA.Name = "cmdYA"
        Me.cmdYA.Size = New System.Drawing.Size(28, 27)
        Me.cmdYA.TabIndex = 35
        Me.cmdYA.Text = "や"
        Me.cmdYA.UseVisualStyleBackColor = False
        '
        'cmdMO
        '
        Me.cmdMO.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMO.Location = New System.Drawing.Point(107, 66)
        Me.cmdMO.Name = "cmdMO"
        Me.cmdMO.Size = New System.Drawing.Size(28, 27)
        Me.cmdMO.TabIndex = 34
        Me.cmdMO.Text = "も"
        Me.cmdMO.UseVisualStyleBackColor = False
        '
        'cmdME
        '
        Me.cmdME.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdME.Location = New System.Drawing.Point(82, 66)
        Me.cmdME.Name = "cmdME"
        Me.cmdME.Size = New System.Drawing.Size(28, 27)
        Me.cmdME.TabIndex = 33
        Me.cmdME.Text = "め"
        Me.cmdME.UseVisualStyleBackColor = False
        '
        'cmdMU
        '
        Me.cmdMU.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMU.Location = New System.Drawing.Point(57, 66)
        Me.cmdMU.Name = "cmdMU"
        Me.cmdMU.Size = New System.Drawing.Size(28, 27)
        Me.cmdMU.TabIndex = 32
        Me.cmdMU.Text = "む"
        Me.cmdMU.UseVisualStyleBackColor = False
        '
        'cmdMI
        '
        Me.cmdMI.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMI.Location = New System.Drawing.Point(32, 66)
        Me.cmdMI.Name = "cmdMI"
        Me.cmdMI.Size = New System.Drawing.Size(28, 27)
        Me.cmdMI.TabIndex = 31
        Me.cmdMI.Text = "み"
        Me.cmdMI.UseVisualStyleBackColor = False
        '
        'cmdMA
        '
        Me.cmdMA.BackColor = System.Drawing.Color.SpringGreen
        Me.cmdMA.Location = New System.Drawing.Point(7, 66)
        Me.cmdMA.Name = "cmdMA"
        Me.cmdMA.Size = New System.Drawing.Size(28, 27)
        Me.cmdMA.TabIndex = 30
        Me.cmdMA.Text = "ま"
        Me.cmdMA.UseVisualStyleBackColor = False
        '
        'cmdHO
        '
        Me.cmdHO.BackColor = System.Drawing.Color.Violet
        Me.cmdHO.Location = New System.Drawing.Point(357, 42)
        Me.cmdHO.Name = "cmdHO"
        Me.cmdHO.Size = New System.Drawing.Size(28, 27)
        Me.cmdHO.TabIndex = 29
        Me.cmdHO.Text = "ほ"
        Me.cmdHO.UseVisualStyleBackColor = False
        '
        'cmdHE
        '
        Me.cmdHE.BackColor = System.Drawing.Color.Violet
        Me.cmdHE.Location = New System.Drawing.Point(332, 42)
        Me.cmdHE.Name = "cmdHE"
        Me.cmdHE.Size = New System.Drawing.Size(28, 27)
        Me.cmdHE.TabIndex = 28
        Me.cmdHE.Text = "へ"
        Me.cmdHE.UseVisualStyleBackColor = False
        '
        'cmdHU
        '
        Me.cmdHU.BackColor = System.Drawing.Color.Violet
        Me.cmdHU.Location = New System.Drawing.Point(307, 42)
        Me.cmdHU.Name = "cmdHU"
        Me.cmdHU.Size = New System.Drawing.Size(28, 27)
        Me.cmdHU.TabIndex = 27
        Me.cmdHU.Text = "ふ"
        Me.cmdHU.UseVisualStyleBackColor = False
        '
        'cmdHI
        '
        Me.cmdHI.BackColor = System.Drawing.Color.Violet
        Me.cmdHI.Location = New System.Drawing.Point(282, 42)
        Me.cmdHI.Name = "cmdHI"
        Me.cmdHI.Size = New System.Drawing.Size(28, 27)
        Me.cmdHI.TabIndex = 26
        Me.cmdHI.Text = "ひ"
        Me.cmdHI.UseVisualStyleBackColor = False
        '
        'cmdHA
        '
        Me.cmdHA.BackColor = System.Drawing.Color.Violet
        Me.cmdHA.Location = New System.Drawing.Point(257, 42)
        Me.cmdHA.Name = "cmdHA"
        Me.cmdHA.Size = New System.Drawing.Size(28, 27)
        Me.cmdHA.TabIndex = 25
        Me.cmdHA.Text = "は"
        Me.cmdHA.UseVisualStyleBackColor = False
        '
        'cmdNO
        '
        Me.cmdNO.BackColor = System.Drawing.Color.Yellow
        Me.cmdNO.Location = New System.Drawing.Point(232, 42)
        Me.cmdNO.Name = "cmdNO"
        Me.cmdNO.Size = New System.Drawing.Size(28, 27)
        Me.cmdNO.TabIndex = 24
        Me.cmdNO.Text = "の"
        Me.cmdNO.UseVisualStyleBackColor = False
        '
        'cmdNE
        '
        Me.cmdNE.BackColor = System.Drawing.Color.Yellow
        Me.cmdNE.Location = New System.Drawing.Point(207, 42)
        Me.cmdNE.Name = "cmdNE"
        Me.cmdNE.Size = New System.Drawing.Size(28, 27)
        Me.cmdNE.TabIndex = 23
        Me.cmdNE.Text = "ね"
        Me.cmdNE.UseVisualStyleBackColor = False
        '
        'cmdNU
        '
        Me.cmdNU.BackColor = System.Drawing.Color.Yellow
        Me.cmdNU.Location = New System.Drawing.Point(182, 42)
        Me.cmdNU.Name = "cmdNU"
        Me.cmdNU.Size = New System.Drawing.Size(28, 27)
        Me.cmdNU.TabIndex = 22
        Me.cmdNU.Text = "ぬ"
        Me.cmdNU.UseVisualStyleBackColor = False
        '
        'cmdNI
        '
        Me.cmdNI.BackColor = System.Drawing.Color.Yellow
        Me.cmdNI.Location = New System.Drawing.Point(157, 42)
        Me.cmdNI.Name = "cmdNI"
        Me.cmdNI.Size = New System.Drawing.Size(28, 27)
        Me.cmdNI.TabIndex = 21
        Me.cmdNI.Text = "に"
        Me.cmdNI.UseVisualStyleBackColor = False
        '
        'cmdNA
        '
        Me.cmdNA.BackColor = System.Drawing.Color.Yellow
        Me.cmdNA.Location = New System.Drawing.Point(132, 42)
        Me.cmdNA.Name = "cmdNA"
        Me.cmdNA.Size = New System.Drawing.Size(28, 27)
        Me.cmdNA.TabIndex = 20
        Me.cmdNA.Text = "な"
        Me.cmdNA.UseVisualStyleBackColor = False
        '
        'cmdTO
        '
        Me.cmdTO.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTO.Location = New System.Drawing.Point(107, 42)
        Me.cmdTO.Name = "cmdTO"
        Me.cmdTO.Size = New System.Drawing.Size(28, 27)
        Me.cmdTO.TabIndex = 19
        Me.cmdTO.Text = "と"
        Me.cmdTO.UseVisualStyleBackColor = False
        '
        'cmdTE
        '
        Me.cmdTE.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTE.Location = New System.Drawing.Point(82, 42)
        Me.cmdTE.Name = "cmdTE"
        Me.cmdTE.Size = New System.Drawing.Size(28, 27)
        Me.cmdTE.TabIndex = 18
        Me.cmdTE.Text = "て"
        Me.cmdTE.UseVisualStyleBackColor = False
        '
        'cmdTU
        '
        Me.cmdTU.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTU.Location = New System.Drawing.Point(57, 42)
        Me.cmdTU.Name = "cmdTU"
        Me.cmdTU.Size = New System.Drawing.Size(28, 27)
        Me.cmdTU.TabIndex = 17
        Me.cmdTU.Text = "つ"
        Me.cmdTU.UseVisualStyleBackColor = False
        '
        'cmdTI
        '
        Me.cmdTI.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTI.Location = New System.Drawing.Point(32, 42)
        Me.cmdTI.Name = "cmdTI"
        Me.cmdTI.Size = New System.Drawing.Size(28, 27)
        Me.cmdTI.TabIndex = 16
        Me.cmdTI.Text = "ち"
        Me.cmdTI.UseVisualStyleBackColor = False
        '
        'cmdTA
        '
        Me.cmdTA.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmdTA.Location = New System.Drawing.Point(7, 42)
        Me.cmdTA.Name = "cmdTA"
        Me.cmdTA.Size = New System.Drawing.Size(28, 27)
        Me.cmdTA.TabIndex = 15
        Me.cmdTA.Text = "た"
        Me.cmdTA.UseVisualStyleBackColor = False
        '
        'cmdSO
        '
        Me.cmdSO.BackColor = System.Drawing.Color.Tomato
        Me.cmdSO.Location = New System.Drawing.Point(357, 18)
        Me.cmdSO.Name = "cmdSO"
        Me.cmdSO.Size = New System.Drawing.Size(28, 27)
        Me.cmdSO.TabIndex = 14
        Me.cmdSO.Text = "そ"
        Me.cmdSO.UseVisualStyleBackColor = False
        '
        'cmdSE
        '
        Me.cmdSE.BackColor = System.Drawing.Color.Tomato
        Me.cmdSE.Location = New System.Drawing.Point(332, 18)
        Me.cmdSE.Name = "cmdSE"
        Me.cmdSE.Size = New System.Drawing.Size(28, 27)
        Me.cmdSE.TabIndex = 13
        Me.cmdSE.Text = "せ"
        Me.cmdSE.UseVisualStyleBackColor = False
        '
        'cmdSU
        '
        Me.cmdSU.BackColor = System.Drawing.Color.Tomato
        Me.cmdSU.Location = New System.Drawing.Point(307, 18)
        Me.cmdSU.Name = "cmdSU"
        Me.cmdSU.Size = New System.Drawing.Size(28, 27)
        Me.cmdSU.TabIndex = 12
        Me.cmdSU.Text = "す"
        Me.cmdSU.UseVisualStyleBackColor = False
        '
        'cmdSI
        '
        Me.cmdSI.BackColor = System.Drawing.Color.Tomato
        Me.cmdSI.Location = New System.Drawing.Point(282, 18)
        Me.cmdSI.Name = "cmdSI"
        Me.cmdSI.Size = New System.Drawing.Size(28, 27)
        Me.cmdSI.TabIndex = 11
        Me.cmdSI.Text = "し"
        Me.cmdSI.UseVisualStyleBackColor = False
        '
        'cmdSA
        '
        Me.cmdSA.BackColor = System.Drawing.Color.Tomato
        Me.cmdSA.Location = New System.Drawing.Point(257, 18)
        Me.cmdSA.Name = "cmdSA"
        Me.cmdSA.Size = New System.Drawing.Size(28, 27)
        Me.cmdSA.TabIndex = 10
        Me.cmdSA.Text = "さ"
        Me.cmdSA.UseVisualStyleBackColor = False
        '
        'cmdKO
        '
        Me.cmdKO.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKO.Location = New System.Drawing.Point(232, 18)
        Me.cmdKO.Name = "cmdKO"
        Me.cmdKO.Size = New System.Drawing.Size(28, 27)
        Me.cmdKO.TabIndex = 9
        Me.cmdKO.Text = "こ"
        Me.cmdKO.UseVisualStyleBackColor = False
        '
        'cmdKE
        '
        Me.cmdKE.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKE.Location = New System.Drawing.Point(207, 18)
        Me.cmdKE.Name = "cmdKE"
        Me.cmdKE.Size = New System.Drawing.Size(28, 27)
        Me.cmdKE.TabIndex = 8
        Me.cmdKE.Text = "け"
        Me.cmdKE.UseVisualStyleBackColor = False
        '
        'cmdKU
        '
        Me.cmdKU.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKU.Location = New System.Drawing.Point(182, 18)
        Me.cmdKU.Name = "cmdKU"
        Me.cmdKU.Size = New System.Drawing.Size(28, 27)
        Me.cmdKU.TabIndex = 7
        Me.cmdKU.Text = "く"
        Me.cmdKU.UseVisualStyleBackColor = False
        '
        'cmdKI
        '
        Me.cmdKI.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKI.Location = New System.Drawing.Point(157, 18)
        Me.cmdKI.Name = "cmdKI"
        Me.cmdKI.Size = New System.Drawing.Size(28, 27)
        Me.cmdKI.TabIndex = 6
        Me.cmdKI.Text = "き"
        Me.cmdKI.UseVisualStyleBackColor = False
        '
        'cmdKA
        '
        Me.cmdKA.BackColor = System.Drawing.Color.YellowGreen
        Me.cmdKA.Location = New System.Drawing.Point(132, 18)
        Me.cmdKA.Name = "cmdKA"
        Me.cmdKA.Size = New System.Drawing.Size(28, 27)
        Me.cmdKA.TabIndex = 5
        Me.cmdKA.Text = "か"
        Me.cmdKA.UseVisualStyleBackColor = False
        '
        'cmdO
        '
        Me.cmdO.BackColor = System.Drawing.Color.LightCoral
        Me.cmdO.Location = New System.Drawing.Point(107, 18)
        Me.cmdO.Name = "cmdO"
        Me.cmdO.Size = New System.Drawing.Size(28, 27)
        Me.cmdO.TabIndex = 4
        Me.cmdO.Text = "お"
        Me.cmdO.UseVisualStyleBackColor = False
        '
        'cmdE
        '
        Me.cmdE.BackColor = System.Drawing.Color.LightCoral
        Me.cmdE.Location = New System.Drawing.Point(82, 18)
        Me.cmdE.Name = "cmdE"
        Me.cmdE.Size = New System.Drawing.Size(28, 27)
        Me.cmdE.TabIndex = 3
        Me.cmdE.Text = "え"
        Me.cmdE.UseVisualStyleBackColor = False
        '
        'cmdU
        '
        Me.cmdU.BackColor = System.Drawing.Color.LightCoral
        Me.cmdU.Location = New System.Drawing.Point(57, 18)
        Me.cmdU.Name = "cmdU"
        Me.cmdU.Size = New System.Drawing.Size(28, 27)
        Me.cmdU.TabIndex = 2
        Me.cmdU.Text = "う"
        Me.cmdU.UseVisualStyleBackColor = False
        '
        'cmdI
        '
        Me.cmdI.BackColor = System.Drawing.Color.LightCoral
        Me.cmdI.Location = New System.Drawing.Point(32, 18)
        Me.cmdI.Name = "cmdI"
        Me.cmdI.Size = New System.Drawing.Size(28, 27)
        Me.cmdI.TabIndex = 1
        Me.cmdI.Text = "い"
        Me.cmdI.UseVisualStyleBackColor = False
        '
        'cmdA
        '
        Me.cmdA.BackColor = System.Drawing.Color.LightCoral
        Me.cmdA.Location = New System.Drawing.Point(7, 18)
        Me.cmdA.Name = "cmdA"
        Me.cmdA.Size = New System.Drawing.Size(28, 27)
        Me.cmdA.TabIndex = 0
        Me.cmdA.Text = "あ"
        Me.cmdA.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkYuko)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSBirth)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.txtSName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(389, 106)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'chkYuko
        '
        Me.chkYuko.AutoSize = True
        Me.chkYuko.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkYuko.Location = New System.Drawing.Point(218, 82)
        Me.chkYuko.Name = "chkYuko"
        Me.chkYuko.Size = New System.Drawing.Size(171, 16)
        Me.chkYuko.TabIndex = 5
        Me.chkYuko.Text = "現在有効でない利用者も表示"
        Me.chkYuko.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(78, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "例) S45/1/5"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSBirth
        '
        Me.txtSBirth.BackColor = System.Drawing.Color.White
        Me.txtSBirth.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSBirth.Location = New System.Drawing.Point(81, 57)
        Me.txtSBirth.Name = "txtSBirth"
        Me.txtSBirth.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSBirth.OutBackColor = System.Drawing.Color.White
        Me.txtSBirth.Size = New System.Drawing.Size(133, 22)
        Me.txtSBirth.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "生年月日"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(307, 23)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(76, 37)
        Me.cmdSearch.TabIndex = 6
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'txtSName
        '
        Me.txtSName.BackColor = System.Drawing.Color.White
        Me.txtSName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSName.Location = New System.Drawing.Point(81, 23)
        Me.txtSName.Name = "txtSName"
        Me.txtSName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSName.OutBackColor = System.Drawing.Color.White
        Me.txtSName.Size = New System.Drawing.Size(180, 22)
        Me.txtSName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "患者名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvData)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 136)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(907, 352)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "検索結果"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 18)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvData.Size = New System.Drawing.Size(901, 331)
        Me.dgvData.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdDelete)
        Me.GroupBox4.Controls.Add(Me.cmdSansyo)
        Me.GroupBox4.Controls.Add(Me.txtKasanMoney)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.txtUpdate)
        Me.GroupBox4.Controls.Add(Me.txtStartDay)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.cmdHonnin)
        Me.GroupBox4.Controls.Add(Me.txtUserNumber)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.cmdSave)
        Me.GroupBox4.Controls.Add(Me.txtKozaName)
        Me.GroupBox4.Controls.Add(Me.txtKozaNumber)
        Me.GroupBox4.Controls.Add(Me.cmbKoza)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.lbBank)
        Me.GroupBox4.Controls.Add(Me.txtShitenCode)
        Me.GroupBox4.Controls.Add(Me.cmdBankSearch)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtBankCode)
        Me.GroupBox4.Controls.Add(Me.txtHikiotoshiDay)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 494)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(907, 111)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "口座情報"
        '
        'cmdDelete
        '
        Me.cmdDelete.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.Red
        Me.cmdDelete.Location = New System.Drawing.Point(728, 12)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(82, 34)
        Me.cmdDelete.TabIndex = 21
        Me.cmdDelete.Text = "削除"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdSansyo
        '
        Me.cmdSansyo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSansyo.Location = New System.Drawing.Point(816, 12)
        Me.cmdSansyo.Name = "cmdSansyo"
        Me.cmdSansyo.Size = New System.Drawing.Size(82, 34)
        Me.cmdSansyo.TabIndex = 20
        Me.cmdSansyo.Text = "参照"
        Me.cmdSansyo.UseVisualStyleBackColor = True
        '
        'txtKasanMoney
        '
        Me.txtKasanMoney.BackColor = System.Drawing.Color.White
        Me.txtKasanMoney.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKasanMoney.Location = New System.Drawing.Point(77, 83)
        Me.txtKasanMoney.Name = "txtKasanMoney"
        Me.txtKasanMoney.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKasanMoney.OutBackColor = System.Drawing.Color.White
        Me.txtKasanMoney.Size = New System.Drawing.Size(68, 22)
        Me.txtKasanMoney.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "加算額"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUpdate
        '
        Me.txtUpdate.BackColor = System.Drawing.Color.White
        Me.txtUpdate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUpdate.Location = New System.Drawing.Point(769, 80)
        Me.txtUpdate.Name = "txtUpdate"
        Me.txtUpdate.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUpdate.OutBackColor = System.Drawing.Color.White
        Me.txtUpdate.Size = New System.Drawing.Size(28, 22)
        Me.txtUpdate.TabIndex = 18
        Me.txtUpdate.Visible = False
        '
        'txtStartDay
        '
        Me.txtStartDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtStartDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtStartDay.Location = New System.Drawing.Point(238, 83)
        Me.txtStartDay.Name = "txtStartDay"
        Me.txtStartDay.Size = New System.Drawing.Size(112, 22)
        Me.txtStartDay.TabIndex = 17
        Me.txtStartDay.Value = New Date(2018, 1, 7, 16, 44, 55, 833)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(162, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "開始日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdHonnin
        '
        Me.cmdHonnin.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdHonnin.Location = New System.Drawing.Point(432, 52)
        Me.cmdHonnin.Name = "cmdHonnin"
        Me.cmdHonnin.Size = New System.Drawing.Size(57, 24)
        Me.cmdHonnin.TabIndex = 11
        Me.cmdHonnin.Text = "本人"
        Me.cmdHonnin.UseVisualStyleBackColor = True
        '
        'txtUserNumber
        '
        Me.txtUserNumber.BackColor = System.Drawing.Color.White
        Me.txtUserNumber.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUserNumber.Location = New System.Drawing.Point(586, 55)
        Me.txtUserNumber.Name = "txtUserNumber"
        Me.txtUserNumber.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUserNumber.OutBackColor = System.Drawing.Color.White
        Me.txtUserNumber.Size = New System.Drawing.Size(211, 22)
        Me.txtUserNumber.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(510, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "顧客番号"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(816, 68)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(82, 34)
        Me.cmdSave.TabIndex = 19
        Me.cmdSave.Text = "保存"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtKozaName
        '
        Me.txtKozaName.BackColor = System.Drawing.Color.White
        Me.txtKozaName.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKozaName.Location = New System.Drawing.Point(260, 55)
        Me.txtKozaName.Name = "txtKozaName"
        Me.txtKozaName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKozaName.OutBackColor = System.Drawing.Color.White
        Me.txtKozaName.Size = New System.Drawing.Size(162, 22)
        Me.txtKozaName.TabIndex = 10
        '
        'txtKozaNumber
        '
        Me.txtKozaNumber.BackColor = System.Drawing.Color.White
        Me.txtKozaNumber.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKozaNumber.Location = New System.Drawing.Point(149, 55)
        Me.txtKozaNumber.Name = "txtKozaNumber"
        Me.txtKozaNumber.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKozaNumber.OutBackColor = System.Drawing.Color.White
        Me.txtKozaNumber.Size = New System.Drawing.Size(94, 22)
        Me.txtKozaNumber.TabIndex = 9
        '
        'cmbKoza
        '
        Me.cmbKoza.BackColor = System.Drawing.Color.White
        Me.cmbKoza.FormattingEnabled = True
        Me.cmbKoza.Items.AddRange(New Object() {"普通", "当座"})
        Me.cmbKoza.Location = New System.Drawing.Point(76, 54)
        Me.cmbKoza.Name = "cmbKoza"
        Me.cmbKoza.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbKoza.OutBackColor = System.Drawing.Color.White
        Me.cmbKoza.Size = New System.Drawing.Size(69, 23)
        Me.cmbKoza.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(21, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 17)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "口座"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbBank
        '
        Me.lbBank.Location = New System.Drawing.Point(381, 29)
        Me.lbBank.Name = "lbBank"
        Me.lbBank.Size = New System.Drawing.Size(317, 17)
        Me.lbBank.TabIndex = 6
        Me.lbBank.Text = "銀行名＋支店名"
        '
        'txtShitenCode
        '
        Me.txtShitenCode.BackColor = System.Drawing.Color.White
        Me.txtShitenCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShitenCode.Location = New System.Drawing.Point(250, 27)
        Me.txtShitenCode.Name = "txtShitenCode"
        Me.txtShitenCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtShitenCode.OutBackColor = System.Drawing.Color.White
        Me.txtShitenCode.Size = New System.Drawing.Size(62, 22)
        Me.txtShitenCode.TabIndex = 4
        '
        'cmdBankSearch
        '
        Me.cmdBankSearch.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdBankSearch.Location = New System.Drawing.Point(318, 26)
        Me.cmdBankSearch.Name = "cmdBankSearch"
        Me.cmdBankSearch.Size = New System.Drawing.Size(57, 24)
        Me.cmdBankSearch.TabIndex = 5
        Me.cmdBankSearch.Text = "検索"
        Me.cmdBankSearch.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(137, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 17)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "銀行"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBankCode
        '
        Me.txtBankCode.BackColor = System.Drawing.Color.White
        Me.txtBankCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBankCode.Location = New System.Drawing.Point(182, 26)
        Me.txtBankCode.Name = "txtBankCode"
        Me.txtBankCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtBankCode.OutBackColor = System.Drawing.Color.White
        Me.txtBankCode.Size = New System.Drawing.Size(62, 22)
        Me.txtBankCode.TabIndex = 3
        '
        'txtHikiotoshiDay
        '
        Me.txtHikiotoshiDay.BackColor = System.Drawing.Color.White
        Me.txtHikiotoshiDay.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHikiotoshiDay.Location = New System.Drawing.Point(77, 26)
        Me.txtHikiotoshiDay.Name = "txtHikiotoshiDay"
        Me.txtHikiotoshiDay.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtHikiotoshiDay.OutBackColor = System.Drawing.Color.White
        Me.txtHikiotoshiDay.Size = New System.Drawing.Size(49, 22)
        Me.txtHikiotoshiDay.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(9, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "引落し日"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmPatientInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(913, 608)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "frmPatientInfo"
        Me.Text = "利用者口座情報"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdWA As System.Windows.Forms.Button
    Friend WithEvents cmdRO As System.Windows.Forms.Button
    Friend WithEvents cmdRE As System.Windows.Forms.Button
    Friend WithEvents cmdRU As System.Windows.Forms.Button
    Friend WithEvents cmdRI As System.Windows.Forms.Button
    Friend WithEvents cmdRA As System.Windows.Forms.Button
    Friend WithEvents cmdYO As System.Windows.Forms.Button
    Friend WithEvents cmdYU As System.Windows.Forms.Button
    Friend WithEvents cmdYA As System.Windows.Forms.Button
    Friend WithEvents cmdMO As System.Windows.Forms.Button
    Friend WithEvents cmdME As System.Windows.Forms.Button
    Friend WithEvents cmdMU As System.Windows.Forms.Button
    Friend WithEvents cmdMI As System.Windows.Forms.Button
    Friend WithEvents cmdMA As System.Windows.Forms.Button
    Friend WithEvents cmdHO As System.Windows.Forms.Button
    Friend WithEvents cmdHE As System.Windows.Forms.Button
    Friend WithEvents cmdHU As System.Windows.Forms.Button
    Friend WithEvents cmdHI As System.Windows.Forms.Button
    Friend WithEvents cmdHA As System.Windows.Forms.Button
    Friend WithEvents cmdNO As System.Windows.Forms.Button
    Friend WithEvents cmdNE As System.Windows.Forms.Button
    Friend WithEvents cmdNU As System.Windows.Forms.Button
    Friend WithEvents cmdNI As System.Windows.Forms.Button
    Friend WithEvents cmdNA As System.Windows.Forms.Button
    Friend WithEvents cmdTO As System.Windows.Forms.Button
    Friend WithEvents cmdTE As System.Windows.Forms.Button
    Friend WithEvents cmdTU As System.Windows.Forms.Button
    Friend WithEvents cmdTI As System.Windows.Forms.Button
    Friend WithEvents cmdTA As System.Windows.Forms.Button
    Friend WithEvents cmdSO As System.Windows.Forms.Button
    Friend WithEvents cmdSE As System.Windows.Forms.Button
    Friend WithEvents cmdSU As System.Windows.Forms.Button
    Friend WithEvents cmdSI As System.Windows.Forms.Button
    Friend WithEvents cmdSA As System.Windows.Forms.Button
    Friend WithEvents cmdKO As System.Windows.Forms.Button
    Friend WithEvents cmdKE As System.Windows.Forms.Button
    Friend WithEvents cmdKU As System.Windows.Forms.Button
    Friend WithEvents cmdKI As System.Windows.Forms.Button
    Friend WithEvents cmdKA As System.Windows.Forms.Button
    Friend WithEvents cmdO As System.Windows.Forms.Button
    Friend WithEvents cmdE As System.Windows.Forms.Button
    Friend WithEvents cmdU As System.Windows.Forms.Button
    Friend WithEvents cmdI As System.Windows.Forms.Button
    Friend WithEvents cmdA As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkYuko As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSBirth As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtSName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtKozaName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtKozaNumber As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents cmbKoza As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbBank As System.Windows.Forms.Label
    Friend WithEvents txtShitenCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents cmdBankSearch As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtBankCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtHikiotoshiDay As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtUserNumber As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdHonnin As System.Windows.Forms.Button
    Friend WithEvents txtStartDay As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtUpdate As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents txtKasanMoney As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
End Class
