<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchData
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchData))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grpOperationSection = New System.Windows.Forms.GroupBox
        Me.radDelete = New hj_KumiaiMenu.clsMyToggleButton
        Me.radUpdate = New hj_KumiaiMenu.clsMyToggleButton
        Me.btnNew = New System.Windows.Forms.Button
        Me.grpSearchCondition = New System.Windows.Forms.GroupBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.cmbErrorDivision = New hj_KumiaiMenu.clsMyComboBox
        Me.lblErrorDivision = New System.Windows.Forms.Label
        Me.cmbAssuredDivision = New hj_KumiaiMenu.clsMyComboBox
        Me.lblAssuredDivision = New System.Windows.Forms.Label
        Me.grpPrint = New System.Windows.Forms.GroupBox
        Me.chkPrintInvestigationVoteList = New System.Windows.Forms.CheckBox
        Me.chkPrintErrorList = New System.Windows.Forms.CheckBox
        Me.chkPrintInvestigationVote = New System.Windows.Forms.CheckBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnReturn = New System.Windows.Forms.Button
        Me.btnBatchCorrection = New System.Windows.Forms.Button
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lblDataCount = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblKihon = New System.Windows.Forms.Label
        Me.prdHjDoc = New System.Drawing.Printing.PrintDocument
        Me.pdiHjDoc = New System.Windows.Forms.PrintDialog
        Me.totSearchData = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvDataList = New hj_KumiaiMenu.clsMyDataGridView
        Me.記号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.番号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.被保険者区分名 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.エラー区分名 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.更新日時 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.レコード番号 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.エラー区分コード = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.基本情報エラー = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpOperationSection.SuspendLayout()
        Me.grpSearchCondition.SuspendLayout()
        Me.grpPrint.SuspendLayout()
        CType(Me.dgvDataList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(511, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "調査票　データ検索"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpOperationSection
        '
        Me.grpOperationSection.Controls.Add(Me.radDelete)
        Me.grpOperationSection.Controls.Add(Me.radUpdate)
        Me.grpOperationSection.Controls.Add(Me.btnNew)
        Me.grpOperationSection.Location = New System.Drawing.Point(15, 44)
        Me.grpOperationSection.Name = "grpOperationSection"
        Me.grpOperationSection.Size = New System.Drawing.Size(480, 47)
        Me.grpOperationSection.TabIndex = 2
        Me.grpOperationSection.TabStop = False
        Me.grpOperationSection.Text = "作業区分"
        '
        'radDelete
        '
        Me.radDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.radDelete.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.radDelete.CheckedBackColor = System.Drawing.Color.MistyRose
        Me.radDelete.CheckedForeColor = System.Drawing.SystemColors.ControlText
        Me.radDelete.Location = New System.Drawing.Point(252, 15)
        Me.radDelete.Name = "radDelete"
        Me.radDelete.NormalBackColor = System.Drawing.SystemColors.Control
        Me.radDelete.NormalForeColor = System.Drawing.SystemColors.ControlText
        Me.radDelete.Size = New System.Drawing.Size(107, 25)
        Me.radDelete.TabIndex = 5
        Me.radDelete.Text = "削　除"
        Me.radDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.totSearchData.SetToolTip(Me.radDelete, "調査票の削除を行う場合は選択します")
        Me.radDelete.UseVisualStyleBackColor = True
        '
        'radUpdate
        '
        Me.radUpdate.Appearance = System.Windows.Forms.Appearance.Button
        Me.radUpdate.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.radUpdate.CheckedBackColor = System.Drawing.Color.PaleGreen
        Me.radUpdate.CheckedForeColor = System.Drawing.SystemColors.ControlText
        Me.radUpdate.Location = New System.Drawing.Point(129, 15)
        Me.radUpdate.Name = "radUpdate"
        Me.radUpdate.NormalBackColor = System.Drawing.SystemColors.Control
        Me.radUpdate.NormalForeColor = System.Drawing.SystemColors.ControlText
        Me.radUpdate.Size = New System.Drawing.Size(107, 25)
        Me.radUpdate.TabIndex = 4
        Me.radUpdate.Text = "変　更"
        Me.radUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.totSearchData.SetToolTip(Me.radUpdate, "調査票の修正を行う場合は選択します")
        Me.radUpdate.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnNew.Location = New System.Drawing.Point(6, 15)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(107, 25)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "新　規"
        Me.totSearchData.SetToolTip(Me.btnNew, "調査票を新規登録します")
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'grpSearchCondition
        '
        Me.grpSearchCondition.Controls.Add(Me.btnSearch)
        Me.grpSearchCondition.Controls.Add(Me.cmbErrorDivision)
        Me.grpSearchCondition.Controls.Add(Me.lblErrorDivision)
        Me.grpSearchCondition.Controls.Add(Me.cmbAssuredDivision)
        Me.grpSearchCondition.Controls.Add(Me.lblAssuredDivision)
        Me.grpSearchCondition.Location = New System.Drawing.Point(15, 97)
        Me.grpSearchCondition.Name = "grpSearchCondition"
        Me.grpSearchCondition.Size = New System.Drawing.Size(480, 47)
        Me.grpSearchCondition.TabIndex = 6
        Me.grpSearchCondition.TabStop = False
        Me.grpSearchCondition.Text = "検索条件"
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSearch.Location = New System.Drawing.Point(369, 16)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(107, 25)
        Me.btnSearch.TabIndex = 11
        Me.btnSearch.Text = "検　索"
        Me.totSearchData.SetToolTip(Me.btnSearch, "左記条件にて検索します")
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'cmbErrorDivision
        '
        Me.cmbErrorDivision.AllowEnterLeave = True
        Me.cmbErrorDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErrorDivision.FormattingEnabled = True
        Me.cmbErrorDivision.Location = New System.Drawing.Point(270, 18)
        Me.cmbErrorDivision.Name = "cmbErrorDivision"
        Me.cmbErrorDivision.Size = New System.Drawing.Size(87, 20)
        Me.cmbErrorDivision.TabIndex = 10
        Me.totSearchData.SetToolTip(Me.cmbErrorDivision, "エラー区分を選択します")
        '
        'lblErrorDivision
        '
        Me.lblErrorDivision.Location = New System.Drawing.Point(201, 22)
        Me.lblErrorDivision.Name = "lblErrorDivision"
        Me.lblErrorDivision.Size = New System.Drawing.Size(68, 20)
        Me.lblErrorDivision.TabIndex = 9
        Me.lblErrorDivision.Text = "エラー区分"
        '
        'cmbAssuredDivision
        '
        Me.cmbAssuredDivision.AllowEnterLeave = True
        Me.cmbAssuredDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAssuredDivision.FormattingEnabled = True
        Me.cmbAssuredDivision.Location = New System.Drawing.Point(109, 18)
        Me.cmbAssuredDivision.Name = "cmbAssuredDivision"
        Me.cmbAssuredDivision.Size = New System.Drawing.Size(87, 20)
        Me.cmbAssuredDivision.TabIndex = 8
        Me.totSearchData.SetToolTip(Me.cmbAssuredDivision, "被保険者等の区分を選択します")
        '
        'lblAssuredDivision
        '
        Me.lblAssuredDivision.Location = New System.Drawing.Point(4, 22)
        Me.lblAssuredDivision.Name = "lblAssuredDivision"
        Me.lblAssuredDivision.Size = New System.Drawing.Size(105, 20)
        Me.lblAssuredDivision.TabIndex = 7
        Me.lblAssuredDivision.Text = "被保険者等の区分"
        '
        'grpPrint
        '
        Me.grpPrint.Controls.Add(Me.chkPrintInvestigationVoteList)
        Me.grpPrint.Controls.Add(Me.chkPrintErrorList)
        Me.grpPrint.Controls.Add(Me.chkPrintInvestigationVote)
        Me.grpPrint.Controls.Add(Me.btnPrint)
        Me.grpPrint.Location = New System.Drawing.Point(15, 557)
        Me.grpPrint.Name = "grpPrint"
        Me.grpPrint.Size = New System.Drawing.Size(480, 47)
        Me.grpPrint.TabIndex = 16
        Me.grpPrint.TabStop = False
        '
        'chkPrintInvestigationVoteList
        '
        Me.chkPrintInvestigationVoteList.AutoSize = True
        Me.chkPrintInvestigationVoteList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPrintInvestigationVoteList.Location = New System.Drawing.Point(218, 19)
        Me.chkPrintInvestigationVoteList.Name = "chkPrintInvestigationVoteList"
        Me.chkPrintInvestigationVoteList.Size = New System.Drawing.Size(114, 17)
        Me.chkPrintInvestigationVoteList.TabIndex = 19
        Me.chkPrintInvestigationVoteList.Text = "調査票一覧印刷"
        Me.totSearchData.SetToolTip(Me.chkPrintInvestigationVoteList, "一覧の印刷を行う場合はチェックします")
        Me.chkPrintInvestigationVoteList.UseVisualStyleBackColor = True
        '
        'chkPrintErrorList
        '
        Me.chkPrintErrorList.AutoSize = True
        Me.chkPrintErrorList.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.chkPrintErrorList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPrintErrorList.Location = New System.Drawing.Point(94, 19)
        Me.chkPrintErrorList.Name = "chkPrintErrorList"
        Me.chkPrintErrorList.Size = New System.Drawing.Size(126, 17)
        Me.chkPrintErrorList.TabIndex = 18
        Me.chkPrintErrorList.Text = "エラーリスト印刷"
        Me.totSearchData.SetToolTip(Me.chkPrintErrorList, "エラーリストの印刷を行う場合はチェックします")
        Me.chkPrintErrorList.UseVisualStyleBackColor = True
        '
        'chkPrintInvestigationVote
        '
        Me.chkPrintInvestigationVote.AutoSize = True
        Me.chkPrintInvestigationVote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPrintInvestigationVote.Location = New System.Drawing.Point(6, 19)
        Me.chkPrintInvestigationVote.Name = "chkPrintInvestigationVote"
        Me.chkPrintInvestigationVote.Size = New System.Drawing.Size(90, 17)
        Me.chkPrintInvestigationVote.TabIndex = 17
        Me.chkPrintInvestigationVote.Text = "調査票印刷"
        Me.totSearchData.SetToolTip(Me.chkPrintInvestigationVote, "調査票の印刷を行う場合はチェックします")
        Me.chkPrintInvestigationVote.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.Location = New System.Drawing.Point(336, 14)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(140, 27)
        Me.btnPrint.TabIndex = 20
        Me.btnPrint.Text = "印　刷"
        Me.totSearchData.SetToolTip(Me.btnPrint, "選択された帳票を印刷します")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnReturn
        '
        Me.btnReturn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnReturn.Location = New System.Drawing.Point(351, 610)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(140, 27)
        Me.btnReturn.TabIndex = 22
        Me.btnReturn.Text = "戻　る"
        Me.totSearchData.SetToolTip(Me.btnReturn, "前画面に戻ります")
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'btnBatchCorrection
        '
        Me.btnBatchCorrection.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnBatchCorrection.Location = New System.Drawing.Point(195, 610)
        Me.btnBatchCorrection.Name = "btnBatchCorrection"
        Me.btnBatchCorrection.Size = New System.Drawing.Size(140, 27)
        Me.btnBatchCorrection.TabIndex = 21
        Me.btnBatchCorrection.Text = "不一致分一括修正"
        Me.totSearchData.SetToolTip(Me.btnBatchCorrection, "不一致分を一括修正します")
        Me.btnBatchCorrection.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.ForeColor = System.Drawing.Color.Blue
        Me.lblMessage.Location = New System.Drawing.Point(95, 538)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(400, 20)
        Me.lblMessage.TabIndex = 15
        Me.lblMessage.Text = "※青文字=都道府県・組合・支部コードが基本情報と一致していません"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataCount
        '
        Me.lblDataCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataCount.Location = New System.Drawing.Point(10, 538)
        Me.lblDataCount.Name = "lblDataCount"
        Me.lblDataCount.Size = New System.Drawing.Size(35, 20)
        Me.lblDataCount.TabIndex = 13
        Me.lblDataCount.Text = "9,999"
        Me.lblDataCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(45, 538)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "件"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKihon
        '
        Me.lblKihon.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblKihon.Location = New System.Drawing.Point(111, 23)
        Me.lblKihon.Name = "lblKihon"
        Me.lblKihon.Size = New System.Drawing.Size(384, 20)
        Me.lblKihon.TabIndex = 1
        Me.lblKihon.Text = "平成20年度 山田山田山田山田山田山田山田山 いいいいいいいいいい"
        Me.lblKihon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pdiHjDoc
        '
        Me.pdiHjDoc.UseEXDialog = True
        '
        'dgvDataList
        '
        Me.dgvDataList.AllowUserToAddRows = False
        Me.dgvDataList.AllowUserToDeleteRows = False
        Me.dgvDataList.AllowUserToResizeColumns = False
        Me.dgvDataList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDataList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDataList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDataList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.記号, Me.番号, Me.被保険者区分名, Me.エラー区分名, Me.更新日時, Me.レコード番号, Me.エラー区分コード, Me.基本情報エラー})
        Me.dgvDataList.EnterType = hj_KumiaiMenu.clsMyDataGridView.enmEnterType.Invalidity
        Me.dgvDataList.KeyPageUpDown = hj_KumiaiMenu.clsMyDataGridView.enmKeyPageUpDown.Invalidity
        Me.dgvDataList.KeyRightLeft = hj_KumiaiMenu.clsMyDataGridView.enmKeyRightLeft.Invalidity
        Me.dgvDataList.KeyUpDown = hj_KumiaiMenu.clsMyDataGridView.enmKeyUpDown.Invalidity
        Me.dgvDataList.Location = New System.Drawing.Point(15, 150)
        Me.dgvDataList.MultiSelect = False
        Me.dgvDataList.Name = "dgvDataList"
        Me.dgvDataList.ReadOnly = True
        Me.dgvDataList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDataList.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDataList.RowHeadersWidth = 30
        Me.dgvDataList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDataList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvDataList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.PaleGreen
        Me.dgvDataList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvDataList.RowTemplate.Height = 17
        Me.dgvDataList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDataList.Size = New System.Drawing.Size(480, 385)
        Me.dgvDataList.StandardTab = True
        Me.dgvDataList.TabIndex = 12
        '
        '記号
        '
        Me.記号.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.記号.DefaultCellStyle = DataGridViewCellStyle3
        Me.記号.FillWeight = 60.0!
        Me.記号.HeaderText = "記号"
        Me.記号.Name = "記号"
        Me.記号.ReadOnly = True
        Me.記号.Width = 60
        '
        '番号
        '
        Me.番号.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.番号.DefaultCellStyle = DataGridViewCellStyle4
        Me.番号.FillWeight = 60.0!
        Me.番号.HeaderText = "番号"
        Me.番号.Name = "番号"
        Me.番号.ReadOnly = True
        Me.番号.Width = 60
        '
        '被保険者区分名
        '
        Me.被保険者区分名.FillWeight = 95.0!
        Me.被保険者区分名.HeaderText = "被保険者区分"
        Me.被保険者区分名.Name = "被保険者区分名"
        Me.被保険者区分名.ReadOnly = True
        Me.被保険者区分名.Width = 95
        '
        'エラー区分名
        '
        DataGridViewCellStyle5.Format = "E2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.エラー区分名.DefaultCellStyle = DataGridViewCellStyle5
        Me.エラー区分名.FillWeight = 85.0!
        Me.エラー区分名.HeaderText = "エラー区分"
        Me.エラー区分名.Name = "エラー区分名"
        Me.エラー区分名.ReadOnly = True
        Me.エラー区分名.Width = 85
        '
        '更新日時
        '
        DataGridViewCellStyle6.Format = "G"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.更新日時.DefaultCellStyle = DataGridViewCellStyle6
        Me.更新日時.FillWeight = 130.0!
        Me.更新日時.HeaderText = "更新日時"
        Me.更新日時.Name = "更新日時"
        Me.更新日時.ReadOnly = True
        Me.更新日時.Width = 130
        '
        'レコード番号
        '
        Me.レコード番号.HeaderText = "レコード番号"
        Me.レコード番号.Name = "レコード番号"
        Me.レコード番号.ReadOnly = True
        Me.レコード番号.Visible = False
        '
        'エラー区分コード
        '
        Me.エラー区分コード.HeaderText = "エラー区分コード"
        Me.エラー区分コード.Name = "エラー区分コード"
        Me.エラー区分コード.ReadOnly = True
        Me.エラー区分コード.Visible = False
        '
        '基本情報エラー
        '
        Me.基本情報エラー.HeaderText = "基本情報エラー"
        Me.基本情報エラー.Name = "基本情報エラー"
        Me.基本情報エラー.ReadOnly = True
        Me.基本情報エラー.Visible = False
        '
        'frmSearchData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnReturn
        Me.ClientSize = New System.Drawing.Size(510, 639)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblKihon)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblDataCount)
        Me.Controls.Add(Me.btnBatchCorrection)
        Me.Controls.Add(Me.btnReturn)
        Me.Controls.Add(Me.grpPrint)
        Me.Controls.Add(Me.dgvDataList)
        Me.Controls.Add(Me.grpSearchCondition)
        Me.Controls.Add(Me.grpOperationSection)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpOperationSection.ResumeLayout(False)
        Me.grpSearchCondition.ResumeLayout(False)
        Me.grpPrint.ResumeLayout(False)
        Me.grpPrint.PerformLayout()
        CType(Me.dgvDataList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grpOperationSection As System.Windows.Forms.GroupBox
    Friend WithEvents grpSearchCondition As System.Windows.Forms.GroupBox
    Friend WithEvents lblAssuredDivision As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblErrorDivision As System.Windows.Forms.Label
    Friend WithEvents grpPrint As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkPrintInvestigationVoteList As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintErrorList As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintInvestigationVote As System.Windows.Forms.CheckBox
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnBatchCorrection As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents lblDataCount As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radDelete As hj_KumiaiMenu.clsMyToggleButton
    Friend WithEvents radUpdate As hj_KumiaiMenu.clsMyToggleButton
    Friend WithEvents lblKihon As System.Windows.Forms.Label
    Friend WithEvents cmbErrorDivision As hj_KumiaiMenu.clsMyComboBox
    Friend WithEvents cmbAssuredDivision As hj_KumiaiMenu.clsMyComboBox
    Friend WithEvents dgvDataList As hj_KumiaiMenu.clsMyDataGridView
    Friend WithEvents prdHjDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents pdiHjDoc As System.Windows.Forms.PrintDialog
    Friend WithEvents 記号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 番号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 被保険者区分名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents エラー区分名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 更新日時 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents レコード番号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents エラー区分コード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 基本情報エラー As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totSearchData As System.Windows.Forms.ToolTip
End Class
