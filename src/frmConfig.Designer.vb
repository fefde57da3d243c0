<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.btnSelectUnion = New System.Windows.Forms.Button
        Me.cmbUseDivision = New hj_KumiaiMenu.clsMyComboBox
        Me.txtLodgeNo = New hj_KumiaiMenu.clsMyTextBox
        Me.txtLodgeName = New hj_KumiaiMenu.clsMyTextBox
        Me.txtAssocName = New hj_KumiaiMenu.clsMyTextBox
        Me.txtAssocNo = New hj_KumiaiMenu.clsMyTextBox
        Me.cmbPrefectureNo = New hj_KumiaiMenu.clsMyComboBox
        Me.txtYear = New hj_KumiaiMenu.clsMyTextBox
        Me.lblColTitle = New System.Windows.Forms.Label
        Me.lblWareki = New System.Windows.Forms.Label
        Me.lblUseDivision = New System.Windows.Forms.Label
        Me.lblLodgeName = New System.Windows.Forms.Label
        Me.lblLodgeNo = New System.Windows.Forms.Label
        Me.lblAssocName = New System.Windows.Forms.Label
        Me.lblAssocNo = New System.Windows.Forms.Label
        Me.lblPrefectureNo = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblSubTitle = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.totConfig = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(511, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "基本情報設定"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.Label1)
        Me.grpMain.Controls.Add(Me.btnSelectUnion)
        Me.grpMain.Controls.Add(Me.cmbUseDivision)
        Me.grpMain.Controls.Add(Me.txtLodgeNo)
        Me.grpMain.Controls.Add(Me.txtLodgeName)
        Me.grpMain.Controls.Add(Me.txtAssocName)
        Me.grpMain.Controls.Add(Me.txtAssocNo)
        Me.grpMain.Controls.Add(Me.cmbPrefectureNo)
        Me.grpMain.Controls.Add(Me.txtYear)
        Me.grpMain.Controls.Add(Me.lblColTitle)
        Me.grpMain.Controls.Add(Me.lblWareki)
        Me.grpMain.Controls.Add(Me.lblUseDivision)
        Me.grpMain.Controls.Add(Me.lblLodgeName)
        Me.grpMain.Controls.Add(Me.lblLodgeNo)
        Me.grpMain.Controls.Add(Me.lblAssocName)
        Me.grpMain.Controls.Add(Me.lblAssocNo)
        Me.grpMain.Controls.Add(Me.lblPrefectureNo)
        Me.grpMain.Controls.Add(Me.lblYear)
        Me.grpMain.Controls.Add(Me.lblSubTitle)
        Me.grpMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpMain.Location = New System.Drawing.Point(3, 21)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(505, 310)
        Me.grpMain.TabIndex = 1
        Me.grpMain.TabStop = False
        '
        'btnSelectUnion
        '
        Me.btnSelectUnion.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSelectUnion.Location = New System.Drawing.Point(168, 127)
        Me.btnSelectUnion.Name = "btnSelectUnion"
        Me.btnSelectUnion.Size = New System.Drawing.Size(75, 24)
        Me.btnSelectUnion.TabIndex = 9
        Me.btnSelectUnion.Text = "組合選択"
        Me.totConfig.SetToolTip(Me.btnSelectUnion, "組合選択画面を表示します")
        Me.btnSelectUnion.UseVisualStyleBackColor = True
        '
        'cmbUseDivision
        '
        Me.cmbUseDivision.AllowEnterLeave = True
        Me.cmbUseDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUseDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbUseDivision.FormattingEnabled = True
        Me.cmbUseDivision.Location = New System.Drawing.Point(113, 270)
        Me.cmbUseDivision.Name = "cmbUseDivision"
        Me.cmbUseDivision.Size = New System.Drawing.Size(362, 20)
        Me.cmbUseDivision.TabIndex = 17
        Me.totConfig.SetToolTip(Me.cmbUseDivision, "年号を選択します")
        '
        'txtLodgeNo
        '
        Me.txtLodgeNo.AllowEnterLeave = True
        Me.txtLodgeNo.EnableFalseClearText = False
        Me.txtLodgeNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLodgeNo.Format = ""
        Me.txtLodgeNo.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtLodgeNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLodgeNo.Location = New System.Drawing.Point(113, 200)
        Me.txtLodgeNo.MaxLength = 2
        Me.txtLodgeNo.MaxVal = 0
        Me.txtLodgeNo.MaxValFlag = False
        Me.txtLodgeNo.MinVal = 0
        Me.txtLodgeNo.MinValFlag = False
        Me.txtLodgeNo.Name = "txtLodgeNo"
        Me.txtLodgeNo.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtLodgeNo.Size = New System.Drawing.Size(24, 20)
        Me.txtLodgeNo.TabIndex = 13
        Me.totConfig.SetToolTip(Me.txtLodgeNo, "支部コードを入力します")
        '
        'txtLodgeName
        '
        Me.txtLodgeName.AllowEnterLeave = True
        Me.txtLodgeName.EnableFalseClearText = False
        Me.txtLodgeName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLodgeName.Format = "#0"
        Me.txtLodgeName.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatHiraganaOnly
        Me.txtLodgeName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtLodgeName.Location = New System.Drawing.Point(113, 235)
        Me.txtLodgeName.MaxLength = 50
        Me.txtLodgeName.MaxVal = 0
        Me.txtLodgeName.MaxValFlag = False
        Me.txtLodgeName.MinVal = 0
        Me.txtLodgeName.MinValFlag = False
        Me.txtLodgeName.Name = "txtLodgeName"
        Me.txtLodgeName.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtLodgeName.Size = New System.Drawing.Size(362, 20)
        Me.txtLodgeName.TabIndex = 15
        Me.totConfig.SetToolTip(Me.txtLodgeName, "支部名を入力します 【本部の場合は本部と入力】")
        '
        'txtAssocName
        '
        Me.txtAssocName.AllowEnterLeave = True
        Me.txtAssocName.EnableFalseClearText = False
        Me.txtAssocName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAssocName.Format = "#0"
        Me.txtAssocName.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatHiraganaOnly
        Me.txtAssocName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtAssocName.Location = New System.Drawing.Point(113, 165)
        Me.txtAssocName.MaxLength = 50
        Me.txtAssocName.MaxVal = 0
        Me.txtAssocName.MaxValFlag = False
        Me.txtAssocName.MinVal = 0
        Me.txtAssocName.MinValFlag = False
        Me.txtAssocName.Name = "txtAssocName"
        Me.txtAssocName.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtAssocName.Size = New System.Drawing.Size(362, 20)
        Me.txtAssocName.TabIndex = 11
        Me.totConfig.SetToolTip(Me.txtAssocName, "組合名を入力します")
        '
        'txtAssocNo
        '
        Me.txtAssocNo.AllowEnterLeave = True
        Me.txtAssocNo.EnableFalseClearText = False
        Me.txtAssocNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAssocNo.Format = "00000"
        Me.txtAssocNo.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtAssocNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAssocNo.Location = New System.Drawing.Point(113, 130)
        Me.txtAssocNo.MaxLength = 5
        Me.txtAssocNo.MaxVal = 0
        Me.txtAssocNo.MaxValFlag = False
        Me.txtAssocNo.MinVal = 0
        Me.txtAssocNo.MinValFlag = False
        Me.txtAssocNo.Name = "txtAssocNo"
        Me.txtAssocNo.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtAssocNo.Size = New System.Drawing.Size(42, 20)
        Me.txtAssocNo.TabIndex = 8
        Me.totConfig.SetToolTip(Me.txtAssocNo, "組合コードを入力します")
        '
        'cmbPrefectureNo
        '
        Me.cmbPrefectureNo.AllowEnterLeave = True
        Me.cmbPrefectureNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrefectureNo.DropDownWidth = 82
        Me.cmbPrefectureNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPrefectureNo.FormattingEnabled = True
        Me.cmbPrefectureNo.ItemHeight = 12
        Me.cmbPrefectureNo.Location = New System.Drawing.Point(113, 95)
        Me.cmbPrefectureNo.Name = "cmbPrefectureNo"
        Me.cmbPrefectureNo.Size = New System.Drawing.Size(82, 20)
        Me.cmbPrefectureNo.TabIndex = 6
        Me.totConfig.SetToolTip(Me.cmbPrefectureNo, "都道府県を選択します")
        '
        'txtYear
        '
        Me.txtYear.AllowEnterLeave = True
        Me.txtYear.EnableFalseClearText = False
        Me.txtYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear.Format = "00"
        Me.txtYear.FormatType = hj_KumiaiMenu.clsMyTextBox.enmFormatType.FormatNum
        Me.txtYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtYear.Location = New System.Drawing.Point(146, 60)
        Me.txtYear.MaxLength = 2
        Me.txtYear.MaxVal = 100
        Me.txtYear.MaxValFlag = True
        Me.txtYear.MinVal = 1
        Me.txtYear.MinValFlag = True
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Round = hj_KumiaiMenu.clsMyTextBox.enmRevalType.Round
        Me.txtYear.Size = New System.Drawing.Size(24, 20)
        Me.txtYear.TabIndex = 3
        Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.totConfig.SetToolTip(Me.txtYear, "年度を入力します")
        '
        'lblColTitle
        '
        Me.lblColTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColTitle.Location = New System.Drawing.Point(176, 64)
        Me.lblColTitle.Name = "lblColTitle"
        Me.lblColTitle.Size = New System.Drawing.Size(29, 12)
        Me.lblColTitle.TabIndex = 4
        Me.lblColTitle.Text = "年度"
        Me.lblColTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWareki
        '
        Me.lblWareki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWareki.Location = New System.Drawing.Point(111, 64)
        Me.lblWareki.Name = "lblWareki"
        Me.lblWareki.Size = New System.Drawing.Size(29, 12)
        Me.lblWareki.TabIndex = 2
        Me.lblWareki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUseDivision
        '
        Me.lblUseDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUseDivision.Location = New System.Drawing.Point(20, 274)
        Me.lblUseDivision.Name = "lblUseDivision"
        Me.lblUseDivision.Size = New System.Drawing.Size(78, 12)
        Me.lblUseDivision.TabIndex = 16
        Me.lblUseDivision.Text = "利用方法"
        Me.lblUseDivision.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLodgeName
        '
        Me.lblLodgeName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLodgeName.Location = New System.Drawing.Point(20, 239)
        Me.lblLodgeName.Name = "lblLodgeName"
        Me.lblLodgeName.Size = New System.Drawing.Size(78, 12)
        Me.lblLodgeName.TabIndex = 14
        Me.lblLodgeName.Text = "支部名"
        Me.lblLodgeName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLodgeNo
        '
        Me.lblLodgeNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLodgeNo.Location = New System.Drawing.Point(20, 204)
        Me.lblLodgeNo.Name = "lblLodgeNo"
        Me.lblLodgeNo.Size = New System.Drawing.Size(78, 12)
        Me.lblLodgeNo.TabIndex = 12
        Me.lblLodgeNo.Text = "支部コード"
        Me.lblLodgeNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAssocName
        '
        Me.lblAssocName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssocName.Location = New System.Drawing.Point(20, 169)
        Me.lblAssocName.Name = "lblAssocName"
        Me.lblAssocName.Size = New System.Drawing.Size(78, 12)
        Me.lblAssocName.TabIndex = 10
        Me.lblAssocName.Text = "組合名"
        Me.lblAssocName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAssocNo
        '
        Me.lblAssocNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAssocNo.Location = New System.Drawing.Point(20, 134)
        Me.lblAssocNo.Name = "lblAssocNo"
        Me.lblAssocNo.Size = New System.Drawing.Size(78, 12)
        Me.lblAssocNo.TabIndex = 7
        Me.lblAssocNo.Text = "組合コード"
        Me.lblAssocNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrefectureNo
        '
        Me.lblPrefectureNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPrefectureNo.Location = New System.Drawing.Point(20, 99)
        Me.lblPrefectureNo.Name = "lblPrefectureNo"
        Me.lblPrefectureNo.Size = New System.Drawing.Size(78, 12)
        Me.lblPrefectureNo.TabIndex = 5
        Me.lblPrefectureNo.Text = "都道府県番号"
        Me.lblPrefectureNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYear
        '
        Me.lblYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYear.Location = New System.Drawing.Point(20, 64)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(78, 12)
        Me.lblYear.TabIndex = 1
        Me.lblYear.Text = "調査年度"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSubTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblSubTitle.Location = New System.Drawing.Point(7, 16)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(490, 18)
        Me.lblSubTitle.TabIndex = 0
        Me.lblSubTitle.Text = "健康保険被保険者実態調査"
        Me.lblSubTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(371, 335)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(140, 27)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "戻  る"
        Me.totConfig.SetToolTip(Me.btnCancel, "前画面に戻ります")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(215, 335)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(140, 27)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "登  録"
        Me.totConfig.SetToolTip(Me.btnOK, "上記の内容を登録します")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(153, 188)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 44)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "※本部の場合、「支部コード」は「00」、支部名は「本部」と入力してください。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(510, 364)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents lblSubTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblUseDivision As System.Windows.Forms.Label
    Friend WithEvents lblLodgeName As System.Windows.Forms.Label
    Friend WithEvents lblLodgeNo As System.Windows.Forms.Label
    Friend WithEvents lblAssocName As System.Windows.Forms.Label
    Friend WithEvents lblAssocNo As System.Windows.Forms.Label
    Friend WithEvents lblPrefectureNo As System.Windows.Forms.Label
    Friend WithEvents lblColTitle As System.Windows.Forms.Label
    Friend WithEvents lblWareki As System.Windows.Forms.Label
    Friend WithEvents cmbPrefectureNo As hj_KumiaiMenu.clsMyComboBox
    Friend WithEvents txtYear As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents txtAssocNo As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents txtAssocName As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents btnSelectUnion As System.Windows.Forms.Button
    Friend WithEvents cmbUseDivision As hj_KumiaiMenu.clsMyComboBox
    Friend WithEvents txtLodgeNo As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents txtLodgeName As hj_KumiaiMenu.clsMyTextBox
    Friend WithEvents totConfig As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
