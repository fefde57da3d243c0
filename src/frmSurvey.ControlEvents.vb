' Drives the survey form's interactive behaviour: header combo boxes lock or unlock related
' combos, the dependent list grid validates birth year and month, recalculates age, opens rows one
' at a time and marks edited rows, and the error list grid shows details and highlights for the
' selected error. The buttons print, step through m_altHistory using the 1-based m_intHistoryIdx,
' rerun the error check, and insert, update or delete the record. m_intEditMode is shared by the
' OK, Delete and Print handlers and decides which branch each one takes. The delete button
' compacts the list by removing a row and appending a locked one, then renumbers through
' SetDependentListRow. Most handlers catch their own exceptions and report them through
' m_objMessage with a message code, so a failure leaves the form open.
Imports System.Drawing.Printing

Partial Class frmSurvey
    Inherits System.Windows.Forms.Form

#Region "コントロール宣言"

#End Region

#Region "変数宣言"

#End Region

#Region "イベント"

#Region "変更時のイベント"

    '''************************************
    ''' <summary>
    ''' ComboBox変更時イベント
    ''' </summary>
    '''************************************
    Private Sub cmbAssuredDivision_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAssuredDivision.SelectedIndexChanged
        Try

            ' The handler is wired only to cmbAssuredDivision, so the cast cannot meet another
            ' control type here.
            Dim objCombo As ComboBox = DirectCast(sender, ComboBox)

            ' The String test skips the Select whenever SelectedValue is not a String, such as
            ' Nothing while no item is chosen, so the dependent combos keep their current state in
            ' that case.
            If TypeOf (objCombo.SelectedValue) Is String Then

                ' "1" puts both boxes on their first item and disables them. "2" enables
                ' cmbSubscriber with its selection kept and disables cmbSeceder on its first
                ' item, "3" does the reverse, and any other string clears and enables both.
                Select Case objCombo.SelectedValue

                    Case "1"

                        Call LockComboBox(Me.cmbSubscriber, 0, False)
                        Call LockComboBox(Me.cmbSeceder, 0, False)

                    Case "2"

                        Call LockComboBox(Me.cmbSubscriber, -2, True)
                        Call LockComboBox(Me.cmbSeceder, 0, False)

                    Case "3"

                        Call LockComboBox(Me.cmbSubscriber, 0, False)
                        Call LockComboBox(Me.cmbSeceder, -2, True)

                    Case Else

                        Call LockComboBox(Me.cmbSubscriber, -1, True)
                        Call LockComboBox(Me.cmbSeceder, -1, True)

                End Select

            End If

        Catch exp As Exception
            ' Failures from LockComboBox land here and are not rethrown. A combo locked before the
            ' failure keeps its new state.
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

    '''************************************
    ''' <summary>
    ''' ComboBox変更時イベント
    ''' </summary>
    '''************************************
    Private Sub cmbCareInsurance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCareInsurance.SelectedIndexChanged
        Try

            Dim objCombo As ComboBox = DirectCast(sender, ComboBox)

            If TypeOf (objCombo.SelectedValue) Is String Then

                ' "1" puts cmbCareInsuranceException on its first item and disables it, "2" enables
                ' it with its selection kept, and any other string clears and enables it.
                Select Case objCombo.SelectedValue

                    ' The same two constants drive the CareInsurance column of the dependent grid
                    ' in CellEndEdit, so the header combo and the grid follow the same codes.
                    Case conCareInsurance_Correspond

                        Call LockComboBox(Me.cmbCareInsuranceException, 0, False)

                    Case conCareInsurance_Exclusion

                        Call LockComboBox(Me.cmbCareInsuranceException, -2, True)
                    Case Else

                        Call LockComboBox(Me.cmbCareInsuranceException, -1, True)

                End Select

            End If

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

    '''************************************
    ''' <summary>
    ''' セル内容が変更された時に発生します
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDependentList.CellValueChanged
        Try
            'RowIndexが-1の場合、イベントを抜ける
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            Dim dgvRow As DataGridViewRow = DirectCast(sender, DataGridView).Rows(e.RowIndex)

            ' Under Mono a combo box cell keeps the chosen item's text as its value; put the code back.
            Dim cmbColumn As DataGridViewComboBoxColumn = TryCast(DirectCast(sender, DataGridView).Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
            ' Only combo box columns take this path, and their DataSource must be a DataTable; any
            ' other source makes the DirectCast throw into the Catch below.
            If cmbColumn IsNot Nothing Then
                For Each drwItem As DataRow In DirectCast(cmbColumn.DataSource, DataTable).Rows
                    ' Object.Equals matches type as well as value. For example, a list row with
                    ' display "A" and value "1" turns a cell holding "A" into "1". The assignment
                    ' raises this event again, and that second pass finds no match unless some
                    ' display text equals "1".
                    If Object.Equals(drwItem(cmbColumn.DisplayMember), dgvRow.Cells(e.ColumnIndex).Value) Then
                        dgvRow.Cells(e.ColumnIndex).Value = drwItem(cmbColumn.ValueMember)
                    End If
                Next
            End If

            ' The combo conversion above has already run by this point, so only the two text
            ' columns are validated below, and every other column passes through unchanged.
            Select Case e.ColumnIndex

                ' Trace for input "abc": IsNumeric fails and the cell becomes "0". That assignment
                ' raises this event again, and on the second pass "0" parses back to "0", so
                ' nothing is set and the recursion stops.
                Case enmDependentColIdx.BirthDateYear
                    '======================================
                    '控除（家賃・地代）
                    '       数字チェック
                    '======================================
                    Dim dgvCell As DataGridViewCell = dgvRow.Cells(e.ColumnIndex)

                    ' Empty and non-numeric input both become "0".
                    If System.String.IsNullOrEmpty(dgvCell.Value) Then
                        '空白の場合、０を設定する
                        dgvCell.Value = "0"

                    ElseIf Not IsNumeric(dgvCell.Value) Then
                        '数字でない場合、０を設定する
                        dgvCell.Value = "0"

                    Else
                        ' Re-parsing strips leading zeros, e.g. "0012" becomes "12". A value
                        ' that IsNumeric accepts but Integer.Parse rejects, such as "1.5" or
                        ' one above Integer.MaxValue, throws and ends in the message in Catch.
                        ' Set only when it changes: Mono raises CellValueChanged for an equal value too.
                        If dgvCell.Value <> Integer.Parse(dgvCell.Value).ToString Then dgvCell.Value = Integer.Parse(dgvCell.Value).ToString

                    End If

                ' Worked range check for the month: "13" becomes "0", "-1" becomes "0", and "007"
                ' becomes "7". Each change raises this event once more, and that pass leaves the
                ' value alone.
                Case enmDependentColIdx.BirthDateMonth
                    '======================================
                    '控除（その他）
                    '======================================
                    Dim dgvCell As DataGridViewCell = dgvRow.Cells(e.ColumnIndex)

                    If System.String.IsNullOrEmpty(dgvCell.Value) Then
                        '空白の場合、０を設定する
                        dgvCell.Value = "0"

                    ElseIf Not IsNumeric(dgvCell.Value) Then
                        '数字でない場合、０を設定する
                        dgvCell.Value = "0"

                    ElseIf Not (0 <= Integer.Parse(dgvCell.Value) _
                                And Integer.Parse(dgvCell.Value) <= 12) Then
                        'ゼロ～１２でない場合、０を設定する
                        dgvCell.Value = "0"

                    Else
                        ' Values in range are re-parsed the same way, e.g. "07" becomes "7".
                        ' Set only when it changes: Mono raises CellValueChanged for an equal value too.
                        If dgvCell.Value <> Integer.Parse(dgvCell.Value).ToString Then dgvCell.Value = Integer.Parse(dgvCell.Value).ToString

                    End If
            End Select

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

    '''************************************
    ''' <summary>
    ''' セルの編集が終了した時に発生します
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDependentList.CellEndEdit
        Try
            ' True means that no value has been entered in this row yet. Clearing it does two
            ' things: it opens the next row, and it marks this row as existing.
            Dim blnEditEnabled As Boolean = True
            Dim objDgv As DataGridView = DirectCast(sender, DataGridView)
            Select Case e.ColumnIndex

                ' For these columns, any non-empty value counts as an entry. Leaving the cell
                ' empty changes nothing.
                Case enmDependentColIdx.Sex, enmDependentColIdx.Relationship, enmDependentColIdx.CommencingTime, enmDependentColIdx.CareInsuranceException
                    If objDgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                        blnEditEnabled = False
                    End If

                Case enmDependentColIdx.BirthDateEra, enmDependentColIdx.BirthDateYear, enmDependentColIdx.BirthDateMonth
                    '●生年月日から年齢を設定する
                    With objDgv.Rows(e.RowIndex)
                        ' The age is recalculated from the era, year and month each time any one
                        ' of the three finishes editing.
                        .Cells(enmDependentColIdx.BirthDateAge).Value = GetBirthDateAge(.Cells(enmDependentColIdx.BirthDateEra).Value, .Cells(enmDependentColIdx.BirthDateYear).Value, .Cells(enmDependentColIdx.BirthDateMonth).Value)
                    End With

                    ' The check looks only at the cell being edited. The age cell is written here
                    ' whatever the result, but that alone does not mark the row.
                    If objDgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                        blnEditEnabled = False
                    End If

                Case enmDependentColIdx.CareInsurance

                    ' The CareInsurance value is read from the cell that has just been committed.
                    Dim dgvRow As DataGridViewRow = objDgv.Rows(e.RowIndex)

                    Select Case dgvRow.Cells(e.ColumnIndex).Value

                        Case conCareInsurance_Correspond
                            '==========================================
                            '給付状況が「1」の場合、
                            '　＝　擬制理由を選択できないようにします。
                            '==========================================
                            Dim objExceptionCell As DataGridViewCell = dgvRow.Cells(enmDependentColIdx.CareInsuranceException)
                            ' Care insurance "1" forces the exclusion cell to "0" and locks it. "2"
                            ' unlocks it but keeps whatever value it held. Any other value
                            ' leaves the exclusion cell untouched.
                            objExceptionCell.Value = "0"
                            ' The lock is set on the single cell, not on the row. Because of that,
                            ' it survives the row-level ReadOnly changes made below and in the
                            ' delete handler.
                            objExceptionCell.ReadOnly = True

                            blnEditEnabled = False

                        Case conCareInsurance_Exclusion
                            '==========================================
                            '給付状況が「2」の場合、
                            '　＝　擬制理由を選択できるようにします。
                            '==========================================
                            dgvRow.Cells(enmDependentColIdx.CareInsuranceException).ReadOnly = False

                            ' Choosing Exclusion counts as an entry even though the exclusion cell
                            ' keeps its old value.
                            blnEditEnabled = False

                    End Select

            End Select

            ' The last row has no next row to open, so the guard skips this step for it.
            If e.RowIndex < objDgv.Rows.Count - 1 Then
                ' ReadOnly And blnEditEnabled can only clear the flag. Once this row gets a
                ' non-empty value, or a care insurance value of "1" or "2", the next row becomes
                ' editable. An edit that leaves the cell empty changes nothing, so rows open
                ' one at a time from the top.
                objDgv.Rows(e.RowIndex + 1).ReadOnly = objDgv.Rows(e.RowIndex + 1).ReadOnly And blnEditEnabled
            End If

            ' The flag is written only when this edit counted as an entry. An edit that leaves the
            ' cell empty does not reset a flag that is already set.
            If Not blnEditEnabled Then
                '変更があった行に対し既存フラグを設定する
                objDgv.Rows(e.RowIndex).Cells(enmDependentColIdx.EditInformation).Value = enmEditInfo.enumEditInfo_Existence
            End If

            objDgv = Nothing

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

#End Region

#Region "キー操作イベント"

    '''************************************
    ''' <summary>
    ''' キーアップ時に発生するイベント
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDependentList.KeyUp
        Try
            ' Keys arrive here after the grid has already moved the current cell. The column
            ' tested below is therefore the one where the key landed.
            Dim objDgv As DataGridView = DirectCast(sender, DataGridView)

            ' The row number, label and age columns act as labels. When a key lands on one, the
            ' focus is sent on toward the given column.
            Select Case objDgv.CurrentCell.ColumnIndex

                ' From the row number column, the focus goes on toward Sex.
                Case enmDependentColIdx.RowNumber

                    '****************************************
                    '　●氏名
                    '２列目に飛ばす
                    Call SkipLableColumn(objDgv, e, enmDependentColIdx.Sex)

                ' A key that lands on the year label goes on toward BirthDateMonth.
                Case enmDependentColIdx.BirthDateYearLable

                    '****************************************
                    '●生年月日
                    '６列目に飛ばす
                    Call SkipLableColumn(objDgv, e, enmDependentColIdx.BirthDateMonth)

                ' The month label and the age column both lead on toward Relationship.
                Case enmDependentColIdx.BirthDateMonthLable, enmDependentColIdx.BirthDateAge

                    '****************************************
                    '●年齢
                    '９列目に飛ばす
                    Call SkipLableColumn(objDgv, e, enmDependentColIdx.Relationship)

            End Select

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

    '''************************************
    ''' <summary>
    ''' コントロールからフォーカスが離れる際に発生するイベント
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDependentList.Leave
        Try
            Dim objDgv As DataGridView = DirectCast(sender, DataGridView)
            ' Deselecting the current cell removes the highlight once focus leaves the grid.
            ' CurrentCell itself stays as it is, so focus comes back to the same cell.
            objDgv.CurrentCell.Selected = False

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

#End Region

#Region "削除ボタン押下による行削除のイベント"

    '''************************************
    ''' <summary>
    ''' 行削除イベント
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDependentList.CellContentClick
        Try

            '****************************************
            ' 列時のコンテンツが行削除ボタンのセルの場合にのみ、行削除を行なう
            '****************************************
            If e.ColumnIndex = enmDependentColIdx.DeleteButton And e.RowIndex >= 0 Then

                ' The row count stays the same throughout: one blank row is appended for every row
                ' removed.
                Dim obj As DataGridView = DirectCast(sender, DataGridView)
                Dim dgvRow As DataGridViewRow

                ' Read-only rows are the ones not yet opened, so clicking their delete button does
                ' nothing.
                If Not obj.Rows(e.RowIndex).ReadOnly Then

                    '****************************************
                    ' 1.強制的に空の行を追加することで、現在選択した処理対象の行の選択を解除する
                    '****************************************
                    obj.Rows.Add()
                    ' Removing the row shifts every later row up by one. For example, with five
                    ' rows, deleting index 1 moves the old index 2 to index 1.
                    obj.Rows.Remove(obj.Rows(e.RowIndex))
                    ' The blank row appended above is now the last row. It is locked and flagged
                    ' as not existing, so it behaves like an unopened row.
                    dgvRow = obj.Rows(obj.RowCount - 1)
                    dgvRow.ReadOnly = True
                    dgvRow.Cells(enmDependentColIdx.EditInformation).Value = enmEditInfo.enumEditInfo_UnExistence
                    ' The row that moved into the deleted slot is opened for editing. If the last
                    ' row itself was deleted, this slot holds the appended blank row, which is
                    ' locked on the line above and then unlocked here.
                    obj.Rows(e.RowIndex).ReadOnly = False

                    '****************************************
                    ' 2.削除した行を詰める
                    '****************************************
                    For intRowIdx As Integer = 0 To obj.Rows.Count - 1
                        dgvRow = obj.Rows(intRowIdx)
                        ' Each row is passed its new index, so every row from the deletion point
                        ' down is set again with its updated position.
                        Call SetDependentListRow(dgvRow, intRowIdx)
                    Next

                End If
                obj = Nothing
            End If

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

#End Region

#Region "世帯員リストのセル描画・データエラー"

    '''************************************
    ''' <summary>
    ''' 世帯員リストセルの選択枠線制御イベント
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvDependentList.CellPainting
        Try
            ' Header cells, which have RowIndex -1, keep the grid's default painting.
            If e.RowIndex >= 0 Then
                Select Case e.ColumnIndex
                    ' These are the label-like columns that KeyUp skips over.
                    Case enmDependentColIdx.RowNumber, enmDependentColIdx.BirthDateYearLable, enmDependentColIdx.BirthDateMonthLable, enmDependentColIdx.BirthDateAge
                        '選択背景とフォーカス枠を描画しない
                        Dim pp As DataGridViewPaintParts = e.PaintParts And Not DataGridViewPaintParts.SelectionBackground And Not DataGridViewPaintParts.Focus
                        ' Paint draws everything except the selection background and focus
                        ' rectangle. The remaining parts still follow PaintParts.
                        e.Paint(e.ClipBounds, pp)
                        ' Handled stops the grid from painting the cell again with its default
                        ' parts.
                        e.Handled = True
                End Select
            End If

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

    '''************************************
    ''' <summary>
    ''' データエラー発生時に値を空にします
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvDependentList.DataError
        Try
            ' Because a DataError handler is attached, the grid does not show its own error
            ' dialog. The offending cell is emptied instead. Header rows are skipped.
            If e.RowIndex >= 0 Then
                DirectCast(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
            End If

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

#End Region

#Region "数字以外の入力制限（EditingTextBox）"

    '''************************************
    ''' <summary>
    ''' 控除（家賃・地代）・控除（その他）
    ''' のコントロールに対する数字以外の入力制限を行う
    ''' </summary>
    '''************************************
    Private Sub dgvDependentList_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvDependentList.EditingControlShowing
        Try

            ' CurrentCell is the cell whose editor is being shown, so its column decides which
            ' filter applies.
            Dim objCell As DataGridViewCell = DirectCast(sender, DataGridView).CurrentCell

            Dim objTextBox As TextBox = TryCast(e.Control, TextBox)
            If objTextBox IsNot Nothing Then
                ' The grid reuses one editing TextBox from cell to cell, so the digit filter
                ' is removed first. Otherwise it would pile up on repeated edits and keep
                ' filtering columns other than the birth year and month.
                RemoveHandler objTextBox.KeyPress, AddressOf ColumnTextBox_FormatNum
            End If

            Dim objCombo As ComboBox = TryCast(e.Control, ComboBox)
            If objCombo IsNot Nothing Then
                ' Mono's new list starts on the item that the column's list last stood on, goes from
                ' there to its first item on a value that it lacks and stays only the second time; it
                ' also leaves the focus on the grid, which then moves on the keys that the list takes.
                objCombo.SelectedValue = If(objCell.Value, "")
                objCombo.SelectedValue = If(objCell.Value, "")
                ' BeginInvoke queues Focus to run after this event and the grid's own handling
                ' have finished. Without that, the grid's handling would run afterwards and could
                ' take the focus back.
                Me.BeginInvoke(New MethodInvoker(AddressOf objCombo.Focus))
            End If

            ' Only the birth year and month columns get the digit filter; every other column
            ' keeps free text input.
            If (objCell.ColumnIndex = enmDependentColIdx.BirthDateYear) Or (objCell.ColumnIndex = enmDependentColIdx.BirthDateMonth) Then
                ' The DirectCast assumes that the year and month columns edit through a TextBox.
                ' Any other editor type there would throw into the Catch.
                If Not e.Control Is Nothing Then
                    AddHandler DirectCast(e.Control, System.Windows.Forms.TextBox).KeyPress, AddressOf ColumnTextBox_FormatNum
                End If
            End If

            objCell = Nothing

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

    '''************************************
    ''' <summary>
    ''' カラムテキスト数字以外入力チェック
    ''' </summary>
    '''************************************
    Private Sub ColumnTextBox_FormatNum(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try

            ' Char.IsControl lets Backspace and similar keys through. Char.IsDigit accepts any
            ' Unicode decimal digit, not only ASCII 0 to 9.
            If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            Else
                'KeyHandlerを既定の処理から除外する
                e.Handled = True
            End If

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub
#End Region

#Region "列ラベル列スキップ"

    '''************************************
    ''' <summary>ヘッダーに該当する列をスキップするためのイベント</summary>
    ''' <param name="p_objDataGridView">対象DataGridView</param>
    ''' <param name="p_objKeyEvent">キーイベント</param>
    ''' <param name="p_intTargetColumnIdx">移動先の列番号</param>
    '''<remarks>ヘッダーの列をスキップする</remarks>
    '''************************************
    Private Sub SkipLableColumn(ByVal p_objDataGridView As DataGridView _
                              , ByVal p_objKeyEvent As KeyEventArgs _
                              , ByVal p_intTargetColumnIdx As Integer _
                              )
        Try
            ' Only Tab and Enter are acted on. Any other key leaves the focus where it landed.
            Select Case p_objKeyEvent.KeyCode
                Case Keys.Tab
                    ' Sending one more Tab moves the focus past the label cell in the same
                    ' direction as the original Tab.
                    SendKeys.Send("{Tab}")
                Case Keys.Enter
                    ' Shift+Enter jumps straight to the target column, but only on a read-only
                    ' row. It sets Selected on that cell without assigning CurrentCell.
                    If p_objDataGridView.Rows(p_objDataGridView.CurrentCell.RowIndex).ReadOnly Then
                        If p_objKeyEvent.Shift Then
                            '指定列に飛ばす
                            p_objDataGridView.Rows(p_objDataGridView.CurrentCell.RowIndex).Cells(p_intTargetColumnIdx).Selected = True
                        Else
                            SendKeys.Send("{Tab}")
                        End If
                    Else
                        SendKeys.Send("{Tab}")
                    End If
            End Select

        Catch exp As Exception
            ' The exception is rethrown so that the calling KeyUp handler can report it under its
            ' own message code.
            Throw

        End Try
    End Sub
#End Region

#Region "エラーリストコントロールにフォーカス発生・消失イベント"

    '''************************************
    ''' <summary>
    ''' dgvErrorListコントロール
    ''' でマウスボタンが離された時に発生します。
    ''' </summary>
    '''************************************
    Private Sub dgvErrorList_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvErrorList.CellMouseUp
        Try
            Dim objDgv As DataGridView = DirectCast(sender, DataGridView)

            ' On an empty grid CurrentCell is Nothing, so the guard prevents reading it.
            If objDgv.Rows.Count > 0 Then
                objDgv.CurrentCell.Selected = True
            End If

            objDgv = Nothing

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub

    '''************************************
    ''' <summary>
    ''' dgvErrorListコントロール
    ''' にフォーカスが入った時に発生します。
    ''' </summary>
    '''************************************
    Private Sub dgvErrorList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvErrorList.Enter
        Try
            Dim objDgv As DataGridView = DirectCast(sender, DataGridView)

            If objDgv.Rows.Count > 0 Then
                ' Turning off MultiSelect keeps exactly one error row highlighted, which matches
                ' the single row that SelectionChanged displays.
                objDgv.MultiSelect = False
                objDgv.CurrentCell.Selected = True
            End If

            objDgv = Nothing

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub
#End Region

#Region "エラーリスト　キーボード操作制御"

    '''************************************
    ''' <summary>
    ''' エラーリストコントロール
    ''' にキー入力があった場合、
    ''' 入力を制御行なう
    ''' </summary>
    '''************************************
    Private Sub dgvErrorList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvErrorList.KeyDown
        Try
            '************************************
            '各キー制御
            '************************************
            Select Case e.KeyCode

                ' These keys are marked as handled so that the error list reacts to them no
                ' further. Keys not listed, such as Tab, pass through.
                Case Keys.Enter, Keys.ShiftKey, Keys.ControlKey, Keys.Space
                    '「Enter」「Shift」「Ctrl」「Space」は無効
                    e.Handled = True

                Case Keys.PageUp, Keys.PageDown, Keys.Left, Keys.Up, Keys.Right, Keys.Down
                    '「PageUp」「PageDown」「←」「↑」「→」「↓」は無効
                    e.Handled = True

                ' Modifier keys on their own are suppressed as well.
                Case Keys.LShiftKey, Keys.RShiftKey, Keys.LControlKey, Keys.RControlKey _
                   , Keys.Shift, Keys.Control, Keys.Alt
                    '複合キー（「Shift」,「LShift」,「RShift」,「Ctrl」,「LCtrl」,「RCtrl」,「Alt」　はすべて不能）
                    e.Handled = True

            End Select

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub
#End Region

#Region "エラーリスト選択イベント"

    '''************************************
    ''' <summary>
    ''' セル選択
    ''' </summary>
    '''************************************
    Private Sub dgvErrorList_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvErrorList.SelectionChanged _
                                        , dgvErrorList.Click
        Try
            ' SelectionChanged passes a plain EventArgs, so it always proceeds. A Click proceeds
            ' only for the left mouse button; for example, a right-click leaves the details
            ' unchanged.
            If Not TypeOf (e) Is MouseEventArgs OrElse CType(e, MouseEventArgs).Button = Windows.Forms.MouseButtons.Left Then
                Dim objDgv As DataGridView = DirectCast(sender, DataGridView)

                If objDgv.Rows.Count > 0 Then
                    ' The code relies on this column layout: column 2 is the message, 1 the code
                    ' passed to getErrDetailsMsg, 3 the error type, 4 the item count and 5 the
                    ' keys.
                    Me.txtErrorMsg.Text = objDgv.Item(2, objDgv.CurrentRow.Index).Value
                    Me.txtErrorDetail.Text = m_objErrTable.getErrDetailsMsg(objDgv.Item(1, objDgv.CurrentRow.Index).Value _
                                                                          , "2")

                    Dim strErrType As String = objDgv.Item(3, objDgv.CurrentRow.Index).Value
                    ' Column 5 holds keys separated by semicolons. For example, "A;B" splits into
                    ' the two keys "A" and "B", which SetBackColor then colours.
                    Dim strParentKeys() As String = Split(objDgv.Item(5, objDgv.CurrentRow.Index).Value, ";")
                    Me.lblErrorItemCount.Text = objDgv.Item(4, objDgv.CurrentRow.Index).Value

                    Call SetErrorTypeControl(Me.lblErrorItemCount, strErrType)

                    ' grpSub gets the colour for an empty type before SetBackColor runs. That
                    ' order lets the keys of the selected error replace the colouring left by the
                    ' previous selection.
                    Call SetBackColorControl(grpSub, clsMyColor.getErrorTypeBackColor(""))

                    Call SetBackColor(strParentKeys, strErrType)
                End If

                objDgv = Nothing
            End If

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub
#End Region

#Region "エラーリストセルの枠線制御用イベント(CellPainting)"

    '''************************************
    ''' <summary>
    ''' エラーリストセル選択枠線制御イベント
    ''' </summary>
    ''' <remarks>
    ''' セルのフォーカス枠線を描画しない
    ''' </remarks>
    '''************************************
    Private Sub dgvErrorList_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvErrorList.CellPainting
        Try
            If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
                ' The focus rectangle is removed for every data cell. Header cells keep their
                ' default painting.
                Dim pp As DataGridViewPaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus

                e.Paint(e.ClipBounds, pp)

                e.Handled = True

            End If

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03001", exp, exp.Message, "", "")

        End Try
    End Sub
#End Region

#Region "印刷処理ボタンOnClickイベント"

    '''************************************
    ''' <summary>
    ''' 印刷ボタン押下時のイベント
    ''' </summary>
    '''************************************
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try

            Dim blnParam As Boolean = False

            '編集モードにより変数を切り替える
            Select Case m_intEditMode
                ' In the Delete mode ShowErrorData gets False; in every other mode it gets True. A
                ' result of ErrDiv_Error blocks printing.
                Case clsMyVariable.OperationId.Delete
                    blnParam = False

                Case Else
                    blnParam = True

            End Select

            ' The returned division decides the branch. Any result other than ErrDiv_Error,
            ' warnings included, goes on to printing.
            Dim intResult As Integer = Me.ShowErrorData(blnParam)

            If intResult = enmErrorDivision.ErrDiv_Error Then
                'エラーメッセージを表示
                Call m_objMessage.gl_DispMsgbox("1", "2", "M02101", m_strMessage, "", "", "")

            Else
                '設定
                Me.pdcSurvey.DocumentName = clsMyWording.getDocumentName(clsMyWording.DocType.Survey)

                ' Page settings are rebuilt on every click, so a paper size chosen in the previous
                ' dialog does not carry over.
                Me.pdcSurvey.DefaultPageSettings = GetPageSettingsForSurvey()

                Me.prdDialog.Document = Me.pdcSurvey

                'ダイアログの表示
                If Me.prdDialog.ShowDialog() = DialogResult.OK Then

                    ' The paper size is read after the dialog closes. A paper other than A4 asks
                    ' M01001, and only a No answer cancels; any other answer prints.
                    If Me.pdcSurvey.DefaultPageSettings.PaperSize.Kind <> PaperKind.A4 Then
                        m_intMsgReturn = Me.m_objMessage.gl_DispMsgbox("1", "2", "M01001", m_strMessage, "", "", "")
                        If m_intMsgReturn = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If

                    ' M04001 is shown once Print returns, and only on the OK path.
                    Call Me.pdcSurvey.Print()

                    Call Me.m_objMessage.gl_DispMsgbox("1", "2", "M04001", m_strMessage, "", "", "")

                End If

            End If
        Catch exp As Exception
            ' This handler uses M03003, unlike the M03001 used by the grid handlers.
            Call m_objMessage.gl_DispMsgbox("M03003", exp, exp.Message, "", "")
        End Try
    End Sub

#End Region

#Region "履歴処理　戻る"

    '''************************************
    ''' <summary>
    ''' 戻る処理
    ''' </summary>
    ''' <remarks>
    ''' 【実行条件】
    ''' ・調査票登録画面で複数の履歴がある際に「戻る」ボタン押下
    ''' 【実行処理内容】
    ''' ・履歴の一つ前のデータを表示する
    ''' ・履歴の最初である場合
    '''   「戻る」ボタンを使用不能にする
    ''' </remarks>
    '''************************************
    Private Sub btnPushBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPushBack.Click
        Try
            '処理開始
            Cursor.Current = Cursors.WaitCursor

            '表示対象の履歴を特定
            m_intHistoryIdx -= 1
            ' The index is 1-based, while m_altHistory is 0-based. For example, stepping back from
            ' 3 to 2 reads element 1.
            Dim objHistoryData As Tyousahyou = DirectCast(m_altHistory(m_intHistoryIdx - 1), Tyousahyou)

            '世帯員リストの初期化
            Call Me.InitializeDependentList()

            'データを表示
            Call Me.ShowFormData(objHistoryData)

            'エラーデータを表示
            Call Me.ShowErrorData(False)

            ' At index 1 the oldest entry is on screen, so Back is disabled. Forward is always
            ' enabled below because there is now a later entry.
            If m_intHistoryIdx = 1 Then
                'ボタン制御
                Me.btnPushBack.Enabled = False
            End If

            Me.btnFreshStart.Enabled = True

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03105", exp, exp.Message, "", "")

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

#End Region

#Region "履歴処理　進む"

    '''************************************
    ''' <summary>
    ''' 進む処理
    ''' </summary>
    ''' <remarks>
    ''' 【実行条件】
    ''' ・調査票登録画面で複数の履歴がある際にボタン押下
    ''' 【実行処理内容】
    ''' ・履歴の一つ後のデータを表示する
    ''' ・履歴の最後である場合
    '''   ボタンを使用不能にする
    ''' </remarks>
    '''************************************
    Private Sub btnFreshStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreshStart.Click
        Try
            '処理開始
            Cursor.Current = Cursors.WaitCursor

            '表示対象の履歴を特定
            m_intHistoryIdx += 1
            ' For example, stepping forward from 2 to 3 reads element 2. The button is disabled
            ' once the index reaches Count, so the lookup never passes the last element.
            Dim objHistoryData As Tyousahyou = DirectCast(m_altHistory(m_intHistoryIdx - 1), Tyousahyou)

            '世帯員リストの初期化
            Call Me.InitializeDependentList()

            'データを表示
            Call Me.ShowFormData(objHistoryData)

            'エラーデータを表示
            Call Me.ShowErrorData(False)

            ' At Count the newest entry is on screen, so Forward is disabled.
            If m_intHistoryIdx = m_altHistory.Count Then
                Me.btnFreshStart.Enabled = False
            End If

            Me.btnPushBack.Enabled = True

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03106", exp, exp.Message, "", "")

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

#End Region

#Region "エラーチェックボタン"

    '''************************************
    ''' <summary>
    ''' エラーチェック用ボタン
    ''' クリックイベント
    ''' </summary>
    '''************************************
    Private Sub btnErrCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErrCheck.Click
        ' The error division returned by ShowErrorData is not used here; the call is made only for
        ' its display.
        Try
            '処理開始
            Cursor.Current = Cursors.WaitCursor

            'エラーデータ取得・表示処理
            Call Me.ShowErrorData(True)

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03103", exp, exp.Message, "", "")

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

#End Region

#Region "OKボタンOnClickイベント"

    '''************************************
    ''' <summary>
    ''' ＯＫボタンイベント
    ''' </summary>
    '''************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' Insert adds the record and keeps the form open, reloaded with fresh history.
            ' Update updates the record and closes the form. Other modes do nothing here.
            Select Case m_intEditMode
                Case clsMyVariable.OperationId.Insert

                    ' Nothing happens unless the required-item validation passes and the user
                    ' answers Yes to M01101.
                    If Me.ValidateNecessaryItem Then
                        Me.m_intMsgReturn = Me.m_objMessage.gl_DispMsgbox("1", "2", "M01101", Me.m_strMessage, "", "", "")

                        If Me.m_intMsgReturn = MsgBoxResult.Yes Then

                            Cursor.Current = Cursors.WaitCursor

                            '追加処理の実行
                            Call Me.AddSurveyData()

                            '組合員一覧をリロードする
                            DirectCast(Me.Owner, frmSearchData).ShowDataList()

                            '組合員データ処理年月日を削除
                            With clsMyIni
                                ' Emptying MakeDate and saving the settings follows every
                                ' successful insert, update or delete.
                                .MakeDate = ""
                                .Save()
                            End With

                            '画面の初期化
                            Call Me.InitializeForm()

                            '履歴の初期化
                            Call Me.InitializeHistory()

                            'ボタン制御
                            Call Me.ControlOperatioButton()

                            'データを再読み込み
                            Call Me.GetFormData(Me.m_LoadFormData)

                            'メッセージを表示
                            Call m_objMessage.gl_DispMsgbox("1", "2", "M04101", Me.m_strMessage, "", "", "")
                        End If
                    End If

                Case clsMyVariable.OperationId.Update

                    ' Same validation and confirmation as Insert, but the form closes after
                    ' reloading instead of being reset.
                    If Me.ValidateNecessaryItem Then
                        Me.m_intMsgReturn = Me.m_objMessage.gl_DispMsgbox("1", "2", "M01101", Me.m_strMessage, "", "", "")

                        If Me.m_intMsgReturn = MsgBoxResult.Yes Then

                            Cursor.Current = Cursors.WaitCursor

                            '更新処理の実行
                            Call Me.UpdateSurveyData()

                            '組合員一覧をリロードする
                            DirectCast(Me.Owner, frmSearchData).ShowDataList()

                            '組合員データ処理年月日を削除
                            With clsMyIni
                                .MakeDate = ""
                                .Save()
                            End With

                            'データの再読み込み
                            Call Me.GetFormData(Me.m_LoadFormData)

                            Me.Close()

                        End If
                    End If

            End Select

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03101", exp, exp.Message, "", "")

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

#End Region

#Region "削除ボタンOnClickイベント"

    '''************************************
    ''' <summary>
    ''' 削除ボタンイベント
    ''' </summary>
    '''************************************
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            Select Case m_intEditMode
                ' Only the Delete mode deletes. In other modes the button does nothing.
                Case clsMyVariable.OperationId.Delete

                    ' Only a Yes answer to M01103 deletes. The steps after deletion mirror Update:
                    ' the owner list is reloaded, MakeDate is cleared, the data is reloaded and
                    ' the form closes.
                    Me.m_intMsgReturn = Me.m_objMessage.gl_DispMsgbox("1", "2", "M01103", Me.m_strMessage, "", "", "")

                    If Me.m_intMsgReturn = MsgBoxResult.Yes Then

                        Cursor.Current = Cursors.WaitCursor

                        '削除処理の実行
                        Call Me.DeleteSurveyData()

                        '組合員一覧をリロードする
                        DirectCast(Me.Owner, frmSearchData).ShowDataList()

                        '組合員データ処理年月日を削除
                        With clsMyIni
                            .MakeDate = ""
                            .Save()
                        End With

                        'データの再読み込み
                        Call Me.GetFormData(Me.m_LoadFormData)

                        Me.Close()

                    End If

            End Select

        Catch exp As Exception
            Call m_objMessage.gl_DispMsgbox("M03102", exp, exp.Message, "", "")

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

#End Region

#Region "戻るボタンOnClickイベント"

    '''************************************
    ''' <summary>
    ''' 戻るボタンイベント
    ''' </summary>
    '''************************************
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Try
            ' The wait cursor is set here and restored in Finally, so it always returns to the
            ' default, even though the Catch is empty.
            Cursor.Current = Cursors.WaitCursor

            ' The button's Cancel result closes a modal dialog; a Close too would ask twice under Mono.
            If Not Me.Modal Then Me.Close()

        Catch ex As Exception
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#End Region

#End Region

End Class
