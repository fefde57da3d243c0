<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectAssoc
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectAssoc))
        Me.dgvAssocList = New System.Windows.Forms.DataGridView()
        Me.assoc_cd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.assoc_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.totSelectAssoc = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvAssocList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvAssocList
        '
        Me.dgvAssocList.AllowUserToAddRows = False
        Me.dgvAssocList.AllowUserToDeleteRows = False
        Me.dgvAssocList.AllowUserToResizeColumns = False
        Me.dgvAssocList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAssocList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAssocList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAssocList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.assoc_cd, Me.assoc_name})
        Me.dgvAssocList.Location = New System.Drawing.Point(0, 0)
        Me.dgvAssocList.MultiSelect = False
        Me.dgvAssocList.Name = "dgvAssocList"
        Me.dgvAssocList.ReadOnly = True
        Me.dgvAssocList.RowHeadersVisible = False
        Me.dgvAssocList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAssocList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvAssocList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.PaleGreen
        Me.dgvAssocList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvAssocList.RowTemplate.Height = 17
        Me.dgvAssocList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAssocList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAssocList.Size = New System.Drawing.Size(370, 398)
        Me.dgvAssocList.StandardTab = True
        Me.dgvAssocList.TabIndex = 0
        '
        'assoc_cd
        '
        Me.assoc_cd.DataPropertyName = "assoc_cd"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.assoc_cd.DefaultCellStyle = DataGridViewCellStyle2
        Me.assoc_cd.HeaderText = "コード"
        Me.assoc_cd.Name = "assoc_cd"
        Me.assoc_cd.ReadOnly = True
        Me.assoc_cd.Width = 56
        '
        'assoc_name
        '
        Me.assoc_name.DataPropertyName = "assoc_name"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.assoc_name.DefaultCellStyle = DataGridViewCellStyle3
        Me.assoc_name.HeaderText = "名称"
        Me.assoc_name.Name = "assoc_name"
        Me.assoc_name.ReadOnly = True
        Me.assoc_name.Width = 292
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(218, 405)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(140, 27)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "戻  る"
        Me.totSelectAssoc.SetToolTip(Me.btnCancel, "前画面に戻ります")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(12, 405)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(140, 27)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "決  定"
        Me.totSelectAssoc.SetToolTip(Me.btnOK, "組合を決定します")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmSelectAssoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(370, 434)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.dgvAssocList)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectAssoc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "組合選択"
        CType(Me.dgvAssocList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvAssocList As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents assoc_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents assoc_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totSelectAssoc As System.Windows.Forms.ToolTip
End Class
