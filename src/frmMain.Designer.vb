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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolORCA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdOut = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbSCode = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbSGName = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbSDName = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.txtSCode = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbYakko = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSGName = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbSSyubetu = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSDName = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.cmbSIppan = New WakoCombBoxEx.WakoComboBoxEx
        Me.Label9 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(815, 26)
        Me.MenuStrip1.TabIndex = 1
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
        Me.mnuToolORCA.Size = New System.Drawing.Size(152, 22)
        Me.mnuToolORCA.Text = "ORCA設定(&O)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem1, Me.mnuHelpAbout})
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
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 195.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(815, 618)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdOut)
        Me.Panel2.Controls.Add(Me.cmdPrint)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(698, 198)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(114, 417)
        Me.Panel2.TabIndex = 4
        '
        'cmdOut
        '
        Me.cmdOut.Location = New System.Drawing.Point(6, 87)
        Me.cmdOut.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.Size = New System.Drawing.Size(103, 41)
        Me.cmdOut.TabIndex = 3
        Me.cmdOut.Text = "CSV出力(&O)"
        Me.cmdOut.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(4, 4)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(103, 41)
        Me.cmdPrint.TabIndex = 2
        Me.cmdPrint.Text = "発行(&P)"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbSIppan)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbSCode)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbSGName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbSDName)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.txtSCode)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbYakko)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtSGName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbSSyubetu)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSDName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(687, 187)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'cmbSCode
        '
        Me.cmbSCode.BackColor = System.Drawing.Color.White
        Me.cmbSCode.FormattingEnabled = True
        Me.cmbSCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSCode.Items.AddRange(New Object() {"完全一致", "先頭一致", "最後一致", "部分一致"})
        Me.cmbSCode.Location = New System.Drawing.Point(367, 121)
        Me.cmbSCode.Name = "cmbSCode"
        Me.cmbSCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSCode.OutBackColor = System.Drawing.Color.White
        Me.cmbSCode.Size = New System.Drawing.Size(167, 23)
        Me.cmbSCode.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(314, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 23)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "条件"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSGName
        '
        Me.cmbSGName.BackColor = System.Drawing.Color.White
        Me.cmbSGName.FormattingEnabled = True
        Me.cmbSGName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSGName.Items.AddRange(New Object() {"完全一致", "先頭一致", "最後一致", "部分一致"})
        Me.cmbSGName.Location = New System.Drawing.Point(513, 85)
        Me.cmbSGName.Name = "cmbSGName"
        Me.cmbSGName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSGName.OutBackColor = System.Drawing.Color.White
        Me.cmbSGName.Size = New System.Drawing.Size(167, 23)
        Me.cmbSGName.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(412, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 23)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "条件"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSDName
        '
        Me.cmbSDName.BackColor = System.Drawing.Color.White
        Me.cmbSDName.FormattingEnabled = True
        Me.cmbSDName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSDName.Items.AddRange(New Object() {"完全一致", "先頭一致", "最後一致", "部分一致"})
        Me.cmbSDName.Location = New System.Drawing.Point(513, 50)
        Me.cmbSDName.Name = "cmbSDName"
        Me.cmbSDName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSDName.OutBackColor = System.Drawing.Color.White
        Me.cmbSDName.Size = New System.Drawing.Size(167, 23)
        Me.cmbSDName.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(426, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 26)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "条件"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(577, 130)
        Me.cmdSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(103, 41)
        Me.cmdSearch.TabIndex = 16
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'txtSCode
        '
        Me.txtSCode.BackColor = System.Drawing.Color.White
        Me.txtSCode.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSCode.Location = New System.Drawing.Point(116, 121)
        Me.txtSCode.Name = "txtSCode"
        Me.txtSCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode.OutBackColor = System.Drawing.Color.White
        Me.txtSCode.Size = New System.Drawing.Size(169, 22)
        Me.txtSCode.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 22)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "入力コード"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbYakko
        '
        Me.cmbYakko.BackColor = System.Drawing.Color.White
        Me.cmbYakko.FormattingEnabled = True
        Me.cmbYakko.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbYakko.Location = New System.Drawing.Point(435, 16)
        Me.cmbYakko.Name = "cmbYakko"
        Me.cmbYakko.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbYakko.OutBackColor = System.Drawing.Color.White
        Me.cmbYakko.Size = New System.Drawing.Size(245, 23)
        Me.cmbYakko.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(336, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 22)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "薬効"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSGName
        '
        Me.txtSGName.BackColor = System.Drawing.Color.White
        Me.txtSGName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSGName.Location = New System.Drawing.Point(116, 87)
        Me.txtSGName.Name = "txtSGName"
        Me.txtSGName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSGName.OutBackColor = System.Drawing.Color.White
        Me.txtSGName.Size = New System.Drawing.Size(290, 22)
        Me.txtSGName.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 22)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "一般名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbSSyubetu
        '
        Me.cmbSSyubetu.BackColor = System.Drawing.Color.White
        Me.cmbSSyubetu.FormattingEnabled = True
        Me.cmbSSyubetu.Items.AddRange(New Object() {"内服薬", "外用薬", "注射薬", "歯科用薬剤", "歯科特定薬剤"})
        Me.cmbSSyubetu.Location = New System.Drawing.Point(116, 16)
        Me.cmbSSyubetu.Name = "cmbSSyubetu"
        Me.cmbSSyubetu.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSSyubetu.OutBackColor = System.Drawing.Color.White
        Me.cmbSSyubetu.Size = New System.Drawing.Size(131, 23)
        Me.cmbSSyubetu.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "種別"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSDName
        '
        Me.txtSDName.BackColor = System.Drawing.Color.White
        Me.txtSDName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtSDName.Location = New System.Drawing.Point(116, 50)
        Me.txtSDName.Name = "txtSDName"
        Me.txtSDName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSDName.OutBackColor = System.Drawing.Color.White
        Me.txtSDName.Size = New System.Drawing.Size(290, 22)
        Me.txtSDName.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 22)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "医薬品名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.XlsReportCtrl1)
        Me.Panel1.Controls.Add(Me.cmdEnd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(698, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(114, 189)
        Me.Panel1.TabIndex = 2
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.def
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(33, 63)
        Me.XlsReportCtrl1.Margin = New System.Windows.Forms.Padding(4)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(48, 40)
        Me.XlsReportCtrl1.TabIndex = 7
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(7, 4)
        Me.cmdEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(103, 41)
        Me.cmdEnd.TabIndex = 2
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvData)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(689, 417)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検索結果"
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
        Me.dgvData.Size = New System.Drawing.Size(683, 396)
        Me.dgvData.TabIndex = 0
        '
        'cmbSIppan
        '
        Me.cmbSIppan.BackColor = System.Drawing.Color.White
        Me.cmbSIppan.FormattingEnabled = True
        Me.cmbSIppan.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSIppan.Items.AddRange(New Object() {"1 -一般名を記載する", "2 -処方名称を記載する", "3 -処方名称（一般名）を記載"})
        Me.cmbSIppan.Location = New System.Drawing.Point(116, 156)
        Me.cmbSIppan.Name = "cmbSIppan"
        Me.cmbSIppan.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSIppan.OutBackColor = System.Drawing.Color.White
        Me.cmbSIppan.Size = New System.Drawing.Size(245, 23)
        Me.cmbSIppan.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 23)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "一般名記載"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 644)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ORCA 院内薬品検索 リスト"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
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
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmbYakko As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSGName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSSyubetu As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSDName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtSCode As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdOut As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents cmbSGName As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbSDName As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbSCode As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
    Friend WithEvents cmbSIppan As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
