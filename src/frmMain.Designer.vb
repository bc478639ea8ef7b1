<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbKa = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbDispType = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdSansyo10 = New System.Windows.Forms.Button()
        Me.txtSCode10 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdSansyo09 = New System.Windows.Forms.Button()
        Me.txtSCode09 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdSansyo08 = New System.Windows.Forms.Button()
        Me.txtSCode08 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdSansyo07 = New System.Windows.Forms.Button()
        Me.txtSCode07 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdSansyo06 = New System.Windows.Forms.Button()
        Me.txtSCode06 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdSansyo05 = New System.Windows.Forms.Button()
        Me.txtSCode05 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdSansyo04 = New System.Windows.Forms.Button()
        Me.txtSCode04 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdSansyo03 = New System.Windows.Forms.Button()
        Me.txtSCode03 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdSansyo02 = New System.Windows.Forms.Button()
        Me.txtSCode02 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbGainyu = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSort = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSansyo01 = New System.Windows.Forms.Button()
        Me.txtSCode01 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDay2 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDay1 = New WakoDateTimePicker.WakoDateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ツールTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolORCA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuToolOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpVerUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 114.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvData, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 222.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1065, 634)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbKa)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.cmbDispType)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo10)
        Me.GroupBox1.Controls.Add(Me.txtSCode10)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo09)
        Me.GroupBox1.Controls.Add(Me.txtSCode09)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo08)
        Me.GroupBox1.Controls.Add(Me.txtSCode08)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo07)
        Me.GroupBox1.Controls.Add(Me.txtSCode07)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo06)
        Me.GroupBox1.Controls.Add(Me.txtSCode06)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo05)
        Me.GroupBox1.Controls.Add(Me.txtSCode05)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo04)
        Me.GroupBox1.Controls.Add(Me.txtSCode04)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo03)
        Me.GroupBox1.Controls.Add(Me.txtSCode03)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo02)
        Me.GroupBox1.Controls.Add(Me.txtSCode02)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbGainyu)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbSort)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo01)
        Me.GroupBox1.Controls.Add(Me.txtSCode01)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDay2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDay1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(886, 216)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'cmbKa
        '
        Me.cmbKa.BackColor = System.Drawing.Color.White
        Me.cmbKa.FormattingEnabled = True
        Me.cmbKa.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbKa.Location = New System.Drawing.Point(638, 20)
        Me.cmbKa.Name = "cmbKa"
        Me.cmbKa.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbKa.OutBackColor = System.Drawing.Color.White
        Me.cmbKa.Size = New System.Drawing.Size(106, 23)
        Me.cmbKa.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(580, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 15)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "診療科"
        '
        'cmbDispType
        '
        Me.cmbDispType.BackColor = System.Drawing.Color.White
        Me.cmbDispType.FormattingEnabled = True
        Me.cmbDispType.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbDispType.Items.AddRange(New Object() {"標準", "詳細"})
        Me.cmbDispType.Location = New System.Drawing.Point(374, 179)
        Me.cmbDispType.Name = "cmbDispType"
        Me.cmbDispType.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbDispType.OutBackColor = System.Drawing.Color.White
        Me.cmbDispType.Size = New System.Drawing.Size(100, 23)
        Me.cmbDispType.TabIndex = 39
        Me.cmbDispType.Text = "標準"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(301, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 15)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "表示形式"
        '
        'cmdSansyo10
        '
        Me.cmdSansyo10.Location = New System.Drawing.Point(213, 172)
        Me.cmdSansyo10.Name = "cmdSansyo10"
        Me.cmdSansyo10.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo10.TabIndex = 37
        Me.cmdSansyo10.Text = "参照(&A)"
        Me.cmdSansyo10.UseVisualStyleBackColor = True
        '
        'txtSCode10
        '
        Me.txtSCode10.BackColor = System.Drawing.Color.White
        Me.txtSCode10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode10.Location = New System.Drawing.Point(81, 178)
        Me.txtSCode10.Name = "txtSCode10"
        Me.txtSCode10.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode10.OutBackColor = System.Drawing.Color.White
        Me.txtSCode10.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode10.TabIndex = 36
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 182)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 15)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "診療コード"
        '
        'cmdSansyo09
        '
        Me.cmdSansyo09.Location = New System.Drawing.Point(810, 131)
        Me.cmdSansyo09.Name = "cmdSansyo09"
        Me.cmdSansyo09.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo09.TabIndex = 34
        Me.cmdSansyo09.Text = "参照(&9)"
        Me.cmdSansyo09.UseVisualStyleBackColor = True
        '
        'txtSCode09
        '
        Me.txtSCode09.BackColor = System.Drawing.Color.White
        Me.txtSCode09.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode09.Location = New System.Drawing.Point(678, 137)
        Me.txtSCode09.Name = "txtSCode09"
        Me.txtSCode09.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode09.OutBackColor = System.Drawing.Color.White
        Me.txtSCode09.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode09.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(611, 141)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 15)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "診療コード"
        '
        'cmdSansyo08
        '
        Me.cmdSansyo08.Location = New System.Drawing.Point(508, 133)
        Me.cmdSansyo08.Name = "cmdSansyo08"
        Me.cmdSansyo08.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo08.TabIndex = 31
        Me.cmdSansyo08.Text = "参照(&8)"
        Me.cmdSansyo08.UseVisualStyleBackColor = True
        '
        'txtSCode08
        '
        Me.txtSCode08.BackColor = System.Drawing.Color.White
        Me.txtSCode08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode08.Location = New System.Drawing.Point(376, 139)
        Me.txtSCode08.Name = "txtSCode08"
        Me.txtSCode08.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode08.OutBackColor = System.Drawing.Color.White
        Me.txtSCode08.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode08.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(309, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 15)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "診療コード"
        '
        'cmdSansyo07
        '
        Me.cmdSansyo07.Location = New System.Drawing.Point(213, 131)
        Me.cmdSansyo07.Name = "cmdSansyo07"
        Me.cmdSansyo07.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo07.TabIndex = 28
        Me.cmdSansyo07.Text = "参照(&7)"
        Me.cmdSansyo07.UseVisualStyleBackColor = True
        '
        'txtSCode07
        '
        Me.txtSCode07.BackColor = System.Drawing.Color.White
        Me.txtSCode07.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode07.Location = New System.Drawing.Point(81, 137)
        Me.txtSCode07.Name = "txtSCode07"
        Me.txtSCode07.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode07.OutBackColor = System.Drawing.Color.White
        Me.txtSCode07.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode07.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 15)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "診療コード"
        '
        'cmdSansyo06
        '
        Me.cmdSansyo06.Location = New System.Drawing.Point(810, 90)
        Me.cmdSansyo06.Name = "cmdSansyo06"
        Me.cmdSansyo06.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo06.TabIndex = 25
        Me.cmdSansyo06.Text = "参照(&6)"
        Me.cmdSansyo06.UseVisualStyleBackColor = True
        '
        'txtSCode06
        '
        Me.txtSCode06.BackColor = System.Drawing.Color.White
        Me.txtSCode06.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode06.Location = New System.Drawing.Point(678, 96)
        Me.txtSCode06.Name = "txtSCode06"
        Me.txtSCode06.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode06.OutBackColor = System.Drawing.Color.White
        Me.txtSCode06.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode06.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(611, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 15)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "診療コード"
        '
        'cmdSansyo05
        '
        Me.cmdSansyo05.Location = New System.Drawing.Point(508, 92)
        Me.cmdSansyo05.Name = "cmdSansyo05"
        Me.cmdSansyo05.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo05.TabIndex = 22
        Me.cmdSansyo05.Text = "参照(&5)"
        Me.cmdSansyo05.UseVisualStyleBackColor = True
        '
        'txtSCode05
        '
        Me.txtSCode05.BackColor = System.Drawing.Color.White
        Me.txtSCode05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode05.Location = New System.Drawing.Point(376, 98)
        Me.txtSCode05.Name = "txtSCode05"
        Me.txtSCode05.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode05.OutBackColor = System.Drawing.Color.White
        Me.txtSCode05.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode05.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(309, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 15)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "診療コード"
        '
        'cmdSansyo04
        '
        Me.cmdSansyo04.Location = New System.Drawing.Point(213, 90)
        Me.cmdSansyo04.Name = "cmdSansyo04"
        Me.cmdSansyo04.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo04.TabIndex = 19
        Me.cmdSansyo04.Text = "参照(&4)"
        Me.cmdSansyo04.UseVisualStyleBackColor = True
        '
        'txtSCode04
        '
        Me.txtSCode04.BackColor = System.Drawing.Color.White
        Me.txtSCode04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode04.Location = New System.Drawing.Point(81, 96)
        Me.txtSCode04.Name = "txtSCode04"
        Me.txtSCode04.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode04.OutBackColor = System.Drawing.Color.White
        Me.txtSCode04.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode04.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "診療コード"
        '
        'cmdSansyo03
        '
        Me.cmdSansyo03.Location = New System.Drawing.Point(810, 49)
        Me.cmdSansyo03.Name = "cmdSansyo03"
        Me.cmdSansyo03.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo03.TabIndex = 16
        Me.cmdSansyo03.Text = "参照(&3)"
        Me.cmdSansyo03.UseVisualStyleBackColor = True
        '
        'txtSCode03
        '
        Me.txtSCode03.BackColor = System.Drawing.Color.White
        Me.txtSCode03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode03.Location = New System.Drawing.Point(678, 55)
        Me.txtSCode03.Name = "txtSCode03"
        Me.txtSCode03.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode03.OutBackColor = System.Drawing.Color.White
        Me.txtSCode03.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode03.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(611, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "診療コード"
        '
        'cmdSansyo02
        '
        Me.cmdSansyo02.Location = New System.Drawing.Point(508, 51)
        Me.cmdSansyo02.Name = "cmdSansyo02"
        Me.cmdSansyo02.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo02.TabIndex = 13
        Me.cmdSansyo02.Text = "参照(&2)"
        Me.cmdSansyo02.UseVisualStyleBackColor = True
        '
        'txtSCode02
        '
        Me.txtSCode02.BackColor = System.Drawing.Color.White
        Me.txtSCode02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode02.Location = New System.Drawing.Point(376, 57)
        Me.txtSCode02.Name = "txtSCode02"
        Me.txtSCode02.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode02.OutBackColor = System.Drawing.Color.White
        Me.txtSCode02.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode02.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(309, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "診療コード"
        '
        'cmbGainyu
        '
        Me.cmbGainyu.BackColor = System.Drawing.Color.White
        Me.cmbGainyu.FormattingEnabled = True
        Me.cmbGainyu.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbGainyu.Items.AddRange(New Object() {"外来", "入院"})
        Me.cmbGainyu.Location = New System.Drawing.Point(426, 20)
        Me.cmbGainyu.Name = "cmbGainyu"
        Me.cmbGainyu.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbGainyu.OutBackColor = System.Drawing.Color.White
        Me.cmbGainyu.Size = New System.Drawing.Size(106, 23)
        Me.cmbGainyu.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(353, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "外来入院"
        '
        'cmbSort
        '
        Me.cmbSort.BackColor = System.Drawing.Color.White
        Me.cmbSort.FormattingEnabled = True
        Me.cmbSort.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSort.Items.AddRange(New Object() {"患者番号", "フリガナ", "ターミナルデジット"})
        Me.cmbSort.Location = New System.Drawing.Point(585, 181)
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSort.OutBackColor = System.Drawing.Color.White
        Me.cmbSort.Size = New System.Drawing.Size(204, 23)
        Me.cmbSort.TabIndex = 41
        Me.cmbSort.Text = "患者番号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(527, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 15)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "表示順"
        '
        'cmdSansyo01
        '
        Me.cmdSansyo01.Location = New System.Drawing.Point(213, 49)
        Me.cmdSansyo01.Name = "cmdSansyo01"
        Me.cmdSansyo01.Size = New System.Drawing.Size(70, 35)
        Me.cmdSansyo01.TabIndex = 10
        Me.cmdSansyo01.Text = "参照(&1)"
        Me.cmdSansyo01.UseVisualStyleBackColor = True
        '
        'txtSCode01
        '
        Me.txtSCode01.BackColor = System.Drawing.Color.White
        Me.txtSCode01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode01.Location = New System.Drawing.Point(81, 55)
        Me.txtSCode01.Name = "txtSCode01"
        Me.txtSCode01.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode01.OutBackColor = System.Drawing.Color.White
        Me.txtSCode01.Size = New System.Drawing.Size(128, 22)
        Me.txtSCode01.TabIndex = 9
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(795, 175)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(85, 35)
        Me.cmdSearch.TabIndex = 42
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "診療コード"
        '
        'txtDay2
        '
        Me.txtDay2.CustomFormat = ""
        Me.txtDay2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDay2.Location = New System.Drawing.Point(200, 21)
        Me.txtDay2.Name = "txtDay2"
        Me.txtDay2.Size = New System.Drawing.Size(118, 22)
        Me.txtDay2.TabIndex = 3
        Me.txtDay2.Value = New Date(2014, 9, 11, 14, 26, 26, 769)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(174, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "～"
        '
        'txtDay1
        '
        Me.txtDay1.CustomFormat = ""
        Me.txtDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDay1.Location = New System.Drawing.Point(52, 21)
        Me.txtDay1.Name = "txtDay1"
        Me.txtDay1.Size = New System.Drawing.Size(118, 22)
        Me.txtDay1.TabIndex = 1
        Me.txtDay1.Value = New Date(2014, 9, 11, 14, 26, 26, 769)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "期間"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdEnd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(954, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(108, 216)
        Me.Panel1.TabIndex = 1
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(3, 8)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(102, 42)
        Me.cmdEnd.TabIndex = 12
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 225)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(945, 406)
        Me.dgvData.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdOut)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(954, 225)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(108, 406)
        Me.Panel2.TabIndex = 3
        '
        'cmdOut
        '
        Me.cmdOut.Location = New System.Drawing.Point(3, 13)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.Size = New System.Drawing.Size(102, 42)
        Me.cmdOut.TabIndex = 13
        Me.cmdOut.Text = "CSV出力(&C)"
        Me.cmdOut.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.ツールTToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1065, 26)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEnd})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'mnuFileEnd
        '
        Me.mnuFileEnd.Name = "mnuFileEnd"
        Me.mnuFileEnd.Size = New System.Drawing.Size(118, 22)
        Me.mnuFileEnd.Text = "終了(&X)"
        '
        'ツールTToolStripMenuItem
        '
        Me.ツールTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolORCA, Me.ToolStripMenuItem1, Me.mnuToolOption})
        Me.ツールTToolStripMenuItem.Name = "ツールTToolStripMenuItem"
        Me.ツールTToolStripMenuItem.Size = New System.Drawing.Size(74, 22)
        Me.ツールTToolStripMenuItem.Text = "ツール(&T)"
        '
        'mnuToolORCA
        '
        Me.mnuToolORCA.Name = "mnuToolORCA"
        Me.mnuToolORCA.Size = New System.Drawing.Size(155, 22)
        Me.mnuToolORCA.Text = "ORCA設定(&O)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 6)
        '
        'mnuToolOption
        '
        Me.mnuToolOption.Name = "mnuToolOption"
        Me.mnuToolOption.Size = New System.Drawing.Size(155, 22)
        Me.mnuToolOption.Text = "オプション(&O)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem2, Me.mnuHelpAbout, Me.ToolStripMenuItem3, Me.mnuHelpVerUp})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'mnuHelpManual
        '
        Me.mnuHelpManual.Name = "mnuHelpManual"
        Me.mnuHelpManual.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpManual.Text = "オンラインマニュアル(&M)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpVerUp
        '
        Me.mnuHelpVerUp.Name = "mnuHelpVerUp"
        Me.mnuHelpVerUp.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpVerUp.Text = "バージョンアップ確認(&V)"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1065, 660)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ORCA　診療行為検索10コード版"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ツールTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolORCA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDay2 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDay1 As WakoDateTimePicker.WakoDateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdOut As System.Windows.Forms.Button
    Friend WithEvents cmdSansyo01 As System.Windows.Forms.Button
    Friend WithEvents txtSCode01 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents cmbSort As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpVerUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbGainyu As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo03 As System.Windows.Forms.Button
    Friend WithEvents txtSCode03 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo02 As System.Windows.Forms.Button
    Friend WithEvents txtSCode02 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo10 As System.Windows.Forms.Button
    Friend WithEvents txtSCode10 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo09 As System.Windows.Forms.Button
    Friend WithEvents txtSCode09 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo08 As System.Windows.Forms.Button
    Friend WithEvents txtSCode08 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo07 As System.Windows.Forms.Button
    Friend WithEvents txtSCode07 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo06 As System.Windows.Forms.Button
    Friend WithEvents txtSCode06 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo05 As System.Windows.Forms.Button
    Friend WithEvents txtSCode05 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdSansyo04 As System.Windows.Forms.Button
    Friend WithEvents txtSCode04 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbDispType As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbKa As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label16 As System.Windows.Forms.Label

    Private ToolTip1 As System.Windows.Forms.ToolTip
End Class
