<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceptData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReceptData))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.lblFilePath = New System.Windows.Forms.Label
        Me.lblUseDivisionName = New System.Windows.Forms.Label
        Me.lblUseDivision = New System.Windows.Forms.Label
        Me.lblSubTitle = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.totReceptData = New System.Windows.Forms.ToolTip(Me.components)
        Me.ofdReceptData = New System.Windows.Forms.OpenFileDialog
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
        Me.lblTitle.Text = "データ受付"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.btnSelectFile)
        Me.grpMain.Controls.Add(Me.txtFilePath)
        Me.grpMain.Controls.Add(Me.lblFilePath)
        Me.grpMain.Controls.Add(Me.lblUseDivisionName)
        Me.grpMain.Controls.Add(Me.lblUseDivision)
        Me.grpMain.Controls.Add(Me.lblSubTitle)
        Me.grpMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpMain.Location = New System.Drawing.Point(3, 21)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(505, 130)
        Me.grpMain.TabIndex = 1
        Me.grpMain.TabStop = False
        '
        'btnSelectFile
        '
        Me.btnSelectFile.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSelectFile.Location = New System.Drawing.Point(420, 87)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(75, 24)
        Me.btnSelectFile.TabIndex = 5
        Me.btnSelectFile.Text = "参照"
        Me.totReceptData.SetToolTip(Me.btnSelectFile, "受付ファイルを選択します")
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFilePath.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFilePath.Location = New System.Drawing.Point(113, 89)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(300, 20)
        Me.txtFilePath.TabIndex = 4
        Me.totReceptData.SetToolTip(Me.txtFilePath, "受け付けるファイルを指定します")
        '
        'lblFilePath
        '
        Me.lblFilePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFilePath.Location = New System.Drawing.Point(20, 93)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(78, 12)
        Me.lblFilePath.TabIndex = 3
        Me.lblFilePath.Text = "受付ファイル"
        Me.lblFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUseDivisionName
        '
        Me.lblUseDivisionName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUseDivisionName.Location = New System.Drawing.Point(111, 58)
        Me.lblUseDivisionName.Name = "lblUseDivisionName"
        Me.lblUseDivisionName.Size = New System.Drawing.Size(362, 12)
        Me.lblUseDivisionName.TabIndex = 2
        Me.lblUseDivisionName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUseDivision
        '
        Me.lblUseDivision.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUseDivision.Location = New System.Drawing.Point(20, 58)
        Me.lblUseDivision.Name = "lblUseDivision"
        Me.lblUseDivision.Size = New System.Drawing.Size(78, 12)
        Me.lblUseDivision.TabIndex = 1
        Me.lblUseDivision.Text = "利用方法"
        Me.lblUseDivision.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.btnCancel.Location = New System.Drawing.Point(371, 155)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(140, 27)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "戻  る"
        Me.totReceptData.SetToolTip(Me.btnCancel, "前画面に戻ります")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(215, 155)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(140, 27)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "受  付"
        Me.totReceptData.SetToolTip(Me.btnOK, "選択したファイルのデータを受け付けます")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ofdReceptData
        '
        Me.ofdReceptData.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        Me.ofdReceptData.Title = "受付ファイルの選択"
        '
        'frmReceptData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(510, 184)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.lblTitle)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReceptData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents lblSubTitle As System.Windows.Forms.Label
    Friend WithEvents lblUseDivision As System.Windows.Forms.Label
    Friend WithEvents lblUseDivisionName As System.Windows.Forms.Label
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents totReceptData As System.Windows.Forms.ToolTip
    Friend WithEvents ofdReceptData As System.Windows.Forms.OpenFileDialog
End Class
