<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSurveyList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSurveyList))
        Me.btnReturn = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grpYearAndGroupName = New System.Windows.Forms.GroupBox
        Me.lblCountTitle = New System.Windows.Forms.Label
        Me.lblDoubleErrorMessage = New System.Windows.Forms.Label
        Me.lblErrorMessage = New System.Windows.Forms.Label
        Me.lblRowCount = New System.Windows.Forms.Label
        Me.dgvSurveyList = New System.Windows.Forms.DataGridView
        Me.btnPrintSurveyList = New System.Windows.Forms.Button
        Me.prdSurverListDialog = New System.Windows.Forms.PrintDialog
        Me.totSurveyList = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpYearAndGroupName.SuspendLayout()
        CType(Me.dgvSurveyList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReturn
        '
        Me.btnReturn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReturn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnReturn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btnReturn.Location = New System.Drawing.Point(365, 605)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(140, 27)
        Me.btnReturn.TabIndex = 3
        Me.btnReturn.Text = "戻  る"
        Me.totSurveyList.SetToolTip(Me.btnReturn, "前画面に戻ります")
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(-1, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(512, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "調査票作成一覧"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpYearAndGroupName
        '
        Me.grpYearAndGroupName.Controls.Add(Me.lblCountTitle)
        Me.grpYearAndGroupName.Controls.Add(Me.lblDoubleErrorMessage)
        Me.grpYearAndGroupName.Controls.Add(Me.lblErrorMessage)
        Me.grpYearAndGroupName.Controls.Add(Me.lblRowCount)
        Me.grpYearAndGroupName.Controls.Add(Me.dgvSurveyList)
        Me.grpYearAndGroupName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.grpYearAndGroupName.Location = New System.Drawing.Point(6, 18)
        Me.grpYearAndGroupName.Name = "grpYearAndGroupName"
        Me.grpYearAndGroupName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.grpYearAndGroupName.Size = New System.Drawing.Size(499, 583)
        Me.grpYearAndGroupName.TabIndex = 1
        Me.grpYearAndGroupName.TabStop = False
        Me.grpYearAndGroupName.Text = "年号XX年度　組合名　支部名"
        '
        'lblCountTitle
        '
        Me.lblCountTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lblCountTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCountTitle.Location = New System.Drawing.Point(52, 567)
        Me.lblCountTitle.Name = "lblCountTitle"
        Me.lblCountTitle.Size = New System.Drawing.Size(18, 14)
        Me.lblCountTitle.TabIndex = 2
        Me.lblCountTitle.Text = "件"
        Me.lblCountTitle.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoubleErrorMessage
        '
        Me.lblDoubleErrorMessage.AutoSize = True
        Me.lblDoubleErrorMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblDoubleErrorMessage.ForeColor = System.Drawing.Color.Green
        Me.lblDoubleErrorMessage.Location = New System.Drawing.Point(169, 567)
        Me.lblDoubleErrorMessage.Name = "lblDoubleErrorMessage"
        Me.lblDoubleErrorMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoubleErrorMessage.Size = New System.Drawing.Size(305, 12)
        Me.lblDoubleErrorMessage.TabIndex = 4
        Me.lblDoubleErrorMessage.Text = "※緑文字 = 記号･番号が重複しているデータがあります"
        Me.lblDoubleErrorMessage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblDoubleErrorMessage.Visible = False
        '
        'lblErrorMessage
        '
        Me.lblErrorMessage.AutoSize = True
        Me.lblErrorMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblErrorMessage.ForeColor = System.Drawing.Color.Blue
        Me.lblErrorMessage.Location = New System.Drawing.Point(91, 567)
        Me.lblErrorMessage.Name = "lblErrorMessage"
        Me.lblErrorMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblErrorMessage.Size = New System.Drawing.Size(383, 12)
        Me.lblErrorMessage.TabIndex = 3
        Me.lblErrorMessage.Text = "※青文字 = 都道府県･組合･支部コードが基本情報と一致していません"
        Me.lblErrorMessage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblRowCount
        '
        Me.lblRowCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.lblRowCount.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRowCount.Location = New System.Drawing.Point(11, 567)
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(43, 14)
        Me.lblRowCount.TabIndex = 1
        Me.lblRowCount.Text = "9,999"
        Me.lblRowCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvSurveyList
        '
        Me.dgvSurveyList.AllowUserToAddRows = False
        Me.dgvSurveyList.AllowUserToDeleteRows = False
        Me.dgvSurveyList.AllowUserToResizeColumns = False
        Me.dgvSurveyList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvSurveyList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSurveyList.ColumnHeadersHeight = 20
        Me.dgvSurveyList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSurveyList.Location = New System.Drawing.Point(9, 18)
        Me.dgvSurveyList.Name = "dgvSurveyList"
        Me.dgvSurveyList.ReadOnly = True
        Me.dgvSurveyList.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSurveyList.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSurveyList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvSurveyList.RowTemplate.Height = 17
        Me.dgvSurveyList.RowTemplate.ReadOnly = True
        Me.dgvSurveyList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSurveyList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvSurveyList.Size = New System.Drawing.Size(480, 547)
        Me.dgvSurveyList.StandardTab = True
        Me.dgvSurveyList.TabIndex = 0
        Me.dgvSurveyList.TabStop = False
        '
        'btnPrintSurveyList
        '
        Me.btnPrintSurveyList.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrintSurveyList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.btnPrintSurveyList.Location = New System.Drawing.Point(6, 605)
        Me.btnPrintSurveyList.Name = "btnPrintSurveyList"
        Me.btnPrintSurveyList.Size = New System.Drawing.Size(140, 27)
        Me.btnPrintSurveyList.TabIndex = 2
        Me.btnPrintSurveyList.Text = "調査票一覧印刷"
        Me.totSurveyList.SetToolTip(Me.btnPrintSurveyList, "上記の一覧を印刷します")
        Me.btnPrintSurveyList.UseVisualStyleBackColor = True
        '
        'prdSurverListDialog
        '
        Me.prdSurverListDialog.UseEXDialog = True
        '
        'frmSurveyList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnReturn
        Me.ClientSize = New System.Drawing.Size(510, 634)
        Me.Controls.Add(Me.btnPrintSurveyList)
        Me.Controls.Add(Me.grpYearAndGroupName)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnReturn)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSurveyList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSurveyList"
        Me.grpYearAndGroupName.ResumeLayout(False)
        Me.grpYearAndGroupName.PerformLayout()
        CType(Me.dgvSurveyList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grpYearAndGroupName As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintSurveyList As System.Windows.Forms.Button
    Friend WithEvents lblRowCount As System.Windows.Forms.Label
    Friend WithEvents dgvSurveyList As System.Windows.Forms.DataGridView
    Friend WithEvents prdSurverListDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents lblErrorMessage As System.Windows.Forms.Label
    Friend WithEvents lblDoubleErrorMessage As System.Windows.Forms.Label
    Friend WithEvents totSurveyList As System.Windows.Forms.ToolTip
    Friend WithEvents lblCountTitle As System.Windows.Forms.Label
End Class
