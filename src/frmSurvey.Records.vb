' Builds, edits and soft-deletes rows of m_objSurveyData.SurveyData from the form's text boxes,
' combo boxes and dependent grid, and calls Write on the whole set after each change. The add path
' numbers the new row one past the current row count. The update and delete paths find their rows
' by m_strRecordNumber and change them in place; delete only flags the row. The combo boxes and
' grid columns are bound to copied code tables so that SelectedValue returns the code column that
' the save methods read. The colour helpers walk the control tree under grpSub recursively and
' match each control's Tag against a target name string.
Option Explicit On

Partial Public Class frmSurvey
    Inherits System.Windows.Forms.Form

    '//********************************************************************
    '//機能   : 調査票データ追加処理
    '//戻り値 : なし
    '//********************************************************************
    Private Sub AddSurveyData()
        Try
            Dim dtbTarget As DataTable = Nothing
            Dim objDataRow As DataRow = Nothing
            Dim intRowCount As Integer = 0
            Dim strErrorDivision As String = ""
            Dim intDependentCount As Integer = 0
            Dim intYear As Integer
            Dim dtmSurveyYear As DateTime

            ' Finds the dtCalender row whose primary key is clsMyIni.Nengo and adds Nendo to the
            ' value in its column 7. For example, 1988 in column 7 and a Nendo of "5" give 1993.
            ' If no row has that key, Find returns Nothing and the indexer throws.
            intYear = CInt(dtCalender.Rows.Find(clsMyIni.Nengo)(7)) + CInt(clsMyIni.Nendo)
            ' Padding to four digits keeps the parsed text a full year, so 987 becomes "0987/1/1".
            ' Only the year part of dtmSurveyYear is used below.
            dtmSurveyYear = CDate(intYear.ToString("0000") + "/1/1")

            '//エラー区分を取得する
            GetErrorDivision(strErrorDivision)

            '//DBの参照設定
            dtbTarget = Me.m_objSurveyData.SurveyData
            ' NewRow only gives the row the table's schema; the row is not in the table until
            ' Rows.Add below. Because of this, the count on the next line does not include it.
            objDataRow = dtbTarget.NewRow
            intRowCount = dtbTarget.Rows.Count

            '//データ設定
            With objDataRow
                .Item("InvestigationVote_Year") = dtmSurveyYear.ToString("yyyy", getMyCulture)
                ' The record number is one more than the row count, zero-padded to ten digits, so
                ' 41 existing rows give "0000000042". Rows flagged by DeleteSurveyData stay in the
                ' table and are still counted.
                .Item("Record_Number") = (intRowCount + 1).ToString.PadLeft(10, "0"c)
                ' Make_Date holds only the creation day, while Update_Date holds the full
                ' timestamp. Both are formatted with the getMyCulture culture, and
                ' UpdateSurveyData and DeleteSurveyData later overwrite only Update_Date.
                .Item("Make_Date") = Now.ToString("yyyyMMdd", getMyCulture)
                .Item("Make_Division") = "2"
                .Item("Error_Division") = strErrorDivision
                .Item("Return_Existence") = ""
                .Item("RePunch_Flag") = ""
                .Item("Reserve_01") = ""
                ' A new row starts as not deleted; DeleteSurveyData is the only place here that
                ' sets this column to "1".
                .Item("Delete_Division") = "0"
                .Item("Update_Date") = Now.ToString("yyyyMMddHHmmss", getMyCulture)
                .Item("Data_Division") = "2"
                ' Prefecture, Assoc and Lodge are written only when a row is added.
                ' UpdateSurveyData never touches them, so they keep their creation values.
                .Item("Prefecture") = txtNowPrefectureNumber.Text
                .Item("Assoc") = txtNowAssoc.Text
                .Item("Lodge") = txtNowLodge.Text

                .Item("Insurancecard_Code") = txtInsuranceCard_Code.Text
                .Item("Insurancecard_Number") = txtInsuranceCard_Number.Text
                ' Each combo is left with SelectedIndex -1 after binding, so SelectedValue is
                ' Nothing until the user picks an item. CStr(Nothing) is Nothing, and that is the
                ' value passed on.
                .Item("Application_Division") = SetNothingToEmpty(CStr(cmbApplicationDivision.SelectedValue))
                .Item("Prefecture_Number") = SetNothingToEmpty(CStr(cmbPrefectureNo.SelectedValue))
                .Item("Business_Number") = SetNothingToEmpty(CStr(cmbBusinessNumber.SelectedValue))
                ' Thousands separators are stripped, so "1,234" is stored as "1234". The monthly
                ' reward and bonus fields are stored the same way.
                .Item("Business_Assured_Count") = Me.txtBusinessAssuredCount.Text.Replace(",", "")
                .Item("Sex") = SetNothingToEmpty(CStr(cmbSex.SelectedValue))
                .Item("BirthDate_Era") = SetNothingToEmpty(CStr(cmbBirthDate_Era.SelectedValue))
                .Item("Birthdate_Year") = Me.txtBirthDate_Year.Text
                .Item("Birthdate_Month") = Me.txtBirthDate_Month.Text
                .Item("Assured_Division") = SetNothingToEmpty(CStr(cmbAssuredDivision.SelectedValue))
                .Item("Qualifying_Age") = SetNothingToEmpty(CStr(cmbQualifyingAge.SelectedValue))
                .Item("Standard_Reward_Monthly") = Me.txtStandardRewardMonthly.Text.Replace(",", "")
                .Item("Standard_Bonus") = Me.txtStandardBonus.Text.Replace(",", "")
                .Item("Care_Insurance") = SetNothingToEmpty(CStr(cmbCareInsurance.SelectedValue))
                .Item("Care_Insurance_Exception") = SetNothingToEmpty(CStr(cmbCareInsuranceException.SelectedValue))
                .Item("Standard_Income_Application") = SetNothingToEmpty(CStr(cmbStandardIncomeApplication.SelectedValue))
                .Item("Subscriber") = SetNothingToEmpty(CStr(cmbSubscriber.SelectedValue))
                .Item("Seceder") = SetNothingToEmpty(CStr(cmbSeceder.SelectedValue))
                .Item("Part") = SetNothingToEmpty(CStr(cmbPart.SelectedValue))

                ' Grid row n maps to columns suffixed n+1, so grid row 0 fills Dependent_Sex_1 and
                ' so on. The table needs a column for every grid row, or Item throws. Suffixes
                ' beyond the grid's row count keep the defaults that NewRow gave them.
                For loopCount As Integer = 0 To Me.dgvDependentList.Rows.Count - 1
                    .Item("Dependent_Sex_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.Sex).Value))
                    .Item("Dependent_BirthDate_Era_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.BirthDateEra).Value))
                    .Item("Dependent_BirthDate_Year_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.BirthDateYear).Value))
                    .Item("Dependent_Birthdate_Month_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.BirthDateMonth).Value))
                    .Item("Dependent_Relationship_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.Relationship).Value))
                    .Item("Dependent_CommencingTime_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.CommencingTime).Value))
                    .Item("Dependent_Care_Insurance_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.CareInsurance).Value))
                    .Item("Dependent_Care_Insurance_Exception_" + (loopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.CareInsuranceException).Value))
                    ' The edit information cell is added by implicit conversion, so values
                    ' 1, 0 and 1 give a count of 2. A DBNull or non-numeric value throws.
                    intDependentCount += Me.dgvDependentList.Rows(loopCount).Cells(enmDependentColIdx.EditInformation).Value
                Next

                ' Dependent_Count is the sum of the edit information cells, not the number of grid
                ' rows.
                .Item("Dependent_Count") = intDependentCount.ToString

            End With

            '//データの格納
            With Me.m_objSurveyData
                ' The row joins the table only here, after all its columns are filled. Write is
                ' then called on the whole survey data object.
                .SurveyData.Rows.Add(objDataRow)
                '//データセットを更新する
                .Write()
            End With
        Catch ex As Exception
            ' Throw with no operand rethrows the same exception with its stack intact, leaving
            ' handling to the caller.
            Throw
        End Try
    End Sub

    '//********************************************************************
    '//機能   : 調査票データ更新処理
    '//戻り値 : なし
    '//********************************************************************
    Private Sub UpdateSurveyData()
        Try
            Dim drwTarget() As DataRow = Nothing
            Dim strErrorDivision As String = String.Empty
            Dim intDependentCount As Integer = 0
            Dim strKEY As String = String.Empty


            '//エラー区分を取得する
            GetErrorDivision(strErrorDivision)

            ' Select with this filter returns every row whose Record_Number equals the current
            ' record number. If none match, the loop below does nothing, but Write is still
            ' called.
            strKEY = "Record_Number = '" + Me.m_strRecordNumber + "'"
            drwTarget = Me.m_objSurveyData.SurveyData.Select(strKEY)

            '//DBの参照設定
            For LoopCount As Integer = 0 To drwTarget.Length - 1
                With drwTarget(LoopCount)

                    ' Only Error_Division and Update_Date are refreshed among the header columns.
                    ' Record_Number, Make_Date, Delete_Division and the location columns keep the
                    ' values written by AddSurveyData.
                    .Item("Error_Division") = strErrorDivision
                    .Item("Update_Date") = Now.ToString("yyyyMMddHHmmss", getMyCulture)

                    .Item("Insurancecard_Code") = txtInsuranceCard_Code.Text
                    .Item("Insurancecard_Number") = txtInsuranceCard_Number.Text
                    .Item("Application_Division") = SetNothingToEmpty(CStr(cmbApplicationDivision.SelectedValue))
                    .Item("Prefecture_Number") = SetNothingToEmpty(CStr(cmbPrefectureNo.SelectedValue))
                    .Item("Business_Number") = SetNothingToEmpty(CStr(cmbBusinessNumber.SelectedValue))
                    .Item("Business_Assured_Count") = Me.txtBusinessAssuredCount.Text.Replace(",", "")
                    .Item("Sex") = SetNothingToEmpty(CStr(cmbSex.SelectedValue))
                    .Item("BirthDate_Era") = SetNothingToEmpty(CStr(cmbBirthDate_Era.SelectedValue))
                    .Item("Birthdate_Year") = Me.txtBirthDate_Year.Text
                    .Item("Birthdate_Month") = Me.txtBirthDate_Month.Text
                    .Item("Assured_Division") = SetNothingToEmpty(CStr(cmbAssuredDivision.SelectedValue))
                    .Item("Qualifying_Age") = SetNothingToEmpty(CStr(cmbQualifyingAge.SelectedValue))
                    .Item("Standard_Reward_Monthly") = Me.txtStandardRewardMonthly.Text.Replace(",", "")
                    .Item("Standard_Bonus") = Me.txtStandardBonus.Text.Replace(",", "")
                    .Item("Care_Insurance") = SetNothingToEmpty(CStr(cmbCareInsurance.SelectedValue))
                    .Item("Care_Insurance_Exception") = SetNothingToEmpty(CStr(cmbCareInsuranceException.SelectedValue))
                    .Item("Standard_Income_Application") = SetNothingToEmpty(CStr(cmbStandardIncomeApplication.SelectedValue))
                    .Item("Subscriber") = SetNothingToEmpty(CStr(cmbSubscriber.SelectedValue))
                    .Item("Seceder") = SetNothingToEmpty(CStr(cmbSeceder.SelectedValue))
                    .Item("Part") = SetNothingToEmpty(CStr(cmbPart.SelectedValue))

                    ' This writes the same numbered dependent columns as AddSurveyData. Columns
                    ' for numbers above the grid's current row count are not cleared, so they keep
                    ' whatever they held before.
                    For DependentLoopCount As Integer = 0 To Me.dgvDependentList.Rows.Count - 1
                        .Item("Dependent_Sex_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.Sex).Value))
                        .Item("Dependent_BirthDate_Era_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.BirthDateEra).Value))
                        .Item("Dependent_BirthDate_Year_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.BirthDateYear).Value))
                        .Item("Dependent_Birthdate_Month_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.BirthDateMonth).Value))
                        .Item("Dependent_Relationship_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.Relationship).Value))
                        .Item("Dependent_CommencingTime_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.CommencingTime).Value))
                        .Item("Dependent_Care_Insurance_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.CareInsurance).Value))
                        .Item("Dependent_Care_Insurance_Exception_" + (DependentLoopCount + 1).ToString) = SetNothingToEmpty(CStr(Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.CareInsuranceException).Value))
                        ' Summed exactly as in AddSurveyData, so a DBNull or non-numeric edit
                        ' information cell throws here as well.
                        intDependentCount += Me.dgvDependentList.Rows(DependentLoopCount).Cells(enmDependentColIdx.EditInformation).Value
                    Next

                    .Item("Dependent_Count") = intDependentCount.ToString

                End With
            Next

            '//データセットを更新する
            Me.m_objSurveyData.Write()

        Catch ex As Exception
            Throw
        End Try
    End Sub

    '//********************************************************************
    '//機能   : 調査票データ削除処理
    '//戻り値 : なし
    '//********************************************************************
    Private Sub DeleteSurveyData()
        Try
            Dim drwTarget() As DataRow = Nothing
            Dim strErrorDivision As String = String.Empty
            Dim strKEY As String = String.Empty

            '//エラー区分を取得する
            GetErrorDivision(strErrorDivision)

            ' The same record-number filter as UpdateSurveyData, so every matching row is flagged.
            strKEY = "Record_Number = '" + Me.m_strRecordNumber + "'"
            drwTarget = Me.m_objSurveyData.SurveyData.Select(strKEY)

            For LoopCount As Integer = 0 To drwTarget.Length - 1
                With drwTarget(LoopCount)
                    ' Deletion is a flag only. The row stays in SurveyData, so later record
                    ' numbers from AddSurveyData still count it.
                    .Item("Delete_Division") = "1"
                    .Item("Error_Division") = strErrorDivision
                    .Item("Update_Date") = Now.ToString("yyyyMMddHHmmss", getMyCulture)
                End With
            Next

            '//データセットを更新する
            Me.m_objSurveyData.Write()

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Binds each header combo box and each dependent-grid combo column to a code table, with
    ''' column 1 as display text and column 0 as the value the save methods read. The era lists
    ''' instead use dtCalender, with display column 3, which the LoadCalender methods rewrite before
    ''' binding.
    ''' </summary>
    Private Sub SetComboBoxList()
        Try
            LoadComboBoxList(Me.cmbApplicationDivision, dsCode.Tables("application_kbn"), 1, 0)
            LoadComboBoxList(Me.cmbPrefectureNo, dsCode.Tables("prefecture_cd"), 1, 0)
            LoadComboBoxList(Me.cmbBusinessNumber, dsCode.Tables("bus_category_cd"), 1, 0)
            LoadComboBoxList(Me.cmbSex, dsCode.Tables("sex"), 1, 0)
            Me.LoadCalenderComboBoxList(Me.cmbBirthDate_Era, dtCalender, 3, 0)
            LoadComboBoxList(Me.cmbAssuredDivision, dsCode.Tables("insured_kbn"), 1, 0)
            LoadComboBoxList(Me.cmbQualifyingAge, dsCode.Tables("qualify_time_kbn"), 1, 0)
            LoadComboBoxList(Me.cmbCareInsurance, dsCode.Tables("kaigo_hkn"), 1, 0)
            LoadComboBoxList(Me.cmbCareInsuranceException, dsCode.Tables("kaigo_jyogai_cd"), 1, 0)
            LoadComboBoxList(Me.cmbStandardIncomeApplication, dsCode.Tables("kijun_shinsei"), 1, 0)
            LoadComboBoxList(Me.cmbSubscriber, dsCode.Tables("bef_med_insurance"), 1, 0)
            LoadComboBoxList(Me.cmbSeceder, dsCode.Tables("aft_med_insurance"), 1, 0)

            '//被扶養者リストのコンボボックス
            LoadComboBoxColumn(Me.dgvDependentList.Columns(enmDependentColIdx.Sex), dsCode.Tables("sex"), 1, 0)      '性別
            ' The era column goes through LoadCalenderComboBoxColumn, so its display text is the
            ' joined column 0 and column 3 text, while the value stays column 0.
            LoadCalenderComboBoxColumn(Me.dgvDependentList.Columns(enmDependentColIdx.BirthDateEra), dtCalender, 3, 0)                '生年月日（和暦）
            LoadComboBoxColumn(Me.dgvDependentList.Columns(enmDependentColIdx.Relationship), dsCode.Tables("kinship_kbn"), 1, 0)      '続柄
            LoadComboBoxColumn(Me.dgvDependentList.Columns(enmDependentColIdx.CommencingTime), dsCode.Tables("start_depend_kbn"), 1, 0) '扶養開始時異動事由
            LoadComboBoxColumn(Me.dgvDependentList.Columns(enmDependentColIdx.CareInsurance), dsCode.Tables("kaigo_hkn"), 1, 0)       '介護保険
            LoadComboBoxColumn(Me.dgvDependentList.Columns(enmDependentColIdx.CareInsuranceException), dsCode.Tables("kaigo_jyogai_cd"), 1, 0) '介護保険適用除外

            LoadComboBoxList(Me.cmbPart, dsCode.Tables("part_kbn"), 1, 0)

        Catch ex As Exception
            Throw
        End Try
    End Sub

    '//********************************************************************
    '//機能   : コンボボックスリストの設定処理
    '//戻り値 : なし
    '//********************************************************************
    Private Sub LoadComboBoxList(ByRef p_objComboBox As ComboBox, _
                                         ByVal p_dtbListData As DataTable, _
                                         ByVal p_intDisplayMember As Integer, _
                                         ByVal p_intValueMember As Integer)
        Try
            ' Each combo gets its own copy of the code table. Controls bound to the same DataTable
            ' share one position in the form's BindingContext, so without the copy, picking in one
            ' combo would move another bound to the same table.
            Dim dtbListData As DataTable = p_dtbListData.Copy

            With p_objComboBox
                .DataSource = dtbListData
                ' The index arguments are turned into column names. An index past the table's
                ' column count throws here, before any binding is complete.
                .DisplayMember = dtbListData.Columns(p_intDisplayMember).ColumnName
                .ValueMember = dtbListData.Columns(p_intValueMember).ColumnName
                ' Setting DataSource selects the first item. Resetting to -1 leaves no selection,
                ' so an untouched combo yields Nothing rather than the first code.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    '//********************************************************************
    '//機能   : コンボボックスカラムリストの設定処理
    '//戻り値 : なし
    '//********************************************************************
    Private Sub LoadComboBoxColumn(ByRef p_objComboColumn As DataGridViewColumn, _
                                         ByVal p_dtbListData As DataTable, _
                                         ByVal p_intDisplayMember As Integer, _
                                         ByVal p_intValueMember As Integer)

        Try
            Dim dtbListData As DataTable = p_dtbListData.Copy
            ' CType throws InvalidCastException if the passed column is not a
            ' DataGridViewComboBoxColumn. Cell values in the column must match ValueMember values,
            ' or the grid raises its DataError event when showing them.
            Dim objCombColumn As DataGridViewComboBoxColumn = CType(p_objComboColumn, DataGridViewComboBoxColumn)

            With objCombColumn
                .DataSource = dtbListData
                .DisplayMember = dtbListData.Columns(p_intDisplayMember).ColumnName
                .ValueMember = dtbListData.Columns(p_intValueMember).ColumnName
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Copies the calendar rows into a schema-only clone and rewrites column 3 for display before
    ''' binding. It expects at least eight columns that can hold strings, because every cell is
    ''' copied through ToString.
    ''' </summary>
    Private Sub LoadCalenderComboBoxList(ByRef p_objComboBox As ComboBox, _
                                         ByVal p_dtbListData As DataTable, _
                                         ByVal p_intDisplayMember As Integer, _
                                         ByVal p_intValueMember As Integer)
        Dim dtbTarget As DataTable
        Try
            ' Clone copies columns and constraints but no rows, so the loop fills dtbTarget
            ' itself, leaving dtCalender unchanged.
            dtbTarget = p_dtbListData.Clone

            For Each drwTarget As DataRow In p_dtbListData.Rows
                Dim drwNew As DataRow = Nothing
                drwNew = dtbTarget.NewRow
                drwNew(0) = drwTarget(0).ToString
                drwNew(1) = drwTarget(1).ToString
                drwNew(2) = drwTarget(2).ToString
                ' The display column becomes column 0, a space, then column 3, so values "A" and
                ' "B" show as "A B".
                drwNew(3) = drwTarget(0).ToString & " " & drwTarget(3).ToString
                drwNew(4) = drwTarget(4).ToString
                drwNew(5) = drwTarget(5).ToString
                drwNew(6) = drwTarget(6).ToString
                drwNew(7) = drwTarget(7).ToString
                dtbTarget.Rows.Add(drwNew)
                drwNew = Nothing
            Next

            With p_objComboBox
                .DataSource = dtbTarget
                .DisplayMember = dtbTarget.Columns(p_intDisplayMember).ColumnName
                .ValueMember = dtbTarget.Columns(p_intValueMember).ColumnName
                ' As in LoadComboBoxList, the era combo starts with nothing selected.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Builds the calendar rows exactly as LoadCalenderComboBoxList does, but binds the result to a
    ''' grid column, which has no selection to reset. A change to the row building must be made in
    ''' both methods.
    ''' </summary>
    Private Sub LoadCalenderComboBoxColumn(ByRef p_objComboColumn As DataGridViewColumn, _
                                         ByVal p_dtbListData As DataTable, _
                                         ByVal p_intDisplayMember As Integer, _
                                         ByVal p_intValueMember As Integer)
        Dim dtbTarget As DataTable
        Try
            dtbTarget = p_dtbListData.Clone

            For Each drwTarget As DataRow In p_dtbListData.Rows
                Dim drwNew As DataRow = Nothing
                drwNew = dtbTarget.NewRow
                drwNew(0) = drwTarget(0).ToString
                drwNew(1) = drwTarget(1).ToString
                drwNew(2) = drwTarget(2).ToString
                drwNew(3) = drwTarget(0).ToString & " " & drwTarget(3).ToString
                drwNew(4) = drwTarget(4).ToString
                drwNew(5) = drwTarget(5).ToString
                drwNew(6) = drwTarget(6).ToString
                drwNew(7) = drwTarget(7).ToString
                dtbTarget.Rows.Add(drwNew)
                drwNew = Nothing
            Next

            Dim objCombColumn As DataGridViewComboBoxColumn = CType(p_objComboColumn, DataGridViewComboBoxColumn)

            With objCombColumn
                .DataSource = dtbTarget
                .DisplayMember = dtbTarget.Columns(p_intDisplayMember).ColumnName
                .ValueMember = dtbTarget.Columns(p_intValueMember).ColumnName
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    '***************************
    'コントロールロック処理
    '***************************
    Private Sub LockComboBox(ByVal p_cmbComboBox As ComboBox, ByVal p_intSelectedIndex As Integer, ByVal p_blnEnabled As Boolean)
        Try
            With p_cmbComboBox
                ' Any index of -1 or more is applied, so -1 clears the selection. Passing -2 or
                ' lower leaves the current selection as it is and changes only Enabled.
                If p_intSelectedIndex > -2 Then
                    .SelectedIndex = p_intSelectedIndex
                End If
                .Enabled = p_blnEnabled
                .BackColor = .BackColor
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub SetErrorTypeControl(ByVal p_objControl As Control, ByVal p_strCode As String)
        Try
            ' Both colours come from clsMyColor for the same error code, so the control's text and
            ' background are set as a pair.
            p_objControl.ForeColor = clsMyColor.getErrorTypeForeColor(p_strCode)
            p_objControl.BackColor = clsMyColor.getErrorTypeBackColor(p_strCode)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    '//Ｈａｓｈｔａｂｌｅタイプを使用して一括設定
    Private Sub SetBackColor(ByVal p_htbTarget As Hashtable)
        Try
            ' Each Hashtable key is a target name string and its value is the error code whose
            ' background colour is applied. Every key searches the whole grpSub tree.
            For Each key As String In p_htbTarget.Keys
                SetBackColorControl(Me.grpSub, key, clsMyColor.getErrorTypeBackColor(CStr(p_htbTarget.Item(key))))
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    '//文字列の配列を使用して一括設定
    Private Sub SetBackColor(ByVal p_strTarget() As String, ByVal p_strCode As String)
        Try
            ' The loop uses the array's own bounds, so an empty array sets nothing. Every name
            ' gets the colour of the single p_strCode.
            For LoopCount As Integer = p_strTarget.GetLowerBound(0) To p_strTarget.GetUpperBound(0)
                SetBackColorControl(Me.grpSub, p_strTarget(LoopCount), clsMyColor.getErrorTypeBackColor(p_strCode))
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    '//ＩＮＤＥＸのチェックあり
    '//p_objControl	 ：設定元コントロール
    '//p_strTarget	 ：設定するカラムのNAME
    '//p_clrBackColor：背景色
    Private Sub SetBackColorControl(ByVal p_objControl As Control, ByVal p_strTarget As String, ByVal p_clrBackColor As System.Drawing.Color)
        Try
            ' Recurses into every child, so controls nested in panels or group boxes inside grpSub
            ' are also reached. A control whose Tag is a substring of the target matches, so a Tag
            ' of "Sex" also matches "Dependent_Sex_1".
            For Each objControl As Control In p_objControl.Controls
                '//指定されたNAME名（p_strTarget）にコントロールのTagが含まれている場合に
                If Not String.IsNullOrEmpty(CStr(objControl.Tag)) AndAlso p_strTarget.IndexOf(objControl.Tag) >= 0 Then
                    '//背景色を設定する
                    objControl.BackColor = p_clrBackColor
                End If
                '//自分自身が持つSubContorl
                SetBackColorControl(objControl, p_strTarget, p_clrBackColor)

                ' Grid columns are not in Controls, so DataGridViews are also passed to
                ' SetBackColorColumn with the same target and colour.
                If TypeOf (objControl) Is DataGridView Then
                    SetBackColorColumn(objControl, p_strTarget, p_clrBackColor)
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    '//ＩＮＤＥＸのチェックなし
    '//p_objControl	 ：設定元コントロール
    '//p_clrBackColor：背景色
    Private Sub SetBackColorControl(ByVal p_objControl As Control, ByVal p_clrBackColor As System.Drawing.Color)
        Try
            For Each objControl As Control In p_objControl.Controls
                ' With no name to match, every control under p_objControl that has any non-empty
                ' Tag gets the colour, at every depth of the tree.
                If Not String.IsNullOrEmpty(CStr(objControl.Tag)) Then
                    '//そのコントロールにTagが設定されている場合背景色を設定する
                    objControl.BackColor = p_clrBackColor
                End If
                '//自分自身が持つSubContorl
                SetBackColorControl(objControl, p_clrBackColor)

                ' Grids also have their columns coloured through the matching SetBackColorColumn
                ' overload, since the Controls walk does not reach them.
                If TypeOf (objControl) Is DataGridView Then
                    SetBackColorColumn(objControl, p_clrBackColor)
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
