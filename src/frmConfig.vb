''' <summary>
''' A settings dialog that loads the stored values from clsMyIni into its controls and writes any
''' edited values back when OK is pressed. setDisp stores each value both as the shown value and in
''' the control's Tag, and compareData compares the two to detect unsaved edits. The combo data
''' sources are bound in Load before setDisp runs, so SelectedValue can match the stored codes.
''' After saving, setDisp refreshes every Tag, so the closing check no longer prompts.
''' </summary>
Public Class frmConfig

#Region "メンバー定義"
    'メッセージ処理クラス宣言
    Private _msgOut As New cls_Hj_MsgOutPut()

    Private _strErr As String
    Private _rtnMsg As MsgBoxResult
#End Region

    Private Sub frmConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            '未保存の場合、メッセージ表示
            If compareData() = False Then
                ' Answering No keeps the form open; any other answer lets it close and drops the
                ' edits. An exception raised in the check is swallowed, and the close goes ahead.
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01102", _strErr, "", "", "")
                If _rtnMsg = MsgBoxResult.No Then
                    'キャンセル以降の処理を行わない
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    '======================================
    'フォームLOAD時処理
    '======================================
    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームタイトル
        Me.Text = Application.ProductName & " Ver" & Application.ProductVersion.ToString

        'ラベル調整
        lblWareki.Text = CStr(dtCalender.Rows.Find(clsMyIni.Nengo)(3))

        ' Column 0 holds the code that is stored in settings and selected through SelectedValue,
        ' and column 1 holds the text shown; for riyou_cmb the text comes from column 2.
        cmbPrefectureNo.DataSource = dsCode.Tables("prefecture_cd")
        cmbPrefectureNo.DisplayMember = dsCode.Tables("prefecture_cd").Columns(1).ColumnName
        cmbPrefectureNo.ValueMember = dsCode.Tables("prefecture_cd").Columns(0).ColumnName

        cmbUseDivision.DataSource = dsCode.Tables("riyou_cmb")
        cmbUseDivision.DisplayMember = dsCode.Tables("riyou_cmb").Columns(2).ColumnName
        cmbUseDivision.ValueMember = dsCode.Tables("riyou_cmb").Columns(0).ColumnName

        '項目設定
        Call setDisp()
    End Sub

#Region "イベント処理"
    '登録ボタン押下時処理
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            'チェック処理
            If checkRequiredItem() = False Then
                Exit Sub
            End If

            ' Column 7 of the calendar row for the stored era is added to the entered year. For
            ' example, a column value of 2018 with year 6 gives 2024, which is rejected, while
            ' year 7 gives 2025 and passes. Non-numeric year text makes CInt throw, which ends in
            ' the M03101 message below.
            If CInt(dtCalender.Rows.Find(clsMyIni.Nengo)(7)) + CInt(txtYear.Text) < 2025 Then
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M02004", _strErr, "", "", "")
                txtYear.Select()
                Exit Sub
            End If

            '年度チェック
            If checkYear(clsMyIni.Nengo, txtYear.Text) = False Then
                ' This is only a confirmation: answering No returns focus to the year, and any
                ' other answer continues with the save.
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01002", _strErr, lblWareki.Text & txtYear.Text & "年度", "", "")
                If _rtnMsg = MsgBoxResult.No Then
                    txtYear.Select()
                    Exit Sub
                End If
            End If

            '設定変更時、登録処理実行
            If compareData() = False Then
                '項目設定
                Call pushData()
                clsMyIni.MakeDate = STRHIFUN   'アンインストール時の動作不良を防ぐために削除　再作成の場合は新規作成扱い
                clsMyIni.Save()

                ' Reloading resets every Tag to the saved value, so compareData returns True and
                ' FormClosing does not prompt when the OK result closes the form.
                Call setDisp()
            End If
            ' The OK result is set even when nothing changed and no save was made.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03101", ex, ex.Message, "", "")
        End Try
    End Sub

    '戻るボタン押下時処理
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'フォーム破棄
        ' The button's Cancel result closes a modal dialog; a Close too would ask twice under Mono.
        If Not Me.Modal Then Me.Close()
    End Sub

    '組合選択ボタン押下時処理
    Private Sub btnSelectUnion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectUnion.Click
        Try
            Dim fcSelectUnion As New frmSelectAssoc
            If fcSelectUnion.ShowDialog = Windows.Forms.DialogResult.OK Then
                '組合選択画面で選択された内容をセット
                txtAssocNo.Text = fcSelectUnion.strCode
                txtAssocName.Text = fcSelectUnion.strName
                ' Picking an association empties both lodge fields, so checkRequiredItem requires
                ' them to be entered again before saving.
                txtLodgeNo.Text = String.Empty
                txtLodgeName.Text = String.Empty
            End If
            fcSelectUnion.Dispose()
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub

#End Region

#Region "メソッド"

    '========================================
    '名前：setDisp()
    '機能：初期表示設定
    '返値：0:
    '========================================
    Private Function setDisp() As Integer
        ' Tag keeps the value as loaded and acts as the baseline for compareData; any control
        ' added to grpMain needs its Tag set here too.
        With clsMyIni
            txtYear.Text = .Nendo
            txtYear.Tag = .Nendo
            cmbPrefectureNo.SelectedValue = .PrefectureNo
            cmbPrefectureNo.Tag = .PrefectureNo
            txtAssocNo.Text = .AssocNo
            txtAssocNo.Tag = .AssocNo
            txtAssocName.Text = .AssocName
            txtAssocName.Tag = .AssocName
            txtLodgeNo.Text = .LodgeNo
            txtLodgeNo.Tag = .LodgeNo
            txtLodgeName.Text = .LodgeName
            txtLodgeName.Tag = .LodgeName
            cmbUseDivision.SelectedValue = .UseDivision
            cmbUseDivision.Tag = .UseDivision
        End With
        Return 0
    End Function

    '========================================
    '名前：pushData()
    '機能：データ退避処理
    '返値：0:
    '========================================
    Private Function pushData() As Integer
        ' Only the in-memory settings are updated here; the values are not validated, and
        ' clsMyIni.Save in btnOK_Click is what persists them.
        With clsMyIni
            .Nendo = txtYear.Text
            .AssocNo = txtAssocNo.Text
            .PrefectureNo = CStr(cmbPrefectureNo.SelectedValue)
            .AssocName = txtAssocName.Text
            .LodgeNo = txtLodgeNo.Text
            .LodgeName = txtLodgeName.Text
            .UseDivision = CStr(cmbUseDivision.SelectedValue)
        End With
        Return 0
    End Function

    '========================================
    '名前：checkRequiredItem()
    '機能：チェック(必須)
    '引数：なし
    '返値：False:チェックエラー　True:正常
    '========================================
    Private Function checkRequiredItem() As Boolean
        Dim strWork As String = String.Empty
        Dim strMsgCode As String = String.Empty
        ' This placeholder is replaced by the offending control whenever a message code is set.
        Dim wSelect As New Control

        '必須項目チェック
        Select Case True
            ' Select Case True stops at the first empty item in screen order, so one click shows
            ' at most one message. Empty text gives M02002, and a combo with no selection gives
            ' M02003.
            Case String.IsNullOrEmpty(txtYear.Text)
                strMsgCode = "M02002"
                wSelect = txtYear
            Case cmbPrefectureNo.SelectedIndex < 0
                strMsgCode = "M02003"
                wSelect = cmbPrefectureNo
            Case String.IsNullOrEmpty(txtAssocNo.Text)
                strMsgCode = "M02002"
                wSelect = txtAssocNo
            Case String.IsNullOrEmpty(txtAssocName.Text)
                strMsgCode = "M02002"
                wSelect = txtAssocName
            Case String.IsNullOrEmpty(txtLodgeNo.Text)
                strMsgCode = "M02002"
                wSelect = txtLodgeNo
            Case String.IsNullOrEmpty(txtLodgeName.Text)
                strMsgCode = "M02002"
                wSelect = txtLodgeName
            Case cmbUseDivision.SelectedIndex < 0
                strMsgCode = "M02003"
                wSelect = cmbUseDivision
        End Select

        '取得した値をセット
        If String.IsNullOrEmpty(strMsgCode) = False Then
            'メッセージ設定
            _msgOut.gl_DispMsgbox("1", "2", strMsgCode, _strErr, grpMain.Controls.Item("lbl" & MidB(wSelect.Name, 4, -1)).Text, "", "")
            'フォーカスセット
            wSelect.Select()
        End If

        ' Returns True only when every item passed and no message code was set.
        Return String.IsNullOrEmpty(strMsgCode)
    End Function

    Private Function compareData() As Boolean
        ' Only direct children of grpMain are checked, and the loop returns False at the first
        ' control whose value differs from its Tag.
        For Each fcCtrl As Control In grpMain.Controls
            '型がテキストボックスの場合
            If TypeOf fcCtrl Is TextBox Then
                If fcCtrl.Text <> fcCtrl.Tag Then Return False
            ElseIf TypeOf fcCtrl Is ComboBox Then
                ' Every ComboBox in grpMain must be a clsMyComboBox, or CType throws.
                If CType(fcCtrl, clsMyComboBox).SelectedValue <> fcCtrl.Tag Then Return False
            End If
        Next
        Return True
    End Function


#End Region

    

End Class
