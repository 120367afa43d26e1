<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PD_ChColor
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PD_ChColor))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnOpenChangeFile = New System.Windows.Forms.Button
        Me.dgFile = New System.Windows.Forms.DataGridView
        Me.dgiFileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiFilePath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiFunction = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dgiResult = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmiVisibleFilePath = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cboNewNumberMulti = New System.Windows.Forms.ComboBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgColor = New System.Windows.Forms.DataGridView
        Me.dgiNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiNewNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tabResult = New System.Windows.Forms.TabPage
        Me.btnOpenResultFile = New System.Windows.Forms.Button
        Me.dgResult = New System.Windows.Forms.DataGridView
        Me.dgiResultFileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiResultFilePath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiResultColor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ssMain = New System.Windows.Forms.StatusStrip
        Me.ssiMessage = New System.Windows.Forms.ToolStripStatusLabel
        Me.ssiProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsiFileOpen = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiSaveSetting = New System.Windows.Forms.ToolStripButton
        Me.tsiOpenSetting = New System.Windows.Forms.ToolStripButton
        Me.tsiHelp = New System.Windows.Forms.ToolStripButton
        Me.btnExecute = New System.Windows.Forms.Button
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog
        Me.chkTopMost = New System.Windows.Forms.CheckBox
        Me.ofdSetting = New System.Windows.Forms.OpenFileDialog
        Me.sfdSetting = New System.Windows.Forms.SaveFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFile.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabResult.SuspendLayout()
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssMain.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.tabResult)
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(486, 343)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnOpenChangeFile)
        Me.TabPage1.Controls.Add(Me.dgFile)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(478, 318)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ファイル"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnOpenChangeFile
        '
        Me.btnOpenChangeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenChangeFile.Location = New System.Drawing.Point(323, 293)
        Me.btnOpenChangeFile.Name = "btnOpenChangeFile"
        Me.btnOpenChangeFile.Size = New System.Drawing.Size(152, 22)
        Me.btnOpenChangeFile.TabIndex = 2
        Me.btnOpenChangeFile.Text = "選択中のファイルを開く"
        Me.btnOpenChangeFile.UseVisualStyleBackColor = True
        '
        'dgFile
        '
        Me.dgFile.AllowDrop = True
        Me.dgFile.AllowUserToAddRows = False
        Me.dgFile.AllowUserToDeleteRows = False
        Me.dgFile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgiFileName, Me.dgiFilePath, Me.dgiFunction, Me.dgiResult})
        Me.dgFile.ContextMenuStrip = Me.cmsFile
        Me.dgFile.Location = New System.Drawing.Point(3, 3)
        Me.dgFile.Name = "dgFile"
        Me.dgFile.RowHeadersWidth = 4
        Me.dgFile.RowTemplate.Height = 21
        Me.dgFile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFile.Size = New System.Drawing.Size(472, 287)
        Me.dgFile.TabIndex = 0
        '
        'dgiFileName
        '
        Me.dgiFileName.HeaderText = "ファイル名"
        Me.dgiFileName.Name = "dgiFileName"
        Me.dgiFileName.ReadOnly = True
        Me.dgiFileName.Width = 250
        '
        'dgiFilePath
        '
        Me.dgiFilePath.HeaderText = "ファイルパス"
        Me.dgiFilePath.Name = "dgiFilePath"
        Me.dgiFilePath.ReadOnly = True
        Me.dgiFilePath.Visible = False
        '
        'dgiFunction
        '
        Me.dgiFunction.HeaderText = "実行"
        Me.dgiFunction.Name = "dgiFunction"
        Me.dgiFunction.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgiFunction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgiFunction.ToolTipText = "チェックをつけたファイルのみ処理を行います"
        Me.dgiFunction.Width = 70
        '
        'dgiResult
        '
        Me.dgiResult.HeaderText = "結果"
        Me.dgiResult.Name = "dgiResult"
        Me.dgiResult.ReadOnly = True
        Me.dgiResult.Width = 70
        '
        'cmsFile
        '
        Me.cmsFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmiVisibleFilePath})
        Me.cmsFile.Name = "cmsFile"
        Me.cmsFile.Size = New System.Drawing.Size(124, 26)
        '
        'cmiVisibleFilePath
        '
        Me.cmiVisibleFilePath.CheckOnClick = True
        Me.cmiVisibleFilePath.Name = "cmiVisibleFilePath"
        Me.cmiVisibleFilePath.Size = New System.Drawing.Size(123, 22)
        Me.cmiVisibleFilePath.Text = "ファイルパス"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cboNewNumberMulti)
        Me.TabPage2.Controls.Add(Me.btnApply)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.dgColor)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(478, 318)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "変更内容"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cboNewNumberMulti
        '
        Me.cboNewNumberMulti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboNewNumberMulti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewNumberMulti.FormattingEnabled = True
        Me.cboNewNumberMulti.ItemHeight = 12
        Me.cboNewNumberMulti.Location = New System.Drawing.Point(75, 294)
        Me.cboNewNumberMulti.MaxDropDownItems = 25
        Me.cboNewNumberMulti.Name = "cboNewNumberMulti"
        Me.cboNewNumberMulti.Size = New System.Drawing.Size(77, 20)
        Me.cboNewNumberMulti.TabIndex = 4
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(160, 293)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(70, 22)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "適用"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 298)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "新規色番号:"
        '
        'dgColor
        '
        Me.dgColor.AllowDrop = True
        Me.dgColor.AllowUserToAddRows = False
        Me.dgColor.AllowUserToDeleteRows = False
        Me.dgColor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgColor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgColor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgColor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgiNumber, Me.dgiNewNumber})
        Me.dgColor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dgColor.Location = New System.Drawing.Point(3, 3)
        Me.dgColor.Name = "dgColor"
        Me.dgColor.RowHeadersWidth = 4
        Me.dgColor.RowTemplate.Height = 21
        Me.dgColor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgColor.Size = New System.Drawing.Size(472, 287)
        Me.dgColor.TabIndex = 0
        '
        'dgiNumber
        '
        Me.dgiNumber.HeaderText = "色番号"
        Me.dgiNumber.Name = "dgiNumber"
        Me.dgiNumber.ReadOnly = True
        '
        'dgiNewNumber
        '
        Me.dgiNewNumber.HeaderText = "新規色"
        Me.dgiNewNumber.Name = "dgiNewNumber"
        '
        'tabResult
        '
        Me.tabResult.Controls.Add(Me.btnOpenResultFile)
        Me.tabResult.Controls.Add(Me.dgResult)
        Me.tabResult.Location = New System.Drawing.Point(4, 21)
        Me.tabResult.Name = "tabResult"
        Me.tabResult.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResult.Size = New System.Drawing.Size(478, 318)
        Me.tabResult.TabIndex = 2
        Me.tabResult.Text = "結果"
        Me.tabResult.UseVisualStyleBackColor = True
        '
        'btnOpenResultFile
        '
        Me.btnOpenResultFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenResultFile.Location = New System.Drawing.Point(323, 293)
        Me.btnOpenResultFile.Name = "btnOpenResultFile"
        Me.btnOpenResultFile.Size = New System.Drawing.Size(152, 22)
        Me.btnOpenResultFile.TabIndex = 1
        Me.btnOpenResultFile.Text = "選択中のファイルを開く"
        Me.btnOpenResultFile.UseVisualStyleBackColor = True
        '
        'dgResult
        '
        Me.dgResult.AllowUserToAddRows = False
        Me.dgResult.AllowUserToDeleteRows = False
        Me.dgResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgiResultFileName, Me.dgiResultFilePath, Me.dgiResultColor, Me.dgiDescription})
        Me.dgResult.Location = New System.Drawing.Point(3, 3)
        Me.dgResult.MultiSelect = False
        Me.dgResult.Name = "dgResult"
        Me.dgResult.RowHeadersWidth = 4
        Me.dgResult.RowTemplate.Height = 21
        Me.dgResult.Size = New System.Drawing.Size(472, 287)
        Me.dgResult.TabIndex = 0
        '
        'dgiResultFileName
        '
        Me.dgiResultFileName.HeaderText = "ファイル名"
        Me.dgiResultFileName.Name = "dgiResultFileName"
        Me.dgiResultFileName.ReadOnly = True
        Me.dgiResultFileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgiResultFileName.Width = 150
        '
        'dgiResultFilePath
        '
        Me.dgiResultFilePath.HeaderText = "ファイルパス"
        Me.dgiResultFilePath.Name = "dgiResultFilePath"
        Me.dgiResultFilePath.ReadOnly = True
        Me.dgiResultFilePath.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgiResultFilePath.Visible = False
        '
        'dgiResultColor
        '
        Me.dgiResultColor.HeaderText = "色番号"
        Me.dgiResultColor.Name = "dgiResultColor"
        Me.dgiResultColor.ReadOnly = True
        Me.dgiResultColor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgiResultColor.Width = 50
        '
        'dgiDescription
        '
        Me.dgiDescription.HeaderText = "エラー内容"
        Me.dgiDescription.Name = "dgiDescription"
        Me.dgiDescription.ReadOnly = True
        Me.dgiDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgiDescription.Width = 240
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssiMessage, Me.ssiProgress})
        Me.ssMain.Location = New System.Drawing.Point(0, 401)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(490, 22)
        Me.ssMain.TabIndex = 1
        Me.ssMain.Text = "StatusStrip1"
        '
        'ssiMessage
        '
        Me.ssiMessage.Name = "ssiMessage"
        Me.ssiMessage.Size = New System.Drawing.Size(475, 17)
        Me.ssiMessage.Spring = True
        Me.ssiMessage.Text = "レディ"
        Me.ssiMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssiProgress
        '
        Me.ssiProgress.Name = "ssiProgress"
        Me.ssiProgress.Size = New System.Drawing.Size(100, 16)
        Me.ssiProgress.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiFileOpen, Me.ToolStripSeparator1, Me.tsiClear, Me.ToolStripSeparator2, Me.tsiSaveSetting, Me.tsiOpenSetting, Me.tsiHelp})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(490, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsiFileOpen
        '
        Me.tsiFileOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsiFileOpen.Image = CType(resources.GetObject("tsiFileOpen.Image"), System.Drawing.Image)
        Me.tsiFileOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiFileOpen.Name = "tsiFileOpen"
        Me.tsiFileOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsiFileOpen.Text = "ファイルを開く"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsiClear
        '
        Me.tsiClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsiClear.Image = CType(resources.GetObject("tsiClear.Image"), System.Drawing.Image)
        Me.tsiClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiClear.Name = "tsiClear"
        Me.tsiClear.Size = New System.Drawing.Size(23, 22)
        Me.tsiClear.Text = "ファイルリストのクリア"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsiSaveSetting
        '
        Me.tsiSaveSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsiSaveSetting.Image = CType(resources.GetObject("tsiSaveSetting.Image"), System.Drawing.Image)
        Me.tsiSaveSetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiSaveSetting.Name = "tsiSaveSetting"
        Me.tsiSaveSetting.Size = New System.Drawing.Size(23, 22)
        Me.tsiSaveSetting.Text = "設定ファイルの保存"
        '
        'tsiOpenSetting
        '
        Me.tsiOpenSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsiOpenSetting.Image = CType(resources.GetObject("tsiOpenSetting.Image"), System.Drawing.Image)
        Me.tsiOpenSetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiOpenSetting.Name = "tsiOpenSetting"
        Me.tsiOpenSetting.Size = New System.Drawing.Size(23, 22)
        Me.tsiOpenSetting.Text = "設定ファイルの読み込み"
        '
        'tsiHelp
        '
        Me.tsiHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsiHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsiHelp.Image = CType(resources.GetObject("tsiHelp.Image"), System.Drawing.Image)
        Me.tsiHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiHelp.Name = "tsiHelp"
        Me.tsiHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsiHelp.Text = "ヘルプ"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(398, 371)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(87, 26)
        Me.btnExecute.TabIndex = 3
        Me.btnExecute.Text = "実行"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'OFD1
        '
        Me.OFD1.Multiselect = True
        '
        'chkTopMost
        '
        Me.chkTopMost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkTopMost.AutoSize = True
        Me.chkTopMost.Location = New System.Drawing.Point(10, 377)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(102, 16)
        Me.chkTopMost.TabIndex = 4
        Me.chkTopMost.Text = "常に手前に表示"
        Me.chkTopMost.UseVisualStyleBackColor = True
        '
        'ofdSetting
        '
        Me.ofdSetting.Filter = "setファイル(*.set)|*.set"
        '
        'sfdSetting
        '
        Me.sfdSetting.FileName = "colorSet.set"
        Me.sfdSetting.Filter = "setファイル(*.set)|*.set"
        '
        'PD_ChColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 423)
        Me.Controls.Add(Me.chkTopMost)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.TabControl1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.PD_ChColor.My.MySettings.Default, "MainLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = Global.PD_ChColor.My.MySettings.Default.MainLocation
        Me.Name = "PD_ChColor"
        Me.Text = "色一括変更"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFile.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabResult.ResumeLayout(False)
        CType(Me.dgResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsiFileOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgFile As System.Windows.Forms.DataGridView
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents dgColor As System.Windows.Forms.DataGridView
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabResult As System.Windows.Forms.TabPage
    Friend WithEvents dgResult As System.Windows.Forms.DataGridView
    Friend WithEvents btnOpenResultFile As System.Windows.Forms.Button
    Friend WithEvents cmsFile As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmiVisibleFilePath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ssiMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssiProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cboNewNumberMulti As System.Windows.Forms.ComboBox
    Friend WithEvents dgiNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiNewNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiResultFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiResultFilePath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiResultColor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkTopMost As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiSaveSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsiOpenSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents ofdSetting As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdSetting As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tsiHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgiFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiFilePath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiFunction As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgiResult As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnOpenChangeFile As System.Windows.Forms.Button

End Class
