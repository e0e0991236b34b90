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
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuToolORCA = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuHelpVerUp = New System.Windows.Forms.ToolStripMenuItem()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.cmdPrint = New System.Windows.Forms.Button()
    Me.cmdOut = New System.Windows.Forms.Button()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl()
    Me.cmdSearch = New System.Windows.Forms.Button()
    Me.cmdEnd = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.txtICDEDay = New System.Windows.Forms.DateTimePicker()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.txtICDSDay = New System.Windows.Forms.DateTimePicker()
    Me.cmbNanbyo = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.optSort3 = New System.Windows.Forms.RadioButton()
    Me.optSort2 = New System.Windows.Forms.RadioButton()
    Me.optSort1 = New System.Windows.Forms.RadioButton()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.cmbICD10 = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.cmbKa = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.cmbGainyu = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.optOR = New System.Windows.Forms.RadioButton()
    Me.optAND = New System.Windows.Forms.RadioButton()
    Me.chkUtagai = New System.Windows.Forms.CheckBox()
    Me.chkKyusei = New System.Windows.Forms.CheckBox()
    Me.cmbByomei5 = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.txtEDay5 = New System.Windows.Forms.DateTimePicker()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.txtSDay5 = New System.Windows.Forms.DateTimePicker()
    Me.cmdByomei5 = New System.Windows.Forms.Button()
    Me.txtByomei5 = New GarrolioTextBoxEx.GarrolioTextBoxEx()
    Me.cmbByomei4 = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.txtEDay4 = New System.Windows.Forms.DateTimePicker()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.txtSDay4 = New System.Windows.Forms.DateTimePicker()
    Me.cmdByomei4 = New System.Windows.Forms.Button()
    Me.txtByomei4 = New GarrolioTextBoxEx.GarrolioTextBoxEx()
    Me.cmbByomei3 = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.txtEDay3 = New System.Windows.Forms.DateTimePicker()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.txtSDay3 = New System.Windows.Forms.DateTimePicker()
    Me.cmdByomei3 = New System.Windows.Forms.Button()
    Me.txtByomei3 = New GarrolioTextBoxEx.GarrolioTextBoxEx()
    Me.cmbByomei2 = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.txtEDay2 = New System.Windows.Forms.DateTimePicker()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.txtSDay2 = New System.Windows.Forms.DateTimePicker()
    Me.cmdByomei2 = New System.Windows.Forms.Button()
    Me.txtByomei2 = New GarrolioTextBoxEx.GarrolioTextBoxEx()
    Me.cmbByomei1 = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.chkDay = New System.Windows.Forms.CheckBox()
    Me.txtEDay1 = New System.Windows.Forms.DateTimePicker()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.txtSDay1 = New System.Windows.Forms.DateTimePicker()
    Me.cmdByomei1 = New System.Windows.Forms.Button()
    Me.txtByomei1 = New GarrolioTextBoxEx.GarrolioTextBoxEx()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.dgvData = New System.Windows.Forms.DataGridView()
    Me.cmbSyubyo = New GarrolioCombBoxEx.GarrolioComboBoxEx()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.MenuStrip1.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHelp})
    Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
    Me.MenuStrip1.Size = New System.Drawing.Size(897, 26)
    Me.MenuStrip1.TabIndex = 0
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'mnuFile
    '
    Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEnd})
    Me.mnuFile.Name = "mnuFile"
    Me.mnuFile.Size = New System.Drawing.Size(85, 22)
    Me.mnuFile.Text = "ファイル(&F)"
    '
    'mnuFileEnd
    '
    Me.mnuFileEnd.Name = "mnuFileEnd"
    Me.mnuFileEnd.Size = New System.Drawing.Size(118, 22)
    Me.mnuFileEnd.Text = "終了(&X)"
    '
    'mnuTool
    '
    Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolORCA})
    Me.mnuTool.Name = "mnuTool"
    Me.mnuTool.Size = New System.Drawing.Size(74, 22)
    Me.mnuTool.Text = "ツール(&T)"
    '
    'mnuToolORCA
    '
    Me.mnuToolORCA.Name = "mnuToolORCA"
    Me.mnuToolORCA.Size = New System.Drawing.Size(151, 22)
    Me.mnuToolORCA.Text = "ORCA設定(&S)"
    '
    'mnuHelp
    '
    Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem2, Me.mnuHelpAbout, Me.ToolStripMenuItem1, Me.mnuHelpVerUp})
    Me.mnuHelp.Name = "mnuHelp"
    Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
    Me.mnuHelp.Text = "ヘルプ(&H)"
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
    'ToolStripMenuItem1
    '
    Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
    Me.ToolStripMenuItem1.Size = New System.Drawing.Size(213, 6)
    '
    'mnuHelpVerUp
    '
    Me.mnuHelpVerUp.Name = "mnuHelpVerUp"
    Me.mnuHelpVerUp.Size = New System.Drawing.Size(216, 22)
    Me.mnuHelpVerUp.Text = "バージョンアップ確認(&U)"
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 135.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
    Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 3
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 294.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(897, 682)
    Me.TableLayoutPanel1.TabIndex = 1
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.cmdPrint)
    Me.Panel2.Controls.Add(Me.cmdOut)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel2.Location = New System.Drawing.Point(766, 298)
    Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(127, 369)
    Me.Panel2.TabIndex = 4
    '
    'cmdPrint
    '
    Me.cmdPrint.Location = New System.Drawing.Point(5, 155)
    Me.cmdPrint.Margin = New System.Windows.Forms.Padding(4)
    Me.cmdPrint.Name = "cmdPrint"
    Me.cmdPrint.Size = New System.Drawing.Size(118, 45)
    Me.cmdPrint.TabIndex = 1
    Me.cmdPrint.Text = "印刷(&P)"
    Me.cmdPrint.UseVisualStyleBackColor = True
    '
    'cmdOut
    '
    Me.cmdOut.Location = New System.Drawing.Point(4, 17)
    Me.cmdOut.Margin = New System.Windows.Forms.Padding(4)
    Me.cmdOut.Name = "cmdOut"
    Me.cmdOut.Size = New System.Drawing.Size(118, 45)
    Me.cmdOut.TabIndex = 0
    Me.cmdOut.Text = "CSV出力(&O)"
    Me.cmdOut.UseVisualStyleBackColor = True
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.XlsReportCtrl1)
    Me.Panel1.Controls.Add(Me.cmdSearch)
    Me.Panel1.Controls.Add(Me.cmdEnd)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(766, 4)
    Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(127, 286)
    Me.Panel1.TabIndex = 0
    '
    'XlsReportCtrl1
    '
    Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
    Me.XlsReportCtrl1.CtrlMode = CType(0, VBReport.XlsReportCtrl.xlCtrlMode)
    Me.XlsReportCtrl1.Location = New System.Drawing.Point(21, 71)
    Me.XlsReportCtrl1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
    Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
    Me.XlsReportCtrl1.Size = New System.Drawing.Size(85, 33)
    Me.XlsReportCtrl1.TabIndex = 9
    Me.XlsReportCtrl1.TempPath = ""
    '
    'cmdSearch
    '
    Me.cmdSearch.Location = New System.Drawing.Point(5, 193)
    Me.cmdSearch.Margin = New System.Windows.Forms.Padding(4)
    Me.cmdSearch.Name = "cmdSearch"
    Me.cmdSearch.Size = New System.Drawing.Size(118, 45)
    Me.cmdSearch.TabIndex = 1
    Me.cmdSearch.Text = "検索(&S)"
    Me.cmdSearch.UseVisualStyleBackColor = True
    '
    'cmdEnd
    '
    Me.cmdEnd.Location = New System.Drawing.Point(4, 6)
    Me.cmdEnd.Margin = New System.Windows.Forms.Padding(4)
    Me.cmdEnd.Name = "cmdEnd"
    Me.cmdEnd.Size = New System.Drawing.Size(118, 45)
    Me.cmdEnd.TabIndex = 0
    Me.cmdEnd.Text = "終了(&X)"
    Me.cmdEnd.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.cmbSyubyo)
    Me.GroupBox1.Controls.Add(Me.Label13)
    Me.GroupBox1.Controls.Add(Me.txtICDEDay)
    Me.GroupBox1.Controls.Add(Me.Label12)
    Me.GroupBox1.Controls.Add(Me.txtICDSDay)
    Me.GroupBox1.Controls.Add(Me.cmbNanbyo)
    Me.GroupBox1.Controls.Add(Me.Label11)
    Me.GroupBox1.Controls.Add(Me.Panel3)
    Me.GroupBox1.Controls.Add(Me.cmbICD10)
    Me.GroupBox1.Controls.Add(Me.Label10)
    Me.GroupBox1.Controls.Add(Me.cmbKa)
    Me.GroupBox1.Controls.Add(Me.Label9)
    Me.GroupBox1.Controls.Add(Me.cmbGainyu)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.optOR)
    Me.GroupBox1.Controls.Add(Me.optAND)
    Me.GroupBox1.Controls.Add(Me.chkUtagai)
    Me.GroupBox1.Controls.Add(Me.chkKyusei)
    Me.GroupBox1.Controls.Add(Me.cmbByomei5)
    Me.GroupBox1.Controls.Add(Me.txtEDay5)
    Me.GroupBox1.Controls.Add(Me.Label7)
    Me.GroupBox1.Controls.Add(Me.txtSDay5)
    Me.GroupBox1.Controls.Add(Me.cmdByomei5)
    Me.GroupBox1.Controls.Add(Me.txtByomei5)
    Me.GroupBox1.Controls.Add(Me.cmbByomei4)
    Me.GroupBox1.Controls.Add(Me.txtEDay4)
    Me.GroupBox1.Controls.Add(Me.Label6)
    Me.GroupBox1.Controls.Add(Me.txtSDay4)
    Me.GroupBox1.Controls.Add(Me.cmdByomei4)
    Me.GroupBox1.Controls.Add(Me.txtByomei4)
    Me.GroupBox1.Controls.Add(Me.cmbByomei3)
    Me.GroupBox1.Controls.Add(Me.txtEDay3)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.txtSDay3)
    Me.GroupBox1.Controls.Add(Me.cmdByomei3)
    Me.GroupBox1.Controls.Add(Me.txtByomei3)
    Me.GroupBox1.Controls.Add(Me.cmbByomei2)
    Me.GroupBox1.Controls.Add(Me.txtEDay2)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.txtSDay2)
    Me.GroupBox1.Controls.Add(Me.cmdByomei2)
    Me.GroupBox1.Controls.Add(Me.txtByomei2)
    Me.GroupBox1.Controls.Add(Me.cmbByomei1)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.chkDay)
    Me.GroupBox1.Controls.Add(Me.txtEDay1)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.txtSDay1)
    Me.GroupBox1.Controls.Add(Me.cmdByomei1)
    Me.GroupBox1.Controls.Add(Me.txtByomei1)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(756, 287)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "検索条件"
    '
    'txtICDEDay
    '
    Me.txtICDEDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtICDEDay.Location = New System.Drawing.Point(590, 187)
    Me.txtICDEDay.Name = "txtICDEDay"
    Me.txtICDEDay.Size = New System.Drawing.Size(106, 22)
    Me.txtICDEDay.TabIndex = 39
    '
    'Label12
    '
    Me.Label12.Location = New System.Drawing.Point(558, 190)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(26, 16)
    Me.Label12.TabIndex = 38
    Me.Label12.Text = "～"
    '
    'txtICDSDay
    '
    Me.txtICDSDay.Checked = False
    Me.txtICDSDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtICDSDay.Location = New System.Drawing.Point(451, 187)
    Me.txtICDSDay.Name = "txtICDSDay"
    Me.txtICDSDay.Size = New System.Drawing.Size(101, 22)
    Me.txtICDSDay.TabIndex = 37
    '
    'cmbNanbyo
    '
    Me.cmbNanbyo.BackColor = System.Drawing.Color.White
    Me.cmbNanbyo.FormattingEnabled = True
    Me.cmbNanbyo.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.cmbNanbyo.Items.AddRange(New Object() {"難病"})
    Me.cmbNanbyo.Location = New System.Drawing.Point(77, 245)
    Me.cmbNanbyo.Name = "cmbNanbyo"
    Me.cmbNanbyo.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbNanbyo.OutBackColor = System.Drawing.Color.White
    Me.cmbNanbyo.Size = New System.Drawing.Size(77, 23)
    Me.cmbNanbyo.TabIndex = 47
    '
    'Label11
    '
    Me.Label11.Location = New System.Drawing.Point(6, 248)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(69, 16)
    Me.Label11.TabIndex = 46
    Me.Label11.Text = "難病区分"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.optSort3)
    Me.Panel3.Controls.Add(Me.optSort2)
    Me.Panel3.Controls.Add(Me.optSort1)
    Me.Panel3.Controls.Add(Me.Label16)
    Me.Panel3.Location = New System.Drawing.Point(321, 248)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(429, 25)
    Me.Panel3.TabIndex = 48
    '
    'optSort3
    '
    Me.optSort3.AutoSize = True
    Me.optSort3.Location = New System.Drawing.Point(221, 6)
    Me.optSort3.Name = "optSort3"
    Me.optSort3.Size = New System.Drawing.Size(194, 19)
    Me.optSort3.TabIndex = 3
    Me.optSort3.Text = "患者番号(ターミナルデジット)"
    Me.optSort3.UseVisualStyleBackColor = True
    '
    'optSort2
    '
    Me.optSort2.AutoSize = True
    Me.optSort2.Location = New System.Drawing.Point(139, 6)
    Me.optSort2.Name = "optSort2"
    Me.optSort2.Size = New System.Drawing.Size(85, 19)
    Me.optSort2.TabIndex = 2
    Me.optSort2.Text = "患者番号"
    Me.optSort2.UseVisualStyleBackColor = True
    '
    'optSort1
    '
    Me.optSort1.AutoSize = True
    Me.optSort1.Checked = True
    Me.optSort1.Location = New System.Drawing.Point(55, 7)
    Me.optSort1.Name = "optSort1"
    Me.optSort1.Size = New System.Drawing.Size(78, 19)
    Me.optSort1.TabIndex = 1
    Me.optSort1.TabStop = True
    Me.optSort1.Text = "カナ氏名"
    Me.optSort1.UseVisualStyleBackColor = True
    '
    'Label16
    '
    Me.Label16.Location = New System.Drawing.Point(2, 8)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(55, 19)
    Me.Label16.TabIndex = 0
    Me.Label16.Text = "表示順"
    Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'cmbICD10
    '
    Me.cmbICD10.BackColor = System.Drawing.Color.White
    Me.cmbICD10.FormattingEnabled = True
    Me.cmbICD10.Location = New System.Drawing.Point(77, 187)
    Me.cmbICD10.Name = "cmbICD10"
    Me.cmbICD10.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbICD10.OutBackColor = System.Drawing.Color.White
    Me.cmbICD10.Size = New System.Drawing.Size(366, 23)
    Me.cmbICD10.TabIndex = 36
    '
    'Label10
    '
    Me.Label10.Location = New System.Drawing.Point(6, 189)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(65, 16)
    Me.Label10.TabIndex = 35
    Me.Label10.Text = "ICD10"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'cmbKa
    '
    Me.cmbKa.BackColor = System.Drawing.Color.White
    Me.cmbKa.FormattingEnabled = True
    Me.cmbKa.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.cmbKa.Location = New System.Drawing.Point(571, 222)
    Me.cmbKa.Name = "cmbKa"
    Me.cmbKa.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbKa.OutBackColor = System.Drawing.Color.White
    Me.cmbKa.Size = New System.Drawing.Size(179, 23)
    Me.cmbKa.TabIndex = 45
    '
    'Label9
    '
    Me.Label9.Location = New System.Drawing.Point(506, 224)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(59, 16)
    Me.Label9.TabIndex = 44
    Me.Label9.Text = "診療科"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'cmbGainyu
    '
    Me.cmbGainyu.BackColor = System.Drawing.Color.White
    Me.cmbGainyu.FormattingEnabled = True
    Me.cmbGainyu.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.cmbGainyu.Items.AddRange(New Object() {"外来", "入院"})
    Me.cmbGainyu.Location = New System.Drawing.Point(396, 219)
    Me.cmbGainyu.Name = "cmbGainyu"
    Me.cmbGainyu.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbGainyu.OutBackColor = System.Drawing.Color.White
    Me.cmbGainyu.Size = New System.Drawing.Size(83, 23)
    Me.cmbGainyu.TabIndex = 43
    '
    'Label8
    '
    Me.Label8.Location = New System.Drawing.Point(347, 221)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(43, 17)
    Me.Label8.TabIndex = 42
    Me.Label8.Text = "外入"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'optOR
    '
    Me.optOR.AutoSize = True
    Me.optOR.Location = New System.Drawing.Point(194, 17)
    Me.optOR.Name = "optOR"
    Me.optOR.Size = New System.Drawing.Size(135, 19)
    Me.optOR.TabIndex = 2
    Me.optOR.Text = "OR条件(いずれか)"
    Me.optOR.UseVisualStyleBackColor = True
    '
    'optAND
    '
    Me.optAND.AutoSize = True
    Me.optAND.Checked = True
    Me.optAND.Location = New System.Drawing.Point(67, 18)
    Me.optAND.Name = "optAND"
    Me.optAND.Size = New System.Drawing.Size(121, 19)
    Me.optAND.TabIndex = 1
    Me.optAND.TabStop = True
    Me.optAND.Text = "AND条件(全て)"
    Me.optAND.UseVisualStyleBackColor = True
    '
    'chkUtagai
    '
    Me.chkUtagai.AutoSize = True
    Me.chkUtagai.Location = New System.Drawing.Point(190, 221)
    Me.chkUtagai.Name = "chkUtagai"
    Me.chkUtagai.Size = New System.Drawing.Size(151, 19)
    Me.chkUtagai.TabIndex = 41
    Me.chkUtagai.Text = "転帰無しの疑い病名"
    Me.chkUtagai.UseVisualStyleBackColor = True
    '
    'chkKyusei
    '
    Me.chkKyusei.AutoSize = True
    Me.chkKyusei.Location = New System.Drawing.Point(12, 220)
    Me.chkKyusei.Name = "chkKyusei"
    Me.chkKyusei.Size = New System.Drawing.Size(154, 19)
    Me.chkKyusei.TabIndex = 40
    Me.chkKyusei.Text = "転帰無しの急性病名"
    Me.chkKyusei.UseVisualStyleBackColor = True
    '
    'cmbByomei5
    '
    Me.cmbByomei5.BackColor = System.Drawing.Color.White
    Me.cmbByomei5.FormattingEnabled = True
    Me.cmbByomei5.Items.AddRange(New Object() {"先頭一致", "完全一致", "最後一致", "部分一致"})
    Me.cmbByomei5.Location = New System.Drawing.Point(369, 157)
    Me.cmbByomei5.Name = "cmbByomei5"
    Me.cmbByomei5.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbByomei5.OutBackColor = System.Drawing.Color.White
    Me.cmbByomei5.Size = New System.Drawing.Size(110, 23)
    Me.cmbByomei5.TabIndex = 31
    '
    'txtEDay5
    '
    Me.txtEDay5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtEDay5.Location = New System.Drawing.Point(644, 159)
    Me.txtEDay5.Name = "txtEDay5"
    Me.txtEDay5.Size = New System.Drawing.Size(106, 22)
    Me.txtEDay5.TabIndex = 34
    '
    'Label7
    '
    Me.Label7.Location = New System.Drawing.Point(612, 162)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(26, 16)
    Me.Label7.TabIndex = 33
    Me.Label7.Text = "～"
    '
    'txtSDay5
    '
    Me.txtSDay5.Checked = False
    Me.txtSDay5.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtSDay5.Location = New System.Drawing.Point(505, 159)
    Me.txtSDay5.Name = "txtSDay5"
    Me.txtSDay5.Size = New System.Drawing.Size(101, 22)
    Me.txtSDay5.TabIndex = 32
    '
    'cmdByomei5
    '
    Me.cmdByomei5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdByomei5.Location = New System.Drawing.Point(326, 159)
    Me.cmdByomei5.Name = "cmdByomei5"
    Me.cmdByomei5.Size = New System.Drawing.Size(28, 21)
    Me.cmdByomei5.TabIndex = 30
    Me.cmdByomei5.Text = "．．"
    Me.cmdByomei5.UseVisualStyleBackColor = True
    '
    'txtByomei5
    '
    Me.txtByomei5.BackColor = System.Drawing.Color.White
    Me.txtByomei5.ImeMode = System.Windows.Forms.ImeMode.[On]
    Me.txtByomei5.Location = New System.Drawing.Point(9, 157)
    Me.txtByomei5.Name = "txtByomei5"
    Me.txtByomei5.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.txtByomei5.OutBackColor = System.Drawing.Color.White
    Me.txtByomei5.Size = New System.Drawing.Size(311, 22)
    Me.txtByomei5.TabIndex = 29
    '
    'cmbByomei4
    '
    Me.cmbByomei4.BackColor = System.Drawing.Color.White
    Me.cmbByomei4.FormattingEnabled = True
    Me.cmbByomei4.Items.AddRange(New Object() {"先頭一致", "完全一致", "最後一致", "部分一致"})
    Me.cmbByomei4.Location = New System.Drawing.Point(369, 128)
    Me.cmbByomei4.Name = "cmbByomei4"
    Me.cmbByomei4.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbByomei4.OutBackColor = System.Drawing.Color.White
    Me.cmbByomei4.Size = New System.Drawing.Size(110, 23)
    Me.cmbByomei4.TabIndex = 25
    '
    'txtEDay4
    '
    Me.txtEDay4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtEDay4.Location = New System.Drawing.Point(644, 130)
    Me.txtEDay4.Name = "txtEDay4"
    Me.txtEDay4.Size = New System.Drawing.Size(106, 22)
    Me.txtEDay4.TabIndex = 28
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(612, 133)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(26, 16)
    Me.Label6.TabIndex = 27
    Me.Label6.Text = "～"
    '
    'txtSDay4
    '
    Me.txtSDay4.Checked = False
    Me.txtSDay4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtSDay4.Location = New System.Drawing.Point(505, 130)
    Me.txtSDay4.Name = "txtSDay4"
    Me.txtSDay4.Size = New System.Drawing.Size(101, 22)
    Me.txtSDay4.TabIndex = 26
    '
    'cmdByomei4
    '
    Me.cmdByomei4.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdByomei4.Location = New System.Drawing.Point(326, 130)
    Me.cmdByomei4.Name = "cmdByomei4"
    Me.cmdByomei4.Size = New System.Drawing.Size(28, 21)
    Me.cmdByomei4.TabIndex = 24
    Me.cmdByomei4.Text = "．．"
    Me.cmdByomei4.UseVisualStyleBackColor = True
    '
    'txtByomei4
    '
    Me.txtByomei4.BackColor = System.Drawing.Color.White
    Me.txtByomei4.ImeMode = System.Windows.Forms.ImeMode.[On]
    Me.txtByomei4.Location = New System.Drawing.Point(9, 128)
    Me.txtByomei4.Name = "txtByomei4"
    Me.txtByomei4.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.txtByomei4.OutBackColor = System.Drawing.Color.White
    Me.txtByomei4.Size = New System.Drawing.Size(311, 22)
    Me.txtByomei4.TabIndex = 23
    '
    'cmbByomei3
    '
    Me.cmbByomei3.BackColor = System.Drawing.Color.White
    Me.cmbByomei3.FormattingEnabled = True
    Me.cmbByomei3.Items.AddRange(New Object() {"先頭一致", "完全一致", "最後一致", "部分一致"})
    Me.cmbByomei3.Location = New System.Drawing.Point(369, 99)
    Me.cmbByomei3.Name = "cmbByomei3"
    Me.cmbByomei3.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbByomei3.OutBackColor = System.Drawing.Color.White
    Me.cmbByomei3.Size = New System.Drawing.Size(110, 23)
    Me.cmbByomei3.TabIndex = 19
    '
    'txtEDay3
    '
    Me.txtEDay3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtEDay3.Location = New System.Drawing.Point(644, 101)
    Me.txtEDay3.Name = "txtEDay3"
    Me.txtEDay3.Size = New System.Drawing.Size(106, 22)
    Me.txtEDay3.TabIndex = 22
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(612, 104)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(26, 16)
    Me.Label5.TabIndex = 21
    Me.Label5.Text = "～"
    '
    'txtSDay3
    '
    Me.txtSDay3.Checked = False
    Me.txtSDay3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtSDay3.Location = New System.Drawing.Point(505, 101)
    Me.txtSDay3.Name = "txtSDay3"
    Me.txtSDay3.Size = New System.Drawing.Size(101, 22)
    Me.txtSDay3.TabIndex = 20
    '
    'cmdByomei3
    '
    Me.cmdByomei3.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdByomei3.Location = New System.Drawing.Point(326, 101)
    Me.cmdByomei3.Name = "cmdByomei3"
    Me.cmdByomei3.Size = New System.Drawing.Size(28, 21)
    Me.cmdByomei3.TabIndex = 18
    Me.cmdByomei3.Text = "．．"
    Me.cmdByomei3.UseVisualStyleBackColor = True
    '
    'txtByomei3
    '
    Me.txtByomei3.BackColor = System.Drawing.Color.White
    Me.txtByomei3.ImeMode = System.Windows.Forms.ImeMode.[On]
    Me.txtByomei3.Location = New System.Drawing.Point(9, 99)
    Me.txtByomei3.Name = "txtByomei3"
    Me.txtByomei3.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.txtByomei3.OutBackColor = System.Drawing.Color.White
    Me.txtByomei3.Size = New System.Drawing.Size(311, 22)
    Me.txtByomei3.TabIndex = 17
    '
    'cmbByomei2
    '
    Me.cmbByomei2.BackColor = System.Drawing.Color.White
    Me.cmbByomei2.FormattingEnabled = True
    Me.cmbByomei2.Items.AddRange(New Object() {"先頭一致", "完全一致", "最後一致", "部分一致"})
    Me.cmbByomei2.Location = New System.Drawing.Point(369, 70)
    Me.cmbByomei2.Name = "cmbByomei2"
    Me.cmbByomei2.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbByomei2.OutBackColor = System.Drawing.Color.White
    Me.cmbByomei2.Size = New System.Drawing.Size(110, 23)
    Me.cmbByomei2.TabIndex = 13
    '
    'txtEDay2
    '
    Me.txtEDay2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtEDay2.Location = New System.Drawing.Point(644, 72)
    Me.txtEDay2.Name = "txtEDay2"
    Me.txtEDay2.Size = New System.Drawing.Size(106, 22)
    Me.txtEDay2.TabIndex = 16
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(612, 75)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(26, 16)
    Me.Label4.TabIndex = 15
    Me.Label4.Text = "～"
    '
    'txtSDay2
    '
    Me.txtSDay2.Checked = False
    Me.txtSDay2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtSDay2.Location = New System.Drawing.Point(505, 72)
    Me.txtSDay2.Name = "txtSDay2"
    Me.txtSDay2.Size = New System.Drawing.Size(101, 22)
    Me.txtSDay2.TabIndex = 14
    '
    'cmdByomei2
    '
    Me.cmdByomei2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdByomei2.Location = New System.Drawing.Point(326, 72)
    Me.cmdByomei2.Name = "cmdByomei2"
    Me.cmdByomei2.Size = New System.Drawing.Size(28, 21)
    Me.cmdByomei2.TabIndex = 12
    Me.cmdByomei2.Text = "．．"
    Me.cmdByomei2.UseVisualStyleBackColor = True
    '
    'txtByomei2
    '
    Me.txtByomei2.BackColor = System.Drawing.Color.White
    Me.txtByomei2.ImeMode = System.Windows.Forms.ImeMode.[On]
    Me.txtByomei2.Location = New System.Drawing.Point(9, 70)
    Me.txtByomei2.Name = "txtByomei2"
    Me.txtByomei2.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.txtByomei2.OutBackColor = System.Drawing.Color.White
    Me.txtByomei2.Size = New System.Drawing.Size(311, 22)
    Me.txtByomei2.TabIndex = 11
    '
    'cmbByomei1
    '
    Me.cmbByomei1.BackColor = System.Drawing.Color.White
    Me.cmbByomei1.FormattingEnabled = True
    Me.cmbByomei1.Items.AddRange(New Object() {"先頭一致", "完全一致", "最後一致", "部分一致"})
    Me.cmbByomei1.Location = New System.Drawing.Point(369, 42)
    Me.cmbByomei1.Name = "cmbByomei1"
    Me.cmbByomei1.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbByomei1.OutBackColor = System.Drawing.Color.White
    Me.cmbByomei1.Size = New System.Drawing.Size(110, 23)
    Me.cmbByomei1.TabIndex = 7
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(366, 19)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(66, 16)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "条件"
    '
    'chkDay
    '
    Me.chkDay.AutoSize = True
    Me.chkDay.Location = New System.Drawing.Point(505, 18)
    Me.chkDay.Name = "chkDay"
    Me.chkDay.Size = New System.Drawing.Size(71, 19)
    Me.chkDay.TabIndex = 4
    Me.chkDay.Text = "開始日"
    Me.chkDay.UseVisualStyleBackColor = True
    '
    'txtEDay1
    '
    Me.txtEDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtEDay1.Location = New System.Drawing.Point(644, 44)
    Me.txtEDay1.Name = "txtEDay1"
    Me.txtEDay1.Size = New System.Drawing.Size(106, 22)
    Me.txtEDay1.TabIndex = 10
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(612, 47)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(26, 16)
    Me.Label3.TabIndex = 9
    Me.Label3.Text = "～"
    '
    'txtSDay1
    '
    Me.txtSDay1.Checked = False
    Me.txtSDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.txtSDay1.Location = New System.Drawing.Point(505, 44)
    Me.txtSDay1.Name = "txtSDay1"
    Me.txtSDay1.Size = New System.Drawing.Size(101, 22)
    Me.txtSDay1.TabIndex = 8
    '
    'cmdByomei1
    '
    Me.cmdByomei1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmdByomei1.Location = New System.Drawing.Point(326, 44)
    Me.cmdByomei1.Name = "cmdByomei1"
    Me.cmdByomei1.Size = New System.Drawing.Size(28, 21)
    Me.cmdByomei1.TabIndex = 6
    Me.cmdByomei1.Text = "．．"
    Me.cmdByomei1.UseVisualStyleBackColor = True
    '
    'txtByomei1
    '
    Me.txtByomei1.BackColor = System.Drawing.Color.White
    Me.txtByomei1.ImeMode = System.Windows.Forms.ImeMode.[On]
    Me.txtByomei1.Location = New System.Drawing.Point(9, 42)
    Me.txtByomei1.Name = "txtByomei1"
    Me.txtByomei1.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.txtByomei1.OutBackColor = System.Drawing.Color.White
    Me.txtByomei1.Size = New System.Drawing.Size(311, 22)
    Me.txtByomei1.TabIndex = 5
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(9, 19)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(66, 16)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "病名"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.dgvData)
    Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupBox3.Location = New System.Drawing.Point(3, 297)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(756, 371)
    Me.GroupBox3.TabIndex = 3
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
    Me.dgvData.Size = New System.Drawing.Size(750, 350)
    Me.dgvData.TabIndex = 0
    '
    'cmbSyubyo
    '
    Me.cmbSyubyo.BackColor = System.Drawing.Color.White
    Me.cmbSyubyo.FormattingEnabled = True
    Me.cmbSyubyo.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.cmbSyubyo.Items.AddRange(New Object() {"主病名のみ", "主病名以外"})
    Me.cmbSyubyo.Location = New System.Drawing.Point(211, 245)
    Me.cmbSyubyo.Name = "cmbSyubyo"
    Me.cmbSyubyo.OnBackColor = System.Drawing.Color.LemonChiffon
    Me.cmbSyubyo.OutBackColor = System.Drawing.Color.White
    Me.cmbSyubyo.Size = New System.Drawing.Size(94, 23)
    Me.cmbSyubyo.TabIndex = 50
    '
    'Label13
    '
    Me.Label13.Location = New System.Drawing.Point(157, 248)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(55, 16)
    Me.Label13.TabIndex = 49
    Me.Label13.Text = "主病名"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'frmMain
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(897, 708)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MainMenuStrip = Me.MenuStrip1
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.Name = "frmMain"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "ORCA 病名検索"
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.Panel3.ResumeLayout(False)
    Me.Panel3.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuToolORCA As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents cmdEnd As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtByomei1 As GarrolioTextBoxEx.GarrolioTextBoxEx
  Friend WithEvents cmdByomei1 As System.Windows.Forms.Button
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents txtSDay1 As System.Windows.Forms.DateTimePicker
  Friend WithEvents txtEDay1 As System.Windows.Forms.DateTimePicker
  Friend WithEvents chkDay As System.Windows.Forms.CheckBox
  Friend WithEvents cmbByomei5 As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents txtEDay5 As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents txtSDay5 As System.Windows.Forms.DateTimePicker
  Friend WithEvents cmdByomei5 As System.Windows.Forms.Button
  Friend WithEvents txtByomei5 As GarrolioTextBoxEx.GarrolioTextBoxEx
  Friend WithEvents cmbByomei4 As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents txtEDay4 As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents txtSDay4 As System.Windows.Forms.DateTimePicker
  Friend WithEvents cmdByomei4 As System.Windows.Forms.Button
  Friend WithEvents txtByomei4 As GarrolioTextBoxEx.GarrolioTextBoxEx
  Friend WithEvents cmbByomei3 As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents txtEDay3 As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents txtSDay3 As System.Windows.Forms.DateTimePicker
  Friend WithEvents cmdByomei3 As System.Windows.Forms.Button
  Friend WithEvents txtByomei3 As GarrolioTextBoxEx.GarrolioTextBoxEx
  Friend WithEvents cmbByomei2 As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents txtEDay2 As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents txtSDay2 As System.Windows.Forms.DateTimePicker
  Friend WithEvents cmdByomei2 As System.Windows.Forms.Button
  Friend WithEvents txtByomei2 As GarrolioTextBoxEx.GarrolioTextBoxEx
  Friend WithEvents cmbByomei1 As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents chkKyusei As System.Windows.Forms.CheckBox
  Friend WithEvents optOR As System.Windows.Forms.RadioButton
  Friend WithEvents optAND As System.Windows.Forms.RadioButton
  Friend WithEvents chkUtagai As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents dgvData As System.Windows.Forms.DataGridView
  Friend WithEvents cmdSearch As System.Windows.Forms.Button
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents cmdPrint As System.Windows.Forms.Button
  Friend WithEvents cmdOut As System.Windows.Forms.Button
  Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
  Friend WithEvents cmbGainyu As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents cmbKa As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents cmbICD10 As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents optSort3 As System.Windows.Forms.RadioButton
  Friend WithEvents optSort2 As System.Windows.Forms.RadioButton
  Friend WithEvents optSort1 As System.Windows.Forms.RadioButton
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents cmbNanbyo As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuHelpVerUp As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents txtICDEDay As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents txtICDSDay As System.Windows.Forms.DateTimePicker
  Friend WithEvents cmbSyubyo As GarrolioCombBoxEx.GarrolioComboBoxEx
  Friend WithEvents Label13 As System.Windows.Forms.Label

End Class
