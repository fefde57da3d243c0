<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttach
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttach))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.lblUpdateTitle = New System.Windows.Forms.Label()
        Me.lblLodge = New System.Windows.Forms.Label()
        Me.lblAssoc = New System.Windows.Forms.Label()
        Me.lblPrefecture = New System.Windows.Forms.Label()
        Me.lblSubTitle_3 = New System.Windows.Forms.Label()
        Me.lblSubTitle_2 = New System.Windows.Forms.Label()
        Me.btnReturn = New System.Windows.Forms.Button()
        Me.btnErrCheck = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.grpError = New System.Windows.Forms.GroupBox()
        Me.dgvErrorList = New System.Windows.Forms.DataGridView()
        Me.colMark = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colErrorNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colErrorMsg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colErrorType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colErrorCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colErrorTarget = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtErrorDetail = New hj_KumiaiMenu.clsMyTextBox()
        Me.txtErrorMsg = New hj_KumiaiMenu.clsMyTextBox()
        Me.lblError_3 = New System.Windows.Forms.Label()
        Me.btnError = New System.Windows.Forms.Button()
        Me.lblErrorItemCount = New System.Windows.Forms.Label()
        Me.lblError_2 = New System.Windows.Forms.Label()
        Me.lblErrorCount = New System.Windows.Forms.Label()
        Me.lblError_1 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblSubTitle_1 = New System.Windows.Forms.Label()
        Me.grpSub = New System.Windows.Forms.GroupBox()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.radStatus_2 = New System.Windows.Forms.RadioButton()
        Me.radStatus_1 = New System.Windows.Forms.RadioButton()
        Me.lblColTitle_3 = New System.Windows.Forms.Label()
        Me.lblColTitle_2 = New System.Windows.Forms.Label()
        Me.lblColTitle_1 = New System.Windows.Forms.Label()
        Me.lblColTitle_9 = New System.Windows.Forms.Label()
        Me.lblColTitle_8 = New System.Windows.Forms.Label()
        Me.lblColTitle_5 = New System.Windows.Forms.Label()
        Me.txtSecederPage = New hj_KumiaiMenu.clsMyTextBox()
        Me.txtSecederTotal = New hj_KumiaiMenu.clsMyTextBox()
        Me.lblColTitle_7 = New System.Windows.Forms.Label()
        Me.lblColTitle_6 = New System.Windows.Forms.Label()
        Me.txtSubscriberPage = New hj_KumiaiMenu.clsMyTextBox()
        Me.txtAssuredPage = New hj_KumiaiMenu.clsMyTextBox()
        Me.txtAssuredTotal = New hj_KumiaiMenu.clsMyTextBox()
        Me.txtSubscriberTotal = New hj_KumiaiMenu.clsMyTextBox()
        Me.lblColTitle_4 = New System.Windows.Forms.Label()
        Me.lblBaseInfo = New System.Windows.Forms.Label()
        Me.totAttach = New System.Windows.Forms.ToolTip(Me.components)
        Me.prdDialog = New System.Windows.Forms.PrintDialog()
        Me.pdcAttach = New System.Drawing.Printing.PrintDocument()
        Me.grpMain.SuspendLayout()
        Me.grpError.SuspendLayout()
        CType(Me.dgvErrorList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSub.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1014, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "添    付    書"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMain
        '
        Me.grpMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.grpMain.Controls.Add(Me.lblUpdate)
        Me.grpMain.Controls.Add(Me.lblUpdateTitle)
        Me.grpMain.Controls.Add(Me.lblLodge)
        Me.grpMain.Controls.Add(Me.lblAssoc)
        Me.grpMain.Controls.Add(Me.lblPrefecture)
        Me.grpMain.Controls.Add(Me.lblSubTitle_3)
        Me.grpMain.Controls.Add(Me.lblSubTitle_2)
        Me.grpMain.Controls.Add(Me.btnReturn)
        Me.grpMain.Controls.Add(Me.btnErrCheck)
        Me.grpMain.Controls.Add(Me.btnOK)
        Me.grpMain.Controls.Add(Me.btnPrint)
        Me.grpMain.Controls.Add(Me.grpError)
        Me.grpMain.Controls.Add(Me.lblStatus)
        Me.grpMain.Controls.Add(Me.lblSubTitle_1)
        Me.grpMain.Controls.Add(Me.grpSub)
        Me.grpMain.Location = New System.Drawing.Point(0, 39)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(1014, 605)
        Me.grpMain.TabIndex = 2
        Me.grpMain.TabStop = False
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
        Me.lblLodge.Tag = "A03,A05"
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
        Me.lblAssoc.Tag = "A02,A04"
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
        Me.lblPrefecture.Tag = "A01"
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
        Me.btnReturn.TabIndex = 14
        Me.btnReturn.Text = "戻　る"
        Me.totAttach.SetToolTip(Me.btnReturn, "前画面に戻ります")
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'btnErrCheck
        '
        Me.btnErrCheck.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnErrCheck.Location = New System.Drawing.Point(423, 571)
        Me.btnErrCheck.Name = "btnErrCheck"
        Me.btnErrCheck.Size = New System.Drawing.Size(140, 27)
        Me.btnErrCheck.TabIndex = 12
        Me.btnErrCheck.Text = "★エラーチェック★"
        Me.totAttach.SetToolTip(Me.btnErrCheck, "エラーチェックを行います")
        Me.btnErrCheck.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightCyan
        Me.btnOK.Location = New System.Drawing.Point(574, 571)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(140, 27)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "登　録"
        Me.totAttach.SetToolTip(Me.btnOK, "データを登録します")
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.Image = My.Resources.Resources.print
        Me.btnPrint.Location = New System.Drawing.Point(6, 571)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(27, 27)
        Me.btnPrint.TabIndex = 11
        Me.totAttach.SetToolTip(Me.btnPrint, "添付書を印刷します")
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Red
        Me.colMark.DefaultCellStyle = DataGridViewCellStyle1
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.colErrorNo.DefaultCellStyle = DataGridViewCellStyle2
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.colErrorMsg.DefaultCellStyle = DataGridViewCellStyle3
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
        Me.txtErrorDetail.MaxVal = 0R
        Me.txtErrorDetail.MaxValFlag = False
        Me.txtErrorDetail.MinVal = 0R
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
        Me.txtErrorMsg.MaxVal = 0R
        Me.txtErrorMsg.MaxValFlag = False
        Me.txtErrorMsg.MinVal = 0R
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
        Me.totAttach.SetToolTip(Me.btnError, "エラーリストを全部選択します")
        Me.btnError.UseVisualStyleBackColor = True
        '
        'lblErrorItemCount
        '
        Me.lblErrorItemCount.BackColor = System.Drawing.Color.White
        Me.lblErrorItemCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErrorItemCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrorItemCount.ForeColor = System.Drawing.Color.Black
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
        Me.lblError_2.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.lblErrorCount.ForeColor = System.Drawing.Color.Black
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
        Me.grpSub.Controls.Add(Me.pnlStatus)
        Me.grpSub.Controls.Add(Me.lblColTitle_3)
        Me.grpSub.Controls.Add(Me.lblColTitle_2)
        Me.grpSub.Controls.Add(Me.lblColTitle_1)
        Me.grpSub.Controls.Add(Me.lblColTitle_9)
        Me.grpSub.Controls.Add(Me.lblColTitle_8)
        Me.grpSub.Controls.Add(Me.lblColTitle_5)
        Me.grpSub.Controls.Add(Me.txtSecederPage)
        Me.grpSub.Controls.Add(Me.txtSecederTotal)
        Me.grpSub.Controls.Add(Me.lblColTitle_7)
        Me.grpSub.Controls.Add(Me.lblColTitle_6)
        Me.grpSub.Controls.Add(Me.txtSubscriberPage)
        Me.grpSub.Controls.Add(Me.txtAssuredPage)
        Me.grpSub.Controls.Add(Me.txtAssuredTotal)
        Me.grpSub.Controls.Add(Me.txtSubscriberTotal)
        Me.grpSub.Controls.Add(Me.lblColTitle_4)
        Me.grpSub.Location = New System.Drawing.Point(6, 56)
        Me.grpSub.Margin = New System.Windows.Forms.Padding(0)
        Me.grpSub.Name = "grpSub"
        Me.grpSub.Padding = New System.Windows.Forms.Padding(4)
        Me.grpSub.Size = New System.Drawing.Size(706, 510)
        Me.grpSub.TabIndex = 9
        Me.grpSub.TabStop = False
        '
        'pnlStatus
        '
        Me.pnlStatus.BackColor = System.Drawing.Color.White
        Me.pnlStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus.Controls.Add(Me.radStatus_2)
        Me.pnlStatus.Controls.Add(Me.radStatus_1)
        Me.pnlStatus.Location = New System.Drawing.Point(33, 188)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(442, 70)
        Me.pnlStatus.TabIndex = 15
        Me.pnlStatus.Tag = "A12"
        '
        'radStatus_2
        '
        Me.radStatus_2.AutoSize = True
        Me.radStatus_2.Location = New System.Drawing.Point(23, 42)
        Me.radStatus_2.Name = "radStatus_2"
        Me.radStatus_2.Size = New System.Drawing.Size(407, 16)
        Me.radStatus_2.TabIndex = 1
        Me.radStatus_2.TabStop = True
        Me.radStatus_2.Text = "２．支部がない本部又はそれぞれで調査をしている本部・支部である。"
        Me.radStatus_2.UseVisualStyleBackColor = True
        '
        'radStatus_1
        '
        Me.radStatus_1.AutoSize = True
        Me.radStatus_1.Location = New System.Drawing.Point(23, 12)
        Me.radStatus_1.Name = "radStatus_1"
        Me.radStatus_1.Size = New System.Drawing.Size(311, 16)
        Me.radStatus_1.TabIndex = 0
        Me.radStatus_1.TabStop = True
        Me.radStatus_1.Text = "１．支部があるが、一括調査をしている本部である。"
        Me.radStatus_1.UseVisualStyleBackColor = True
        '
        'lblColTitle_3
        '
        Me.lblColTitle_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_3.Location = New System.Drawing.Point(291, 56)
        Me.lblColTitle_3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblColTitle_3.Name = "lblColTitle_3"
        Me.lblColTitle_3.Size = New System.Drawing.Size(130, 20)
        Me.lblColTitle_3.TabIndex = 2
        Me.lblColTitle_3.Text = "調査票枚数(枚)"
        Me.lblColTitle_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblColTitle_2
        '
        Me.lblColTitle_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_2.Location = New System.Drawing.Point(33, 56)
        Me.lblColTitle_2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblColTitle_2.Name = "lblColTitle_2"
        Me.lblColTitle_2.Size = New System.Drawing.Size(259, 20)
        Me.lblColTitle_2.TabIndex = 1
        Me.lblColTitle_2.Text = "被保険者総数(人)"
        Me.lblColTitle_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblColTitle_1
        '
        Me.lblColTitle_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_1.Location = New System.Drawing.Point(33, 37)
        Me.lblColTitle_1.Name = "lblColTitle_1"
        Me.lblColTitle_1.Size = New System.Drawing.Size(388, 20)
        Me.lblColTitle_1.TabIndex = 0
        Me.lblColTitle_1.Text = "被保険者"
        Me.lblColTitle_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblColTitle_9
        '
        Me.lblColTitle_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_9.Location = New System.Drawing.Point(420, 122)
        Me.lblColTitle_9.Name = "lblColTitle_9"
        Me.lblColTitle_9.Size = New System.Drawing.Size(130, 20)
        Me.lblColTitle_9.TabIndex = 10
        Me.lblColTitle_9.Text = "調査票枚数(枚)"
        Me.lblColTitle_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblColTitle_8
        '
        Me.lblColTitle_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_8.Location = New System.Drawing.Point(291, 122)
        Me.lblColTitle_8.Name = "lblColTitle_8"
        Me.lblColTitle_8.Size = New System.Drawing.Size(130, 20)
        Me.lblColTitle_8.TabIndex = 9
        Me.lblColTitle_8.Text = "脱退者総数(人)"
        Me.lblColTitle_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblColTitle_5
        '
        Me.lblColTitle_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_5.Location = New System.Drawing.Point(291, 103)
        Me.lblColTitle_5.Name = "lblColTitle_5"
        Me.lblColTitle_5.Size = New System.Drawing.Size(259, 20)
        Me.lblColTitle_5.TabIndex = 6
        Me.lblColTitle_5.Text = "脱退者"
        Me.lblColTitle_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSecederPage
        '
        Me.txtSecederPage.AllowEnterLeave = True
        Me.txtSecederPage.EnableFalseClearText = False
        Me.txtSecederPage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSecederPage.Format = "#,##0"
        Me.txtSecederPage.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtSecederPage.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSecederPage.Location = New System.Drawing.Point(420, 141)
        Me.txtSecederPage.MaxLength = 5
        Me.txtSecederPage.MaxVal = 100000.0R
        Me.txtSecederPage.MaxValFlag = True
        Me.txtSecederPage.MinVal = 0R
        Me.txtSecederPage.MinValFlag = True
        Me.txtSecederPage.Name = "txtSecederPage"
        Me.txtSecederPage.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtSecederPage.Size = New System.Drawing.Size(130, 20)
        Me.txtSecederPage.TabIndex = 14
        Me.txtSecederPage.Tag = "A11"
        Me.txtSecederPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSecederTotal
        '
        Me.txtSecederTotal.AllowEnterLeave = True
        Me.txtSecederTotal.EnableFalseClearText = False
        Me.txtSecederTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSecederTotal.Format = "#,##0"
        Me.txtSecederTotal.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtSecederTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSecederTotal.Location = New System.Drawing.Point(291, 141)
        Me.txtSecederTotal.MaxLength = 5
        Me.txtSecederTotal.MaxVal = 100000.0R
        Me.txtSecederTotal.MaxValFlag = True
        Me.txtSecederTotal.MinVal = 0R
        Me.txtSecederTotal.MinValFlag = True
        Me.txtSecederTotal.Name = "txtSecederTotal"
        Me.txtSecederTotal.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtSecederTotal.Size = New System.Drawing.Size(130, 20)
        Me.txtSecederTotal.TabIndex = 13
        Me.txtSecederTotal.Tag = "A10"
        Me.txtSecederTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblColTitle_7
        '
        Me.lblColTitle_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_7.Location = New System.Drawing.Point(162, 122)
        Me.lblColTitle_7.Name = "lblColTitle_7"
        Me.lblColTitle_7.Size = New System.Drawing.Size(130, 20)
        Me.lblColTitle_7.TabIndex = 8
        Me.lblColTitle_7.Text = "調査票枚数(枚)"
        Me.lblColTitle_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblColTitle_6
        '
        Me.lblColTitle_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_6.Location = New System.Drawing.Point(33, 122)
        Me.lblColTitle_6.Name = "lblColTitle_6"
        Me.lblColTitle_6.Size = New System.Drawing.Size(130, 20)
        Me.lblColTitle_6.TabIndex = 7
        Me.lblColTitle_6.Text = "加入者総数(人)"
        Me.lblColTitle_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSubscriberPage
        '
        Me.txtSubscriberPage.AllowEnterLeave = True
        Me.txtSubscriberPage.EnableFalseClearText = False
        Me.txtSubscriberPage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSubscriberPage.Format = "#,##0"
        Me.txtSubscriberPage.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtSubscriberPage.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSubscriberPage.Location = New System.Drawing.Point(162, 141)
        Me.txtSubscriberPage.MaxLength = 5
        Me.txtSubscriberPage.MaxVal = 100000.0R
        Me.txtSubscriberPage.MaxValFlag = True
        Me.txtSubscriberPage.MinVal = 0R
        Me.txtSubscriberPage.MinValFlag = True
        Me.txtSubscriberPage.Name = "txtSubscriberPage"
        Me.txtSubscriberPage.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtSubscriberPage.Size = New System.Drawing.Size(130, 20)
        Me.txtSubscriberPage.TabIndex = 12
        Me.txtSubscriberPage.Tag = "A09"
        Me.txtSubscriberPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAssuredPage
        '
        Me.txtAssuredPage.AllowEnterLeave = True
        Me.txtAssuredPage.EnableFalseClearText = False
        Me.txtAssuredPage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAssuredPage.Format = "#,##0"
        Me.txtAssuredPage.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtAssuredPage.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAssuredPage.Location = New System.Drawing.Point(291, 75)
        Me.txtAssuredPage.MaxLength = 5
        Me.txtAssuredPage.MaxVal = 100000.0R
        Me.txtAssuredPage.MaxValFlag = True
        Me.txtAssuredPage.MinVal = 0R
        Me.txtAssuredPage.MinValFlag = True
        Me.txtAssuredPage.Name = "txtAssuredPage"
        Me.txtAssuredPage.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtAssuredPage.Size = New System.Drawing.Size(130, 20)
        Me.txtAssuredPage.TabIndex = 4
        Me.txtAssuredPage.Tag = "A07"
        Me.txtAssuredPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAssuredTotal
        '
        Me.txtAssuredTotal.AllowEnterLeave = True
        Me.txtAssuredTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtAssuredTotal.EnableFalseClearText = False
        Me.txtAssuredTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAssuredTotal.Format = "#,##0"
        Me.txtAssuredTotal.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtAssuredTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAssuredTotal.Location = New System.Drawing.Point(33, 75)
        Me.txtAssuredTotal.MaxLength = 6
        Me.txtAssuredTotal.MaxVal = 1000000.0R
        Me.txtAssuredTotal.MaxValFlag = True
        Me.txtAssuredTotal.MinVal = 0R
        Me.txtAssuredTotal.MinValFlag = True
        Me.txtAssuredTotal.Name = "txtAssuredTotal"
        Me.txtAssuredTotal.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtAssuredTotal.Size = New System.Drawing.Size(259, 20)
        Me.txtAssuredTotal.TabIndex = 3
        Me.txtAssuredTotal.Tag = "A06"
        Me.txtAssuredTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubscriberTotal
        '
        Me.txtSubscriberTotal.AllowEnterLeave = True
        Me.txtSubscriberTotal.EnableFalseClearText = False
        Me.txtSubscriberTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSubscriberTotal.Format = "#,##0"
        Me.txtSubscriberTotal.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtSubscriberTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSubscriberTotal.Location = New System.Drawing.Point(33, 141)
        Me.txtSubscriberTotal.MaxLength = 5
        Me.txtSubscriberTotal.MaxVal = 100000.0R
        Me.txtSubscriberTotal.MaxValFlag = True
        Me.txtSubscriberTotal.MinVal = 0R
        Me.txtSubscriberTotal.MinValFlag = True
        Me.txtSubscriberTotal.Name = "txtSubscriberTotal"
        Me.txtSubscriberTotal.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtSubscriberTotal.Size = New System.Drawing.Size(130, 20)
        Me.txtSubscriberTotal.TabIndex = 11
        Me.txtSubscriberTotal.Tag = "A08"
        Me.txtSubscriberTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblColTitle_4
        '
        Me.lblColTitle_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblColTitle_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColTitle_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblColTitle_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle_4.Location = New System.Drawing.Point(33, 103)
        Me.lblColTitle_4.Name = "lblColTitle_4"
        Me.lblColTitle_4.Size = New System.Drawing.Size(259, 20)
        Me.lblColTitle_4.TabIndex = 5
        Me.lblColTitle_4.Text = "加入者"
        Me.lblColTitle_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBaseInfo
        '
        Me.lblBaseInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.lblBaseInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBaseInfo.Location = New System.Drawing.Point(0, 18)
        Me.lblBaseInfo.Name = "lblBaseInfo"
        Me.lblBaseInfo.Size = New System.Drawing.Size(1014, 20)
        Me.lblBaseInfo.TabIndex = 1
        Me.lblBaseInfo.Text = "【】"
        Me.lblBaseInfo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'prdDialog
        '
        Me.prdDialog.UseEXDialog = True
        '
        'pdcAttach
        '
        Me.pdcAttach.DocumentName = ""
        '
        'frmAttach
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnReturn
        Me.ClientSize = New System.Drawing.Size(1013, 639)
        Me.Controls.Add(Me.lblBaseInfo)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttach"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpMain.ResumeLayout(False)
        Me.grpError.ResumeLayout(False)
        Me.grpError.PerformLayout()
        CType(Me.dgvErrorList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSub.ResumeLayout(False)
        Me.grpSub.PerformLayout()
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents grpSub As System.Windows.Forms.GroupBox
    Friend WithEvents txtSubscriberPage As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents txtSubscriberTotal As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents txtAssuredPage As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents lblColTitle_3 As System.Windows.Forms.Label
    Friend WithEvents txtAssuredTotal As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents lblColTitle_2 As System.Windows.Forms.Label
    Friend WithEvents lblColTitle_9 As System.Windows.Forms.Label
    Friend WithEvents lblColTitle_8 As System.Windows.Forms.Label
    Friend WithEvents lblColTitle_7 As System.Windows.Forms.Label
    Friend WithEvents lblColTitle_5 As System.Windows.Forms.Label
    Friend WithEvents lblColTitle_6 As System.Windows.Forms.Label
    Friend WithEvents lblColTitle_4 As System.Windows.Forms.Label
    Friend WithEvents lblColTitle_1 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle_3 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle_2 As System.Windows.Forms.Label
    Friend WithEvents lblSubTitle_1 As System.Windows.Forms.Label
    Friend WithEvents lblBaseInfo As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents grpError As System.Windows.Forms.GroupBox
    Friend WithEvents lblErrorItemCount As System.Windows.Forms.Label
    Friend WithEvents lblError_2 As System.Windows.Forms.Label
    Friend WithEvents lblErrorCount As System.Windows.Forms.Label
    Friend WithEvents lblError_1 As System.Windows.Forms.Label
    Friend WithEvents dgvErrorList As System.Windows.Forms.DataGridView
    Friend WithEvents btnError As System.Windows.Forms.Button
    Friend WithEvents lblError_3 As System.Windows.Forms.Label
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnErrCheck As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblLodge As System.Windows.Forms.Label
    Friend WithEvents lblAssoc As System.Windows.Forms.Label
    Friend WithEvents lblPrefecture As System.Windows.Forms.Label
    Friend WithEvents txtSecederPage As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents txtSecederTotal As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents radStatus_1 As System.Windows.Forms.RadioButton
    Friend WithEvents radStatus_2 As System.Windows.Forms.RadioButton
    Friend WithEvents totAttach As System.Windows.Forms.ToolTip
    Friend WithEvents prdDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents pdcAttach As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblUpdateTitle As System.Windows.Forms.Label
    Friend WithEvents txtErrorMsg As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents txtErrorDetail As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents colMark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorMsg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorTarget As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
