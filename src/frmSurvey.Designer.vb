Partial Class frmSurvey
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSurvey))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.txtNowUpdate = New System.Windows.Forms.TextBox
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.lblUpdateTitle = New System.Windows.Forms.Label
        Me.txtNowLodge = New System.Windows.Forms.TextBox
        Me.txtNowAssoc = New System.Windows.Forms.TextBox
        Me.txtNowPrefectureNumber = New System.Windows.Forms.TextBox
        Me.lblLodge = New System.Windows.Forms.Label
        Me.lblAssoc = New System.Windows.Forms.Label
        Me.lblPrefecture = New System.Windows.Forms.Label
        Me.lblSubTitle_3 = New System.Windows.Forms.Label
        Me.lblSubTitle_2 = New System.Windows.Forms.Label
        Me.btnReturn = New System.Windows.Forms.Button
        Me.btnErrCheck = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnFreshStart = New System.Windows.Forms.Button
        Me.btnPushBack = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.grpError = New System.Windows.Forms.GroupBox
        Me.dgvErrorList = New System.Windows.Forms.DataGridView
        Me.colMark = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colErrorNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colErrorMsg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colErrorType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colErrorCount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colErrorTarget = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtErrorDetail = New hj_KumiaiMenu.clsMyTextBox
        Me.txtErrorMsg = New hj_KumiaiMenu.clsMyTextBox
        Me.lblError_3 = New System.Windows.Forms.Label
        Me.btnError = New System.Windows.Forms.Button
        Me.lblErrorItemCount = New System.Windows.Forms.Label
        Me.lblError_2 = New System.Windows.Forms.Label
        Me.lblErrorCount = New System.Windows.Forms.Label
        Me.lblError_1 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblSubTitle_1 = New System.Windows.Forms.Label
        Me.grpSub = New System.Windows.Forms.GroupBox
        Me.pnlSub = New System.Windows.Forms.Panel
        Me.cmbPart = New hj_KumiaiMenu.clsMyComboBox
        Me.lblPart = New System.Windows.Forms.Label
        Me.lblStandardBonus = New System.Windows.Forms.Label
        Me.lblStandardRewardMonthly = New System.Windows.Forms.Label
        Me.txtStandardRewardMonthly = New hj_KumiaiMenu.clsMyTextBox
        Me.txtStandardBonus = New hj_KumiaiMenu.clsMyTextBox
        Me.lblBirthDate_Age = New System.Windows.Forms.Label
        Me.lblBirthDate_Year = New System.Windows.Forms.Label
        Me.lblBirthDate_Month = New System.Windows.Forms.Label
        Me.lblQualifyingAge = New System.Windows.Forms.Label
        Me.txtBirthDate_Month = New hj_KumiaiMenu.clsMyTextBox
        Me.txtBirthDate_Year = New hj_KumiaiMenu.clsMyTextBox
        Me.lblInsuranceCard_Code = New System.Windows.Forms.Label
        Me.lblInsuranceCard_Number = New System.Windows.Forms.Label
        Me.lblBusinessAssuredCount = New System.Windows.Forms.Label
        Me.lblBusinessNumber = New System.Windows.Forms.Label
        Me.lblSeceder = New System.Windows.Forms.Label
        Me.lblSubscriber = New System.Windows.Forms.Label
        Me.lblStandardIncomeApplication = New System.Windows.Forms.Label
        Me.lblCareInsurance = New System.Windows.Forms.Label
        Me.lblAssuredDivision = New System.Windows.Forms.Label
        Me.lblBirthDate = New System.Windows.Forms.Label
        Me.lblSex = New System.Windows.Forms.Label
        Me.lblPrefectureNo = New System.Windows.Forms.Label
        Me.lblApplicationDivision = New System.Windows.Forms.Label
        Me.txtBusinessAssuredCount = New hj_KumiaiMenu.clsMyTextBox
        Me.cmbSeceder = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbSubscriber = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbStandardIncomeApplication = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbCareInsuranceException = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbCareInsurance = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbQualifyingAge = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbAssuredDivision = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbBirthDate_Era = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbSex = New hj_KumiaiMenu.clsMyComboBox
        Me.lblAssured = New System.Windows.Forms.Label
        Me.lblBusinessInstitution = New System.Windows.Forms.Label
        Me.cmbPrefectureNo = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbBusinessNumber = New hj_KumiaiMenu.clsMyComboBox
        Me.cmbApplicationDivision = New hj_KumiaiMenu.clsMyComboBox
        Me.txtInsuranceCard_Number = New hj_KumiaiMenu.clsMyTextBox
        Me.txtInsuranceCard_Code = New hj_KumiaiMenu.clsMyTextBox
        Me.lblInsuranceCard = New System.Windows.Forms.Label
        Me.dgvDependentList = New hj_KumiaiMenu.clsMyDataGridView
        Me.Delete = New System.Windows.Forms.DataGridViewButtonColumn
        Me.ナンバー = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.性別 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.生年月_元号 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.生年月_年 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.生年月_年_ラベル = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.生年月_月 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.生年月_月_ラベル = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.生年月 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.続柄 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.扶養開始時期 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.介護保険 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.介護保険_適用除外 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.編集情報 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDependent = New System.Windows.Forms.Label
        Me.lblDependentCareInsurance = New System.Windows.Forms.Label
        Me.lblDependentCommencingTime = New System.Windows.Forms.Label
        Me.lblDependentRelationship = New System.Windows.Forms.Label
        Me.lblDependentBirthDate = New System.Windows.Forms.Label
        Me.lblDependentSex = New System.Windows.Forms.Label
        Me.lblDependentTitle = New System.Windows.Forms.Label
        Me.lblBaseInfo = New System.Windows.Forms.Label
        Me.lblOperation = New System.Windows.Forms.Label
        Me.totSurver = New System.Windows.Forms.ToolTip(Me.components)
        Me.prdDialog = New System.Windows.Forms.PrintDialog
        Me.pdcSurvey = New System.Drawing.Printing.PrintDocument
        Me.grpMain.SuspendLayout()
        Me.grpError.SuspendLayout()
        CType(Me.dgvErrorList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSub.SuspendLayout()
        Me.pnlSub.SuspendLayout()
        CType(Me.dgvDependentList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1014, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "調    査    票"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMain
        '
        Me.grpMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.grpMain.Controls.Add(Me.btnDelete)
        Me.grpMain.Controls.Add(Me.txtNowUpdate)
        Me.grpMain.Controls.Add(Me.lblUpdate)
        Me.grpMain.Controls.Add(Me.lblUpdateTitle)
        Me.grpMain.Controls.Add(Me.txtNowLodge)
        Me.grpMain.Controls.Add(Me.txtNowAssoc)
        Me.grpMain.Controls.Add(Me.txtNowPrefectureNumber)
        Me.grpMain.Controls.Add(Me.lblLodge)
        Me.grpMain.Controls.Add(Me.lblAssoc)
        Me.grpMain.Controls.Add(Me.lblPrefecture)
        Me.grpMain.Controls.Add(Me.lblSubTitle_3)
        Me.grpMain.Controls.Add(Me.lblSubTitle_2)
        Me.grpMain.Controls.Add(Me.btnReturn)
        Me.grpMain.Controls.Add(Me.btnErrCheck)
        Me.grpMain.Controls.Add(Me.btnOK)
        Me.grpMain.Controls.Add(Me.btnFreshStart)
        Me.grpMain.Controls.Add(Me.btnPushBack)
        Me.grpMain.Controls.Add(Me.btnPrint)
        Me.grpMain.Controls.Add(Me.grpError)
        Me.grpMain.Controls.Add(Me.lblStatus)
        Me.grpMain.Controls.Add(Me.lblSubTitle_1)
        Me.grpMain.Controls.Add(Me.grpSub)
        Me.grpMain.Location = New System.Drawing.Point(0, 39)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(1014, 605)
        Me.grpMain.TabIndex = 3
        Me.grpMain.TabStop = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.MistyRose
        Me.btnDelete.Location = New System.Drawing.Point(574, 571)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(140, 27)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "削　除"
        Me.totSurver.SetToolTip(Me.btnDelete, "データを削除します。")
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'txtNowUpdate
        '
        Me.txtNowUpdate.Location = New System.Drawing.Point(236, 576)
        Me.txtNowUpdate.Name = "txtNowUpdate"
        Me.txtNowUpdate.Size = New System.Drawing.Size(104, 19)
        Me.txtNowUpdate.TabIndex = 17
        Me.txtNowUpdate.Visible = False
        '
        'lblUpdate
        '
        Me.lblUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblUpdate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUpdate.Location = New System.Drawing.Point(941, 31)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(72, 21)
        Me.lblUpdate.TabIndex = 8
        Me.lblUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUpdateTitle
        '
        Me.lblUpdateTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblUpdateTitle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblUpdateTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUpdateTitle.Location = New System.Drawing.Point(888, 31)
        Me.lblUpdateTitle.Name = "lblUpdateTitle"
        Me.lblUpdateTitle.Size = New System.Drawing.Size(56, 21)
        Me.lblUpdateTitle.TabIndex = 7
        Me.lblUpdateTitle.Text = "更新日："
        Me.lblUpdateTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNowLodge
        '
        Me.txtNowLodge.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNowLodge.Location = New System.Drawing.Point(189, 576)
        Me.txtNowLodge.Name = "txtNowLodge"
        Me.txtNowLodge.Size = New System.Drawing.Size(41, 20)
        Me.txtNowLodge.TabIndex = 16
        Me.txtNowLodge.Visible = False
        '
        'txtNowAssoc
        '
        Me.txtNowAssoc.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNowAssoc.Location = New System.Drawing.Point(142, 576)
        Me.txtNowAssoc.Name = "txtNowAssoc"
        Me.txtNowAssoc.Size = New System.Drawing.Size(41, 20)
        Me.txtNowAssoc.TabIndex = 15
        Me.txtNowAssoc.Visible = False
        '
        'txtNowPrefectureNumber
        '
        Me.txtNowPrefectureNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNowPrefectureNumber.Location = New System.Drawing.Point(95, 576)
        Me.txtNowPrefectureNumber.Name = "txtNowPrefectureNumber"
        Me.txtNowPrefectureNumber.Size = New System.Drawing.Size(41, 20)
        Me.txtNowPrefectureNumber.TabIndex = 14
        Me.txtNowPrefectureNumber.Visible = False
        '
        'lblLodge
        '
        Me.lblLodge.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblLodge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLodge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblLodge.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLodge.Location = New System.Drawing.Point(439, 32)
        Me.lblLodge.Name = "lblLodge"
        Me.lblLodge.Size = New System.Drawing.Size(350, 20)
        Me.lblLodge.TabIndex = 5
        Me.lblLodge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAssoc
        '
        Me.lblAssoc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblAssoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAssoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAssoc.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssoc.Location = New System.Drawing.Point(90, 32)
        Me.lblAssoc.Name = "lblAssoc"
        Me.lblAssoc.Size = New System.Drawing.Size(350, 20)
        Me.lblAssoc.TabIndex = 4
        Me.lblAssoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrefecture
        '
        Me.lblPrefecture.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblPrefecture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrefecture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPrefecture.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrefecture.Location = New System.Drawing.Point(6, 32)
        Me.lblPrefecture.Name = "lblPrefecture"
        Me.lblPrefecture.Size = New System.Drawing.Size(85, 20)
        Me.lblPrefecture.TabIndex = 3
        Me.lblPrefecture.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubTitle_3
        '
        Me.lblSubTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSubTitle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubTitle_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSubTitle_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle_3.Location = New System.Drawing.Point(439, 13)
        Me.lblSubTitle_3.Name = "lblSubTitle_3"
        Me.lblSubTitle_3.Size = New System.Drawing.Size(350, 20)
        Me.lblSubTitle_3.TabIndex = 2
        Me.lblSubTitle_3.Text = "支　　　部"
        Me.lblSubTitle_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubTitle_2
        '
        Me.lblSubTitle_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSubTitle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubTitle_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSubTitle_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle_2.Location = New System.Drawing.Point(90, 13)
        Me.lblSubTitle_2.Name = "lblSubTitle_2"
        Me.lblSubTitle_2.Size = New System.Drawing.Size(350, 20)
        Me.lblSubTitle_2.TabIndex = 1
        Me.lblSubTitle_2.Text = "組　　　合"
        Me.lblSubTitle_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnReturn
        '
        Me.btnReturn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnReturn.Location = New System.Drawing.Point(868, 571)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(140, 27)
        Me.btnReturn.TabIndex = 21
        Me.btnReturn.Text = "戻　る"
        Me.totSurver.SetToolTip(Me.btnReturn, "前画面に戻ります")
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'btnErrCheck
        '
        Me.btnErrCheck.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnErrCheck.Location = New System.Drawing.Point(423, 571)
        Me.btnErrCheck.Name = "btnErrCheck"
        Me.btnErrCheck.Size = New System.Drawing.Size(140, 27)
        Me.btnErrCheck.TabIndex = 18
        Me.btnErrCheck.Text = "★エラーチェック★"
        Me.totSurver.SetToolTip(Me.btnErrCheck, "エラーチェックを行います")
        Me.btnErrCheck.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightCyan
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(574, 571)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(140, 27)
        Me.btnOK.TabIndex = 19
        Me.btnOK.Text = "登　録"
        Me.totSurver.SetToolTip(Me.btnOK, "データを登録します")
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnFreshStart
        '
        Me.btnFreshStart.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnFreshStart.Image = My.Resources.Resources.rarrow
        Me.btnFreshStart.Location = New System.Drawing.Point(62, 571)
        Me.btnFreshStart.Name = "btnFreshStart"
        Me.btnFreshStart.Size = New System.Drawing.Size(27, 27)
        Me.btnFreshStart.TabIndex = 13
        Me.totSurver.SetToolTip(Me.btnFreshStart, "やり直し")
        Me.btnFreshStart.UseVisualStyleBackColor = True
        '
        'btnPushBack
        '
        Me.btnPushBack.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPushBack.Image = My.Resources.Resources.larrow
        Me.btnPushBack.Location = New System.Drawing.Point(34, 571)
        Me.btnPushBack.Name = "btnPushBack"
        Me.btnPushBack.Size = New System.Drawing.Size(27, 27)
        Me.btnPushBack.TabIndex = 12
        Me.totSurver.SetToolTip(Me.btnPushBack, "元に戻す")
        Me.btnPushBack.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.Image = My.Resources.Resources.print
        Me.btnPrint.Location = New System.Drawing.Point(6, 571)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(27, 27)
        Me.btnPrint.TabIndex = 11
        Me.totSurver.SetToolTip(Me.btnPrint, "調査票を印刷します")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'grpError
        '
        Me.grpError.Controls.Add(Me.dgvErrorList)
        Me.grpError.Controls.Add(Me.txtErrorDetail)
        Me.grpError.Controls.Add(Me.txtErrorMsg)
        Me.grpError.Controls.Add(Me.lblError_3)
        Me.grpError.Controls.Add(Me.btnError)
        Me.grpError.Controls.Add(Me.lblErrorItemCount)
        Me.grpError.Controls.Add(Me.lblError_2)
        Me.grpError.Controls.Add(Me.lblErrorCount)
        Me.grpError.Controls.Add(Me.lblError_1)
        Me.grpError.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpError.Location = New System.Drawing.Point(715, 56)
        Me.grpError.Name = "grpError"
        Me.grpError.Size = New System.Drawing.Size(293, 510)
        Me.grpError.TabIndex = 10
        Me.grpError.TabStop = False
        Me.grpError.Text = "エラーリスト"
        '
        'dgvErrorList
        '
        Me.dgvErrorList.AllowUserToAddRows = False
        Me.dgvErrorList.AllowUserToDeleteRows = False
        Me.dgvErrorList.AllowUserToResizeColumns = False
        Me.dgvErrorList.AllowUserToResizeRows = False
        Me.dgvErrorList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvErrorList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMark, Me.colErrorNo, Me.colErrorMsg, Me.colErrorType, Me.colErrorCount, Me.colErrorTarget})
        Me.dgvErrorList.Location = New System.Drawing.Point(8, 38)
        Me.dgvErrorList.MultiSelect = False
        Me.dgvErrorList.Name = "dgvErrorList"
        Me.dgvErrorList.ReadOnly = True
        Me.dgvErrorList.RowHeadersVisible = False
        Me.dgvErrorList.RowTemplate.Height = 17
        Me.dgvErrorList.RowTemplate.ReadOnly = True
        Me.dgvErrorList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvErrorList.Size = New System.Drawing.Size(276, 243)
        Me.dgvErrorList.StandardTab = True
        Me.dgvErrorList.TabIndex = 5
        Me.dgvErrorList.TabStop = False
        '
        'colMark
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Red
        Me.colMark.DefaultCellStyle = DataGridViewCellStyle2
        Me.colMark.FillWeight = 15.0!
        Me.colMark.Frozen = True
        Me.colMark.HeaderText = ""
        Me.colMark.Name = "colMark"
        Me.colMark.ReadOnly = True
        Me.colMark.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark.Width = 15
        '
        'colErrorNo
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.colErrorNo.DefaultCellStyle = DataGridViewCellStyle5
        Me.colErrorNo.FillWeight = 75.0!
        Me.colErrorNo.Frozen = True
        Me.colErrorNo.HeaderText = "エラー番号"
        Me.colErrorNo.Name = "colErrorNo"
        Me.colErrorNo.ReadOnly = True
        Me.colErrorNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colErrorNo.Width = 75
        '
        'colErrorMsg
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.colErrorMsg.DefaultCellStyle = DataGridViewCellStyle6
        Me.colErrorMsg.FillWeight = 165.0!
        Me.colErrorMsg.Frozen = True
        Me.colErrorMsg.HeaderText = "審査・処理の内容"
        Me.colErrorMsg.Name = "colErrorMsg"
        Me.colErrorMsg.ReadOnly = True
        Me.colErrorMsg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colErrorMsg.Width = 165
        '
        'colErrorType
        '
        Me.colErrorType.HeaderText = "type"
        Me.colErrorType.Name = "colErrorType"
        Me.colErrorType.ReadOnly = True
        Me.colErrorType.Visible = False
        '
        'colErrorCount
        '
        Me.colErrorCount.HeaderText = "count"
        Me.colErrorCount.Name = "colErrorCount"
        Me.colErrorCount.ReadOnly = True
        Me.colErrorCount.Visible = False
        '
        'colErrorTarget
        '
        Me.colErrorTarget.HeaderText = "target"
        Me.colErrorTarget.Name = "colErrorTarget"
        Me.colErrorTarget.ReadOnly = True
        Me.colErrorTarget.Visible = False
        '
        'txtErrorDetail
        '
        Me.txtErrorDetail.AllowEnterLeave = False
        Me.txtErrorDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtErrorDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtErrorDetail.EnableFalseClearText = False
        Me.txtErrorDetail.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtErrorDetail.Format = "#0"
        Me.txtErrorDetail.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.NoFormat
        Me.txtErrorDetail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtErrorDetail.Location = New System.Drawing.Point(8, 337)
        Me.txtErrorDetail.MaxVal = 0
        Me.txtErrorDetail.MaxValFlag = False
        Me.txtErrorDetail.MinVal = 0
        Me.txtErrorDetail.MinValFlag = False
        Me.txtErrorDetail.Multiline = True
        Me.txtErrorDetail.Name = "txtErrorDetail"
        Me.txtErrorDetail.ReadOnly = True
        Me.txtErrorDetail.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtErrorDetail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrorDetail.Size = New System.Drawing.Size(276, 162)
        Me.txtErrorDetail.TabIndex = 8
        Me.txtErrorDetail.TabStop = False
        '
        'txtErrorMsg
        '
        Me.txtErrorMsg.AllowEnterLeave = False
        Me.txtErrorMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtErrorMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtErrorMsg.EnableFalseClearText = False
        Me.txtErrorMsg.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtErrorMsg.Format = "#0"
        Me.txtErrorMsg.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.NoFormat
        Me.txtErrorMsg.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtErrorMsg.Location = New System.Drawing.Point(8, 299)
        Me.txtErrorMsg.MaxVal = 0
        Me.txtErrorMsg.MaxValFlag = False
        Me.txtErrorMsg.MinVal = 0
        Me.txtErrorMsg.MinValFlag = False
        Me.txtErrorMsg.Multiline = True
        Me.txtErrorMsg.Name = "txtErrorMsg"
        Me.txtErrorMsg.ReadOnly = True
        Me.txtErrorMsg.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtErrorMsg.Size = New System.Drawing.Size(276, 39)
        Me.txtErrorMsg.TabIndex = 7
        Me.txtErrorMsg.TabStop = False
        '
        'lblError_3
        '
        Me.lblError_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblError_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblError_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblError_3.Location = New System.Drawing.Point(6, 276)
        Me.lblError_3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblError_3.Name = "lblError_3"
        Me.lblError_3.Size = New System.Drawing.Size(80, 20)
        Me.lblError_3.TabIndex = 6
        Me.lblError_3.Text = "エラー内容"
        Me.lblError_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnError
        '
        Me.btnError.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnError.Location = New System.Drawing.Point(224, 11)
        Me.btnError.Name = "btnError"
        Me.btnError.Size = New System.Drawing.Size(62, 24)
        Me.btnError.TabIndex = 4
        Me.btnError.TabStop = False
        Me.btnError.Text = "全部選択"
        Me.totSurver.SetToolTip(Me.btnError, "エラーリストを全部選択します")
        Me.btnError.UseVisualStyleBackColor = True
        '
        'lblErrorItemCount
        '
        Me.lblErrorItemCount.BackColor = System.Drawing.Color.White
        Me.lblErrorItemCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErrorItemCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrorItemCount.Location = New System.Drawing.Point(176, 15)
        Me.lblErrorItemCount.Margin = New System.Windows.Forms.Padding(0)
        Me.lblErrorItemCount.Name = "lblErrorItemCount"
        Me.lblErrorItemCount.Size = New System.Drawing.Size(45, 20)
        Me.lblErrorItemCount.TabIndex = 3
        Me.lblErrorItemCount.Text = "0"
        Me.lblErrorItemCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblError_2
        '
        Me.lblError_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblError_2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblError_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblError_2.Location = New System.Drawing.Point(102, 15)
        Me.lblError_2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblError_2.Name = "lblError_2"
        Me.lblError_2.Size = New System.Drawing.Size(80, 20)
        Me.lblError_2.TabIndex = 2
        Me.lblError_2.Text = "エラー項目："
        Me.lblError_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblErrorCount
        '
        Me.lblErrorCount.BackColor = System.Drawing.Color.White
        Me.lblErrorCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErrorCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrorCount.Location = New System.Drawing.Point(56, 15)
        Me.lblErrorCount.Margin = New System.Windows.Forms.Padding(0)
        Me.lblErrorCount.Name = "lblErrorCount"
        Me.lblErrorCount.Size = New System.Drawing.Size(45, 20)
        Me.lblErrorCount.TabIndex = 1
        Me.lblErrorCount.Text = "0"
        Me.lblErrorCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblError_1
        '
        Me.lblError_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblError_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblError_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblError_1.Location = New System.Drawing.Point(6, 15)
        Me.lblError_1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblError_1.Name = "lblError_1"
        Me.lblError_1.Size = New System.Drawing.Size(55, 20)
        Me.lblError_1.TabIndex = 0
        Me.lblError_1.Text = "エラー："
        Me.lblError_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.White
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblStatus.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(890, 6)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(123, 20)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "正常"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubTitle_1
        '
        Me.lblSubTitle_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSubTitle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubTitle_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSubTitle_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle_1.Location = New System.Drawing.Point(6, 13)
        Me.lblSubTitle_1.Name = "lblSubTitle_1"
        Me.lblSubTitle_1.Size = New System.Drawing.Size(85, 20)
        Me.lblSubTitle_1.TabIndex = 0
        Me.lblSubTitle_1.Text = "都道府県"
        Me.lblSubTitle_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpSub
        '
        Me.grpSub.Controls.Add(Me.pnlSub)
        Me.grpSub.Controls.Add(Me.dgvDependentList)
        Me.grpSub.Controls.Add(Me.lblDependent)
        Me.grpSub.Controls.Add(Me.lblDependentCareInsurance)
        Me.grpSub.Controls.Add(Me.lblDependentCommencingTime)
        Me.grpSub.Controls.Add(Me.lblDependentRelationship)
        Me.grpSub.Controls.Add(Me.lblDependentBirthDate)
        Me.grpSub.Controls.Add(Me.lblDependentSex)
        Me.grpSub.Controls.Add(Me.lblDependentTitle)
        Me.grpSub.Location = New System.Drawing.Point(6, 56)
        Me.grpSub.Margin = New System.Windows.Forms.Padding(0)
        Me.grpSub.Name = "grpSub"
        Me.grpSub.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSub.Size = New System.Drawing.Size(706, 510)
        Me.grpSub.TabIndex = 9
        Me.grpSub.TabStop = False
        '
        'pnlSub
        '
        Me.pnlSub.Controls.Add(Me.cmbPart)
        Me.pnlSub.Controls.Add(Me.lblPart)
        Me.pnlSub.Controls.Add(Me.lblStandardBonus)
        Me.pnlSub.Controls.Add(Me.lblStandardRewardMonthly)
        Me.pnlSub.Controls.Add(Me.txtStandardRewardMonthly)
        Me.pnlSub.Controls.Add(Me.txtStandardBonus)
        Me.pnlSub.Controls.Add(Me.lblBirthDate_Age)
        Me.pnlSub.Controls.Add(Me.lblBirthDate_Year)
        Me.pnlSub.Controls.Add(Me.lblBirthDate_Month)
        Me.pnlSub.Controls.Add(Me.lblQualifyingAge)
        Me.pnlSub.Controls.Add(Me.txtBirthDate_Month)
        Me.pnlSub.Controls.Add(Me.txtBirthDate_Year)
        Me.pnlSub.Controls.Add(Me.lblInsuranceCard_Code)
        Me.pnlSub.Controls.Add(Me.lblInsuranceCard_Number)
        Me.pnlSub.Controls.Add(Me.lblBusinessAssuredCount)
        Me.pnlSub.Controls.Add(Me.lblBusinessNumber)
        Me.pnlSub.Controls.Add(Me.lblSeceder)
        Me.pnlSub.Controls.Add(Me.lblSubscriber)
        Me.pnlSub.Controls.Add(Me.lblStandardIncomeApplication)
        Me.pnlSub.Controls.Add(Me.lblCareInsurance)
        Me.pnlSub.Controls.Add(Me.lblAssuredDivision)
        Me.pnlSub.Controls.Add(Me.lblBirthDate)
        Me.pnlSub.Controls.Add(Me.lblSex)
        Me.pnlSub.Controls.Add(Me.lblPrefectureNo)
        Me.pnlSub.Controls.Add(Me.lblApplicationDivision)
        Me.pnlSub.Controls.Add(Me.txtBusinessAssuredCount)
        Me.pnlSub.Controls.Add(Me.cmbSeceder)
        Me.pnlSub.Controls.Add(Me.cmbSubscriber)
        Me.pnlSub.Controls.Add(Me.cmbStandardIncomeApplication)
        Me.pnlSub.Controls.Add(Me.cmbCareInsuranceException)
        Me.pnlSub.Controls.Add(Me.cmbCareInsurance)
        Me.pnlSub.Controls.Add(Me.cmbQualifyingAge)
        Me.pnlSub.Controls.Add(Me.cmbAssuredDivision)
        Me.pnlSub.Controls.Add(Me.cmbBirthDate_Era)
        Me.pnlSub.Controls.Add(Me.cmbSex)
        Me.pnlSub.Controls.Add(Me.lblAssured)
        Me.pnlSub.Controls.Add(Me.lblBusinessInstitution)
        Me.pnlSub.Controls.Add(Me.cmbPrefectureNo)
        Me.pnlSub.Controls.Add(Me.cmbBusinessNumber)
        Me.pnlSub.Controls.Add(Me.cmbApplicationDivision)
        Me.pnlSub.Controls.Add(Me.txtInsuranceCard_Number)
        Me.pnlSub.Controls.Add(Me.txtInsuranceCard_Code)
        Me.pnlSub.Controls.Add(Me.lblInsuranceCard)
        Me.pnlSub.Location = New System.Drawing.Point(1, 15)
        Me.pnlSub.Name = "pnlSub"
        Me.pnlSub.Size = New System.Drawing.Size(700, 251)
        Me.pnlSub.TabIndex = 0
        '
        'cmbPart
        '
        Me.cmbPart.AllowEnterLeave = True
        Me.cmbPart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPart.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPart.FormattingEnabled = True
        Me.cmbPart.Location = New System.Drawing.Point(458, 128)
        Me.cmbPart.Name = "cmbPart"
        Me.cmbPart.Size = New System.Drawing.Size(164, 20)
        Me.cmbPart.TabIndex = 27
        Me.cmbPart.Tag = "B18"
        '
        'lblPart
        '
        Me.lblPart.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPart.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPart.Location = New System.Drawing.Point(336, 128)
        Me.lblPart.Name = "lblPart"
        Me.lblPart.Size = New System.Drawing.Size(123, 20)
        Me.lblPart.TabIndex = 26
        Me.lblPart.Text = "短時間労働者"
        Me.lblPart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStandardBonus
        '
        Me.lblStandardBonus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblStandardBonus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStandardBonus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblStandardBonus.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStandardBonus.Location = New System.Drawing.Point(336, 166)
        Me.lblStandardBonus.Name = "lblStandardBonus"
        Me.lblStandardBonus.Size = New System.Drawing.Size(123, 20)
        Me.lblStandardBonus.TabIndex = 32
        Me.lblStandardBonus.Text = "標準賞与額(千円)"
        Me.lblStandardBonus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStandardRewardMonthly
        '
        Me.lblStandardRewardMonthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblStandardRewardMonthly.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStandardRewardMonthly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblStandardRewardMonthly.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStandardRewardMonthly.Location = New System.Drawing.Point(55, 166)
        Me.lblStandardRewardMonthly.Name = "lblStandardRewardMonthly"
        Me.lblStandardRewardMonthly.Size = New System.Drawing.Size(115, 20)
        Me.lblStandardRewardMonthly.TabIndex = 30
        Me.lblStandardRewardMonthly.Text = "標準報酬月額(千円)"
        Me.lblStandardRewardMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStandardRewardMonthly
        '
        Me.txtStandardRewardMonthly.AllowEnterLeave = True
        Me.txtStandardRewardMonthly.EnableFalseClearText = False
        Me.txtStandardRewardMonthly.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtStandardRewardMonthly.Format = "#,##0"
        Me.txtStandardRewardMonthly.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtStandardRewardMonthly.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtStandardRewardMonthly.Location = New System.Drawing.Point(169, 166)
        Me.txtStandardRewardMonthly.MaxLength = 4
        Me.txtStandardRewardMonthly.MaxVal = 10000.0R
        Me.txtStandardRewardMonthly.MaxValFlag = True
        Me.txtStandardRewardMonthly.MinVal = 0
        Me.txtStandardRewardMonthly.MinValFlag = True
        Me.txtStandardRewardMonthly.Name = "txtStandardRewardMonthly"
        Me.txtStandardRewardMonthly.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtStandardRewardMonthly.Size = New System.Drawing.Size(168, 20)
        Me.txtStandardRewardMonthly.TabIndex = 31
        Me.txtStandardRewardMonthly.Tag = "B11"
        Me.txtStandardRewardMonthly.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStandardBonus
        '
        Me.txtStandardBonus.AllowEnterLeave = True
        Me.txtStandardBonus.EnableFalseClearText = False
        Me.txtStandardBonus.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtStandardBonus.Format = "#,##0"
        Me.txtStandardBonus.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtStandardBonus.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtStandardBonus.Location = New System.Drawing.Point(458, 166)
        Me.txtStandardBonus.MaxLength = 5
        Me.txtStandardBonus.MaxVal = 100000.0R
        Me.txtStandardBonus.MaxValFlag = True
        Me.txtStandardBonus.MinVal = 0
        Me.txtStandardBonus.MinValFlag = True
        Me.txtStandardBonus.Name = "txtStandardBonus"
        Me.txtStandardBonus.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtStandardBonus.Size = New System.Drawing.Size(164, 20)
        Me.txtStandardBonus.TabIndex = 33
        Me.txtStandardBonus.Tag = "B12"
        Me.txtStandardBonus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBirthDate_Age
        '
        Me.lblBirthDate_Age.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblBirthDate_Age.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBirthDate_Age.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBirthDate_Age.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBirthDate_Age.Location = New System.Drawing.Point(405, 109)
        Me.lblBirthDate_Age.Name = "lblBirthDate_Age"
        Me.lblBirthDate_Age.Size = New System.Drawing.Size(54, 20)
        Me.lblBirthDate_Age.TabIndex = 23
        Me.lblBirthDate_Age.Text = "(  0歳)"
        Me.lblBirthDate_Age.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBirthDate_Year
        '
        Me.lblBirthDate_Year.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBirthDate_Year.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBirthDate_Year.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBirthDate_Year.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBirthDate_Year.Location = New System.Drawing.Point(301, 109)
        Me.lblBirthDate_Year.Name = "lblBirthDate_Year"
        Me.lblBirthDate_Year.Size = New System.Drawing.Size(36, 20)
        Me.lblBirthDate_Year.TabIndex = 20
        Me.lblBirthDate_Year.Text = "年"
        Me.lblBirthDate_Year.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBirthDate_Month
        '
        Me.lblBirthDate_Month.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBirthDate_Month.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBirthDate_Month.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBirthDate_Month.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBirthDate_Month.Location = New System.Drawing.Point(370, 109)
        Me.lblBirthDate_Month.Name = "lblBirthDate_Month"
        Me.lblBirthDate_Month.Size = New System.Drawing.Size(36, 20)
        Me.lblBirthDate_Month.TabIndex = 22
        Me.lblBirthDate_Month.Text = "月"
        Me.lblBirthDate_Month.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQualifyingAge
        '
        Me.lblQualifyingAge.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblQualifyingAge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQualifyingAge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblQualifyingAge.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblQualifyingAge.Location = New System.Drawing.Point(55, 147)
        Me.lblQualifyingAge.Name = "lblQualifyingAge"
        Me.lblQualifyingAge.Size = New System.Drawing.Size(115, 20)
        Me.lblQualifyingAge.TabIndex = 28
        Me.lblQualifyingAge.Text = "資格取得時期"
        Me.lblQualifyingAge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBirthDate_Month
        '
        Me.txtBirthDate_Month.AllowEnterLeave = True
        Me.txtBirthDate_Month.EnableFalseClearText = False
        Me.txtBirthDate_Month.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBirthDate_Month.Format = "#0"
        Me.txtBirthDate_Month.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtBirthDate_Month.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBirthDate_Month.Location = New System.Drawing.Point(336, 109)
        Me.txtBirthDate_Month.MaxLength = 2
        Me.txtBirthDate_Month.MaxVal = 13.0R
        Me.txtBirthDate_Month.MaxValFlag = True
        Me.txtBirthDate_Month.MinVal = 0
        Me.txtBirthDate_Month.MinValFlag = False
        Me.txtBirthDate_Month.Name = "txtBirthDate_Month"
        Me.txtBirthDate_Month.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtBirthDate_Month.Size = New System.Drawing.Size(35, 20)
        Me.txtBirthDate_Month.TabIndex = 21
        Me.txtBirthDate_Month.Tag = "B08"
        Me.txtBirthDate_Month.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBirthDate_Year
        '
        Me.txtBirthDate_Year.AllowEnterLeave = True
        Me.txtBirthDate_Year.EnableFalseClearText = False
        Me.txtBirthDate_Year.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBirthDate_Year.Format = "#0"
        Me.txtBirthDate_Year.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtBirthDate_Year.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBirthDate_Year.Location = New System.Drawing.Point(267, 109)
        Me.txtBirthDate_Year.MaxLength = 2
        Me.txtBirthDate_Year.MaxVal = 0
        Me.txtBirthDate_Year.MaxValFlag = False
        Me.txtBirthDate_Year.MinVal = 0
        Me.txtBirthDate_Year.MinValFlag = False
        Me.txtBirthDate_Year.Name = "txtBirthDate_Year"
        Me.txtBirthDate_Year.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtBirthDate_Year.Size = New System.Drawing.Size(35, 20)
        Me.txtBirthDate_Year.TabIndex = 19
        Me.txtBirthDate_Year.Tag = "B07"
        Me.txtBirthDate_Year.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblInsuranceCard_Code
        '
        Me.lblInsuranceCard_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblInsuranceCard_Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInsuranceCard_Code.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInsuranceCard_Code.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInsuranceCard_Code.Location = New System.Drawing.Point(169, 9)
        Me.lblInsuranceCard_Code.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInsuranceCard_Code.Name = "lblInsuranceCard_Code"
        Me.lblInsuranceCard_Code.Size = New System.Drawing.Size(35, 20)
        Me.lblInsuranceCard_Code.TabIndex = 1
        Me.lblInsuranceCard_Code.Text = "記号"
        Me.lblInsuranceCard_Code.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInsuranceCard_Number
        '
        Me.lblInsuranceCard_Number.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblInsuranceCard_Number.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInsuranceCard_Number.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInsuranceCard_Number.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInsuranceCard_Number.Location = New System.Drawing.Point(278, 9)
        Me.lblInsuranceCard_Number.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInsuranceCard_Number.Name = "lblInsuranceCard_Number"
        Me.lblInsuranceCard_Number.Size = New System.Drawing.Size(35, 20)
        Me.lblInsuranceCard_Number.TabIndex = 3
        Me.lblInsuranceCard_Number.Text = "番号"
        Me.lblInsuranceCard_Number.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBusinessAssuredCount
        '
        Me.lblBusinessAssuredCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBusinessAssuredCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBusinessAssuredCount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBusinessAssuredCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBusinessAssuredCount.Location = New System.Drawing.Point(458, 71)
        Me.lblBusinessAssuredCount.Name = "lblBusinessAssuredCount"
        Me.lblBusinessAssuredCount.Size = New System.Drawing.Size(146, 20)
        Me.lblBusinessAssuredCount.TabIndex = 12
        Me.lblBusinessAssuredCount.Text = "事業所の被保険者数(人)"
        Me.lblBusinessAssuredCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBusinessNumber
        '
        Me.lblBusinessNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBusinessNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBusinessNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBusinessNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBusinessNumber.Location = New System.Drawing.Point(267, 71)
        Me.lblBusinessNumber.Name = "lblBusinessNumber"
        Me.lblBusinessNumber.Size = New System.Drawing.Size(70, 20)
        Me.lblBusinessNumber.TabIndex = 10
        Me.lblBusinessNumber.Text = "業態番号"
        Me.lblBusinessNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSeceder
        '
        Me.lblSeceder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSeceder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeceder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSeceder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeceder.Location = New System.Drawing.Point(336, 223)
        Me.lblSeceder.Name = "lblSeceder"
        Me.lblSeceder.Size = New System.Drawing.Size(123, 20)
        Me.lblSeceder.TabIndex = 41
        Me.lblSeceder.Text = "脱退後の制度"
        Me.lblSeceder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubscriber
        '
        Me.lblSubscriber.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSubscriber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubscriber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSubscriber.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubscriber.Location = New System.Drawing.Point(55, 223)
        Me.lblSubscriber.Name = "lblSubscriber"
        Me.lblSubscriber.Size = New System.Drawing.Size(115, 20)
        Me.lblSubscriber.TabIndex = 39
        Me.lblSubscriber.Text = "加入前の制度"
        Me.lblSubscriber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStandardIncomeApplication
        '
        Me.lblStandardIncomeApplication.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblStandardIncomeApplication.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStandardIncomeApplication.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblStandardIncomeApplication.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStandardIncomeApplication.Location = New System.Drawing.Point(55, 204)
        Me.lblStandardIncomeApplication.Name = "lblStandardIncomeApplication"
        Me.lblStandardIncomeApplication.Size = New System.Drawing.Size(115, 20)
        Me.lblStandardIncomeApplication.TabIndex = 37
        Me.lblStandardIncomeApplication.Text = "基準収入額適用申請"
        Me.lblStandardIncomeApplication.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCareInsurance
        '
        Me.lblCareInsurance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCareInsurance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCareInsurance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCareInsurance.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCareInsurance.Location = New System.Drawing.Point(55, 185)
        Me.lblCareInsurance.Name = "lblCareInsurance"
        Me.lblCareInsurance.Size = New System.Drawing.Size(115, 20)
        Me.lblCareInsurance.TabIndex = 34
        Me.lblCareInsurance.Text = "介護保険"
        Me.lblCareInsurance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAssuredDivision
        '
        Me.lblAssuredDivision.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAssuredDivision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAssuredDivision.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAssuredDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssuredDivision.Location = New System.Drawing.Point(55, 128)
        Me.lblAssuredDivision.Name = "lblAssuredDivision"
        Me.lblAssuredDivision.Size = New System.Drawing.Size(115, 20)
        Me.lblAssuredDivision.TabIndex = 24
        Me.lblAssuredDivision.Text = "被保険者等の区分"
        Me.lblAssuredDivision.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBirthDate
        '
        Me.lblBirthDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBirthDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBirthDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBirthDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBirthDate.Location = New System.Drawing.Point(55, 109)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Size = New System.Drawing.Size(115, 20)
        Me.lblBirthDate.TabIndex = 17
        Me.lblBirthDate.Text = "生年月日"
        Me.lblBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSex
        '
        Me.lblSex.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSex.Location = New System.Drawing.Point(55, 90)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(115, 20)
        Me.lblSex.TabIndex = 15
        Me.lblSex.Text = "性別"
        Me.lblSex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrefectureNo
        '
        Me.lblPrefectureNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPrefectureNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrefectureNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPrefectureNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrefectureNo.Location = New System.Drawing.Point(55, 71)
        Me.lblPrefectureNo.Name = "lblPrefectureNo"
        Me.lblPrefectureNo.Size = New System.Drawing.Size(115, 20)
        Me.lblPrefectureNo.TabIndex = 8
        Me.lblPrefectureNo.Text = "都道府県番号"
        Me.lblPrefectureNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblApplicationDivision
        '
        Me.lblApplicationDivision.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblApplicationDivision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblApplicationDivision.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblApplicationDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblApplicationDivision.Location = New System.Drawing.Point(6, 52)
        Me.lblApplicationDivision.Name = "lblApplicationDivision"
        Me.lblApplicationDivision.Size = New System.Drawing.Size(164, 20)
        Me.lblApplicationDivision.TabIndex = 5
        Me.lblApplicationDivision.Text = "適用区分"
        Me.lblApplicationDivision.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBusinessAssuredCount
        '
        Me.txtBusinessAssuredCount.AllowEnterLeave = True
        Me.txtBusinessAssuredCount.EnableFalseClearText = False
        Me.txtBusinessAssuredCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBusinessAssuredCount.Format = "#,##0"
        Me.txtBusinessAssuredCount.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtBusinessAssuredCount.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBusinessAssuredCount.Location = New System.Drawing.Point(603, 71)
        Me.txtBusinessAssuredCount.MaxLength = 6
        Me.txtBusinessAssuredCount.MaxVal = 1000000.0R
        Me.txtBusinessAssuredCount.MaxValFlag = True
        Me.txtBusinessAssuredCount.MinVal = 0
        Me.txtBusinessAssuredCount.MinValFlag = True
        Me.txtBusinessAssuredCount.Name = "txtBusinessAssuredCount"
        Me.txtBusinessAssuredCount.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtBusinessAssuredCount.Size = New System.Drawing.Size(95, 20)
        Me.txtBusinessAssuredCount.TabIndex = 13
        Me.txtBusinessAssuredCount.Tag = "B04"
        Me.txtBusinessAssuredCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbSeceder
        '
        Me.cmbSeceder.AllowEnterLeave = True
        Me.cmbSeceder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeceder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSeceder.FormattingEnabled = True
        Me.cmbSeceder.Location = New System.Drawing.Point(458, 223)
        Me.cmbSeceder.Name = "cmbSeceder"
        Me.cmbSeceder.Size = New System.Drawing.Size(164, 20)
        Me.cmbSeceder.TabIndex = 42
        Me.cmbSeceder.Tag = "B17"
        '
        'cmbSubscriber
        '
        Me.cmbSubscriber.AllowEnterLeave = True
        Me.cmbSubscriber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubscriber.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSubscriber.FormattingEnabled = True
        Me.cmbSubscriber.Location = New System.Drawing.Point(169, 223)
        Me.cmbSubscriber.Name = "cmbSubscriber"
        Me.cmbSubscriber.Size = New System.Drawing.Size(168, 20)
        Me.cmbSubscriber.TabIndex = 40
        Me.cmbSubscriber.Tag = "B16"
        '
        'cmbStandardIncomeApplication
        '
        Me.cmbStandardIncomeApplication.AllowEnterLeave = True
        Me.cmbStandardIncomeApplication.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStandardIncomeApplication.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbStandardIncomeApplication.FormattingEnabled = True
        Me.cmbStandardIncomeApplication.Location = New System.Drawing.Point(169, 204)
        Me.cmbStandardIncomeApplication.Name = "cmbStandardIncomeApplication"
        Me.cmbStandardIncomeApplication.Size = New System.Drawing.Size(168, 20)
        Me.cmbStandardIncomeApplication.TabIndex = 38
        Me.cmbStandardIncomeApplication.Tag = "B15"
        '
        'cmbCareInsuranceException
        '
        Me.cmbCareInsuranceException.AllowEnterLeave = True
        Me.cmbCareInsuranceException.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCareInsuranceException.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbCareInsuranceException.FormattingEnabled = True
        Me.cmbCareInsuranceException.Location = New System.Drawing.Point(267, 185)
        Me.cmbCareInsuranceException.Name = "cmbCareInsuranceException"
        Me.cmbCareInsuranceException.Size = New System.Drawing.Size(192, 20)
        Me.cmbCareInsuranceException.TabIndex = 36
        Me.cmbCareInsuranceException.Tag = "B14"
        '
        'cmbCareInsurance
        '
        Me.cmbCareInsurance.AllowEnterLeave = True
        Me.cmbCareInsurance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCareInsurance.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbCareInsurance.FormattingEnabled = True
        Me.cmbCareInsurance.Location = New System.Drawing.Point(169, 185)
        Me.cmbCareInsurance.Name = "cmbCareInsurance"
        Me.cmbCareInsurance.Size = New System.Drawing.Size(99, 20)
        Me.cmbCareInsurance.TabIndex = 35
        Me.cmbCareInsurance.Tag = "B13"
        '
        'cmbQualifyingAge
        '
        Me.cmbQualifyingAge.AllowEnterLeave = True
        Me.cmbQualifyingAge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQualifyingAge.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbQualifyingAge.FormattingEnabled = True
        Me.cmbQualifyingAge.Location = New System.Drawing.Point(169, 147)
        Me.cmbQualifyingAge.Name = "cmbQualifyingAge"
        Me.cmbQualifyingAge.Size = New System.Drawing.Size(168, 20)
        Me.cmbQualifyingAge.TabIndex = 29
        Me.cmbQualifyingAge.Tag = "B10"
        '
        'cmbAssuredDivision
        '
        Me.cmbAssuredDivision.AllowEnterLeave = True
        Me.cmbAssuredDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAssuredDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbAssuredDivision.FormattingEnabled = True
        Me.cmbAssuredDivision.Location = New System.Drawing.Point(169, 128)
        Me.cmbAssuredDivision.Name = "cmbAssuredDivision"
        Me.cmbAssuredDivision.Size = New System.Drawing.Size(168, 20)
        Me.cmbAssuredDivision.TabIndex = 25
        Me.cmbAssuredDivision.Tag = "B09"
        '
        'cmbBirthDate_Era
        '
        Me.cmbBirthDate_Era.AllowEnterLeave = True
        Me.cmbBirthDate_Era.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBirthDate_Era.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBirthDate_Era.FormattingEnabled = True
        Me.cmbBirthDate_Era.Location = New System.Drawing.Point(169, 109)
        Me.cmbBirthDate_Era.Name = "cmbBirthDate_Era"
        Me.cmbBirthDate_Era.Size = New System.Drawing.Size(99, 20)
        Me.cmbBirthDate_Era.TabIndex = 18
        Me.cmbBirthDate_Era.Tag = "B06"
        '
        'cmbSex
        '
        Me.cmbSex.AllowEnterLeave = True
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.Location = New System.Drawing.Point(169, 90)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(99, 20)
        Me.cmbSex.TabIndex = 16
        Me.cmbSex.Tag = "B05"
        '
        'lblAssured
        '
        Me.lblAssured.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAssured.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAssured.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAssured.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssured.Location = New System.Drawing.Point(6, 90)
        Me.lblAssured.Name = "lblAssured"
        Me.lblAssured.Size = New System.Drawing.Size(50, 153)
        Me.lblAssured.TabIndex = 14
        Me.lblAssured.Text = "被" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "険" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "者"
        Me.lblAssured.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBusinessInstitution
        '
        Me.lblBusinessInstitution.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBusinessInstitution.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBusinessInstitution.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBusinessInstitution.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBusinessInstitution.Location = New System.Drawing.Point(6, 71)
        Me.lblBusinessInstitution.Name = "lblBusinessInstitution"
        Me.lblBusinessInstitution.Size = New System.Drawing.Size(50, 20)
        Me.lblBusinessInstitution.TabIndex = 7
        Me.lblBusinessInstitution.Text = "事業所"
        Me.lblBusinessInstitution.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbPrefectureNo
        '
        Me.cmbPrefectureNo.AllowEnterLeave = True
        Me.cmbPrefectureNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbPrefectureNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPrefectureNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrefectureNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPrefectureNo.FormattingEnabled = True
        Me.cmbPrefectureNo.Location = New System.Drawing.Point(169, 71)
        Me.cmbPrefectureNo.Name = "cmbPrefectureNo"
        Me.cmbPrefectureNo.Size = New System.Drawing.Size(99, 20)
        Me.cmbPrefectureNo.TabIndex = 9
        Me.cmbPrefectureNo.Tag = "B02"
        '
        'cmbBusinessNumber
        '
        Me.cmbBusinessNumber.AllowEnterLeave = True
        Me.cmbBusinessNumber.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbBusinessNumber.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbBusinessNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBusinessNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBusinessNumber.DropDownWidth = 260
        Me.cmbBusinessNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBusinessNumber.FormattingEnabled = True
        Me.cmbBusinessNumber.Location = New System.Drawing.Point(337, 71)
        Me.cmbBusinessNumber.Name = "cmbBusinessNumber"
        Me.cmbBusinessNumber.Size = New System.Drawing.Size(122, 20)
        Me.cmbBusinessNumber.TabIndex = 11
        Me.cmbBusinessNumber.Tag = "B03"
        '
        'cmbApplicationDivision
        '
        Me.cmbApplicationDivision.AllowEnterLeave = True
        Me.cmbApplicationDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbApplicationDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbApplicationDivision.FormattingEnabled = True
        Me.cmbApplicationDivision.Location = New System.Drawing.Point(169, 52)
        Me.cmbApplicationDivision.Name = "cmbApplicationDivision"
        Me.cmbApplicationDivision.Size = New System.Drawing.Size(99, 20)
        Me.cmbApplicationDivision.TabIndex = 6
        Me.cmbApplicationDivision.Tag = "B01"
        '
        'txtInsuranceCard_Number
        '
        Me.txtInsuranceCard_Number.AllowEnterLeave = True
        Me.txtInsuranceCard_Number.EnableFalseClearText = False
        Me.txtInsuranceCard_Number.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInsuranceCard_Number.Format = ""
        Me.txtInsuranceCard_Number.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtInsuranceCard_Number.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtInsuranceCard_Number.Location = New System.Drawing.Point(311, 9)
        Me.txtInsuranceCard_Number.MaxLength = 7
        Me.txtInsuranceCard_Number.MaxVal = 0
        Me.txtInsuranceCard_Number.MaxValFlag = False
        Me.txtInsuranceCard_Number.MinVal = 0
        Me.txtInsuranceCard_Number.MinValFlag = False
        Me.txtInsuranceCard_Number.Name = "txtInsuranceCard_Number"
        Me.txtInsuranceCard_Number.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtInsuranceCard_Number.Size = New System.Drawing.Size(76, 20)
        Me.txtInsuranceCard_Number.TabIndex = 4
        Me.txtInsuranceCard_Number.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInsuranceCard_Code
        '
        Me.txtInsuranceCard_Code.AllowEnterLeave = True
        Me.txtInsuranceCard_Code.EnableFalseClearText = False
        Me.txtInsuranceCard_Code.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInsuranceCard_Code.Format = ""
        Me.txtInsuranceCard_Code.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtInsuranceCard_Code.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtInsuranceCard_Code.Location = New System.Drawing.Point(203, 9)
        Me.txtInsuranceCard_Code.MaxLength = 5
        Me.txtInsuranceCard_Code.MaxVal = 0
        Me.txtInsuranceCard_Code.MaxValFlag = False
        Me.txtInsuranceCard_Code.MinVal = 0
        Me.txtInsuranceCard_Code.MinValFlag = False
        Me.txtInsuranceCard_Code.Name = "txtInsuranceCard_Code"
        Me.txtInsuranceCard_Code.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtInsuranceCard_Code.Size = New System.Drawing.Size(76, 20)
        Me.txtInsuranceCard_Code.TabIndex = 2
        Me.txtInsuranceCard_Code.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblInsuranceCard
        '
        Me.lblInsuranceCard.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblInsuranceCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInsuranceCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInsuranceCard.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInsuranceCard.Location = New System.Drawing.Point(6, 9)
        Me.lblInsuranceCard.Name = "lblInsuranceCard"
        Me.lblInsuranceCard.Size = New System.Drawing.Size(164, 20)
        Me.lblInsuranceCard.TabIndex = 0
        Me.lblInsuranceCard.Text = "被保険者証"
        Me.lblInsuranceCard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvDependentList
        '
        Me.dgvDependentList.AllowUserToAddRows = False
        Me.dgvDependentList.AllowUserToDeleteRows = False
        Me.dgvDependentList.AllowUserToResizeColumns = False
        Me.dgvDependentList.AllowUserToResizeRows = False
        Me.dgvDependentList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDependentList.ColumnHeadersVisible = False
        Me.dgvDependentList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Delete, Me.ナンバー, Me.性別, Me.生年月_元号, Me.生年月_年, Me.生年月_年_ラベル, Me.生年月_月, Me.生年月_月_ラベル, Me.生年月, Me.続柄, Me.扶養開始時期, Me.介護保険, Me.介護保険_適用除外, Me.編集情報})
        Me.dgvDependentList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDependentList.EnterType = hj_KumiaiMenu.clsMyDataGridView.enmEnterType.Tab
        Me.dgvDependentList.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dgvDependentList.KeyPageUpDown = hj_KumiaiMenu.clsMyDataGridView.enmKeyPageUpDown.None
        Me.dgvDependentList.KeyRightLeft = hj_KumiaiMenu.clsMyDataGridView.enmKeyRightLeft.Invalidity
        Me.dgvDependentList.KeyUpDown = hj_KumiaiMenu.clsMyDataGridView.enmKeyUpDown.None
        Me.dgvDependentList.Location = New System.Drawing.Point(31, 328)
        Me.dgvDependentList.MultiSelect = False
        Me.dgvDependentList.Name = "dgvDependentList"
        Me.dgvDependentList.RowHeadersVisible = False
        Me.dgvDependentList.RowTemplate.Height = 21
        Me.dgvDependentList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDependentList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvDependentList.Size = New System.Drawing.Size(669, 171)
        Me.dgvDependentList.TabIndex = 8
        '
        'Delete
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle8.NullValue = "削"
        Me.Delete.DefaultCellStyle = DataGridViewCellStyle8
        Me.Delete.FillWeight = 25.0!
        Me.Delete.Frozen = True
        Me.Delete.HeaderText = ""
        Me.Delete.Name = "Delete"
        Me.Delete.Text = "削"
        Me.Delete.Width = 25
        '
        'ナンバー
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.NullValue = "1"
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.ナンバー.DefaultCellStyle = DataGridViewCellStyle9
        Me.ナンバー.FillWeight = 20.0!
        Me.ナンバー.Frozen = True
        Me.ナンバー.HeaderText = "ナンバー"
        Me.ナンバー.Name = "ナンバー"
        Me.ナンバー.ReadOnly = True
        Me.ナンバー.Width = 20
        '
        '性別
        '
        Me.性別.FillWeight = 50.0!
        Me.性別.Frozen = True
        Me.性別.HeaderText = "性別"
        Me.性別.Name = "性別"
        Me.性別.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.性別.Width = 51
        '
        '生年月_元号
        '
        Me.生年月_元号.AutoComplete = False
        Me.生年月_元号.FillWeight = 63.0!
        Me.生年月_元号.Frozen = True
        Me.生年月_元号.HeaderText = "生年月_元号"
        Me.生年月_元号.Name = "生年月_元号"
        Me.生年月_元号.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.生年月_元号.Width = 63
        '
        '生年月_年
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.生年月_年.DefaultCellStyle = DataGridViewCellStyle1
        Me.生年月_年.FillWeight = 20.0!
        Me.生年月_年.Frozen = True
        Me.生年月_年.HeaderText = "生年月_年"
        Me.生年月_年.MaxInputLength = 2
        Me.生年月_年.Name = "生年月_年"
        Me.生年月_年.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.生年月_年.Width = 20
        '
        '生年月_年_ラベル
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle10.NullValue = "年"
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.生年月_年_ラベル.DefaultCellStyle = DataGridViewCellStyle10
        Me.生年月_年_ラベル.FillWeight = 20.0!
        Me.生年月_年_ラベル.Frozen = True
        Me.生年月_年_ラベル.HeaderText = "生年月_年_ラベル"
        Me.生年月_年_ラベル.Name = "生年月_年_ラベル"
        Me.生年月_年_ラベル.ReadOnly = True
        Me.生年月_年_ラベル.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.生年月_年_ラベル.Width = 20
        '
        '生年月_月
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.生年月_月.DefaultCellStyle = DataGridViewCellStyle3
        Me.生年月_月.FillWeight = 20.0!
        Me.生年月_月.Frozen = True
        Me.生年月_月.HeaderText = "生年月_月"
        Me.生年月_月.MaxInputLength = 2
        Me.生年月_月.Name = "生年月_月"
        Me.生年月_月.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.生年月_月.Width = 20
        '
        '生年月_月_ラベル
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.NullValue = "月"
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.生年月_月_ラベル.DefaultCellStyle = DataGridViewCellStyle11
        Me.生年月_月_ラベル.FillWeight = 20.0!
        Me.生年月_月_ラベル.Frozen = True
        Me.生年月_月_ラベル.HeaderText = "生年月_月_ラベル"
        Me.生年月_月_ラベル.Name = "生年月_月_ラベル"
        Me.生年月_月_ラベル.ReadOnly = True
        Me.生年月_月_ラベル.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.生年月_月_ラベル.Width = 20
        '
        '生年月
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle4.NullValue = "(  0歳)"
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.生年月.DefaultCellStyle = DataGridViewCellStyle4
        Me.生年月.FillWeight = 50.0!
        Me.生年月.Frozen = True
        Me.生年月.HeaderText = "生年月"
        Me.生年月.Name = "生年月"
        Me.生年月.ReadOnly = True
        Me.生年月.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.生年月.Width = 50
        '
        '続柄
        '
        Me.続柄.AutoComplete = False
        Me.続柄.FillWeight = 87.0!
        Me.続柄.Frozen = True
        Me.続柄.HeaderText = "続柄"
        Me.続柄.Name = "続柄"
        Me.続柄.Width = 87
        '
        '扶養開始時期
        '
        Me.扶養開始時期.AutoComplete = False
        Me.扶養開始時期.DropDownWidth = 150
        Me.扶養開始時期.FillWeight = 93.0!
        Me.扶養開始時期.Frozen = True
        Me.扶養開始時期.HeaderText = "扶養開始時期"
        Me.扶養開始時期.Items.AddRange(New Object() {"2 １０月以降（１年未満）"})
        Me.扶養開始時期.Name = "扶養開始時期"
        Me.扶養開始時期.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.扶養開始時期.Width = 93
        '
        '介護保険
        '
        Me.介護保険.AutoComplete = False
        Me.介護保険.FillWeight = 80.0!
        Me.介護保険.Frozen = True
        Me.介護保険.HeaderText = "介護保険"
        Me.介護保険.Name = "介護保険"
        Me.介護保険.Width = 80
        '
        '介護保険_適用除外
        '
        Me.介護保険_適用除外.AutoComplete = False
        Me.介護保険_適用除外.DropDownWidth = 170
        Me.介護保険_適用除外.Frozen = True
        Me.介護保険_適用除外.HeaderText = "介護保険(適用除外)"
        Me.介護保険_適用除外.Items.AddRange(New Object() {"3 在留資格１年未満の外国人"})
        Me.介護保険_適用除外.Name = "介護保険_適用除外"
        '
        '編集情報
        '
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.編集情報.DefaultCellStyle = DataGridViewCellStyle7
        Me.編集情報.Frozen = True
        Me.編集情報.HeaderText = "編集情報"
        Me.編集情報.Name = "編集情報"
        Me.編集情報.Visible = False
        '
        'lblDependent
        '
        Me.lblDependent.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDependent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDependent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDependent.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDependent.Location = New System.Drawing.Point(7, 328)
        Me.lblDependent.Name = "lblDependent"
        Me.lblDependent.Size = New System.Drawing.Size(25, 171)
        Me.lblDependent.TabIndex = 7
        Me.lblDependent.Text = "被" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "扶" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "養" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "者"
        Me.lblDependent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDependentCareInsurance
        '
        Me.lblDependentCareInsurance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDependentCareInsurance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDependentCareInsurance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDependentCareInsurance.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDependentCareInsurance.Location = New System.Drawing.Point(501, 279)
        Me.lblDependentCareInsurance.Name = "lblDependentCareInsurance"
        Me.lblDependentCareInsurance.Size = New System.Drawing.Size(181, 50)
        Me.lblDependentCareInsurance.TabIndex = 6
        Me.lblDependentCareInsurance.Text = "介護保険"
        Me.lblDependentCareInsurance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDependentCommencingTime
        '
        Me.lblDependentCommencingTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDependentCommencingTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDependentCommencingTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDependentCommencingTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDependentCommencingTime.Location = New System.Drawing.Point(408, 279)
        Me.lblDependentCommencingTime.Name = "lblDependentCommencingTime"
        Me.lblDependentCommencingTime.Size = New System.Drawing.Size(94, 50)
        Me.lblDependentCommencingTime.TabIndex = 5
        Me.lblDependentCommencingTime.Text = "扶養開始時期"
        Me.lblDependentCommencingTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDependentRelationship
        '
        Me.lblDependentRelationship.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDependentRelationship.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDependentRelationship.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDependentRelationship.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDependentRelationship.Location = New System.Drawing.Point(321, 279)
        Me.lblDependentRelationship.Name = "lblDependentRelationship"
        Me.lblDependentRelationship.Size = New System.Drawing.Size(88, 50)
        Me.lblDependentRelationship.TabIndex = 4
        Me.lblDependentRelationship.Text = "続柄"
        Me.lblDependentRelationship.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDependentBirthDate
        '
        Me.lblDependentBirthDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDependentBirthDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDependentBirthDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDependentBirthDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDependentBirthDate.Location = New System.Drawing.Point(128, 279)
        Me.lblDependentBirthDate.Name = "lblDependentBirthDate"
        Me.lblDependentBirthDate.Size = New System.Drawing.Size(195, 50)
        Me.lblDependentBirthDate.TabIndex = 3
        Me.lblDependentBirthDate.Text = "生年月"
        Me.lblDependentBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDependentSex
        '
        Me.lblDependentSex.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDependentSex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDependentSex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDependentSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDependentSex.Location = New System.Drawing.Point(77, 279)
        Me.lblDependentSex.Name = "lblDependentSex"
        Me.lblDependentSex.Size = New System.Drawing.Size(52, 50)
        Me.lblDependentSex.TabIndex = 2
        Me.lblDependentSex.Text = "性別"
        Me.lblDependentSex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDependentTitle
        '
        Me.lblDependentTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDependentTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDependentTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDependentTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDependentTitle.Location = New System.Drawing.Point(7, 279)
        Me.lblDependentTitle.Name = "lblDependentTitle"
        Me.lblDependentTitle.Size = New System.Drawing.Size(71, 50)
        Me.lblDependentTitle.TabIndex = 1
        Me.lblDependentTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseInfo
        '
        Me.lblBaseInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblBaseInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBaseInfo.Location = New System.Drawing.Point(0, 18)
        Me.lblBaseInfo.Name = "lblBaseInfo"
        Me.lblBaseInfo.Size = New System.Drawing.Size(1014, 20)
        Me.lblBaseInfo.TabIndex = 1
        Me.lblBaseInfo.Text = "【平成２０年度 02：青森 10311：見本 01：いいいいいいいいいいいいいいいいいいいいいい】"
        Me.lblBaseInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOperation
        '
        Me.lblOperation.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblOperation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOperation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblOperation.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOperation.Location = New System.Drawing.Point(890, 16)
        Me.lblOperation.Name = "lblOperation"
        Me.lblOperation.Size = New System.Drawing.Size(123, 29)
        Me.lblOperation.TabIndex = 2
        Me.lblOperation.Text = "変更"
        Me.lblOperation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prdDialog
        '
        Me.prdDialog.UseEXDialog = True
        '
        'frmSurvey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnReturn
        Me.ClientSize = New System.Drawing.Size(1013, 639)
        Me.Controls.Add(Me.lblOperation)
        Me.Controls.Add(Me.lblBaseInfo)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSurvey"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.grpError.ResumeLayout(False)
        Me.grpError.PerformLayout()
        CType(Me.dgvErrorList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSub.ResumeLayout(False)
        Me.pnlSub.ResumeLayout(False)
        Me.pnlSub.PerformLayout()
        CType(Me.dgvDependentList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
