' Supports a survey form that edits a grid of dependents, shows each dependent's age, prepares
' printing, keeps an undo history and grades input errors. Each grid row gets cell tags of the
' form "Cnn-row" from SetDependentListRow, and SetBackColorColumn reads those tags back to colour
' cells. Age display runs GetBaseDate, then GetBirthDate, then ValidateBirthDate (through
' GetDateYears), and all of them read era rows from mdlDefine.dtCalender by key. The print helpers
' fill the shared m_htbPrintData table and page settings, and m_altHistory with m_intHistoryIdx
' together hold the history state.
Imports System.Drawing.Printing
Partial Public Class frmSurvey
    Inherits System.Windows.Forms.Form

#Region "構造体[enmDependentColIdx]"
    ''' <summary>
    ''' 扶養者情報一覧の列インデックスの順序
    ''' </summary>
	Private Enum enmDependentColIdx
		''' <summary>
		''' Members must follow the grid's column order, because SetDependentListRow and
		''' SetBackColorColumn index cells by these values; by this order Relationship is column 9
		''' and EditInformation is column 13.
		''' </summary>
		DeleteButton                                           '削除ボタン
		RowNumber                                              '行番号
		Sex
		BirthDateEra                                           '生年月日-元号
		BirthDateYear                                          '生年月日-年
		BirthDateYearLable                                     '生年月日-年-ラベル
		BirthDateMonth                                         '生年月日-月
		BirthDateMonthLable                                    '生年月日-月-ラベル
		BirthDateAge                                           '生年月日-年齢
		Relationship                                           '被保険者との続柄
		CommencingTime
		CareInsurance
		CareInsuranceException                                 '介護保険適用除外者に○
		EditInformation                                        '編集情報（表示されない）
	End Enum

#End Region

#Region "構造体[enmErrorDivision]"
    ''' <summary>
    ''' エラー区分
    ''' </summary>
    Private Enum enmErrorDivision
        ''' <summary>
        ''' Default values are 0, 1 and 2; GetErrorDivision assigns them into a String parameter, so
        ''' the caller receives their numeric text.
        ''' </summary>
        ErrDiv_Normal
        ErrDiv_Error
        ErrDiv_Warning
	End Enum

#End Region

#Region "構造体[enmEditInfo]"
    ''' <summary>
    ''' 編集情報
    ''' </summary>
    Private Enum enmEditInfo
        ''' <summary>
        ''' Values are 0 for UnExistence and 1 for Existence.
        ''' </summary>
        enumEditInfo_UnExistence
        enumEditInfo_Existence

    End Enum


#End Region

#Region "Property"

#End Region

#Region "Method"

#Region "色設定処理"
    ''' <summary>
    ''' 指定されたコントロールに対して、指定された色を設定する
    ''' </summary>
    ''' <param name="p_objControl">設定対象のコントロール</param>
    ''' <param name="p_strTarget">設定対象</param>
    ''' <param name="p_clrBackColor">設定する色</param>
    ''' <remarks></remarks>
    Private Sub SetBackColorColumn(ByVal p_objControl As Control, ByVal p_strTarget As String, ByVal p_clrBackColor As Color)
		' Reads a tag such as "C05-3" as a column code and a 1-based row number; "C05-3" colours
		' row index 2, column 9 (Relationship).
		Try
			Dim arrStrTarget() As String = Nothing
			Dim intTargetRowNumber As Integer = 0
            Dim intTargetColNumber As Integer = 0

            '設定可能な文字列に分解できない場合、終了する
            arrStrTarget = Split(p_strTarget, "-")
            ' A target with no "-" splits into one element, so the call does nothing.
            If arrStrTarget.Length <= 1 Then
                Exit Sub
            End If

            ' The cast throws for any control that is not a DataGridView; the rethrow passes that
            ' to the caller. Only the grid named dgvDependentList is handled, compared
            ' case-insensitively.
            If CType(p_objControl, DataGridView).Name.ToLower = "dgvdependentlist" Then
                '行番号の設定
                intTargetRowNumber = Integer.Parse(arrStrTarget(1)) - 1

                ' A code not listed here leaves the column at 0, which is the delete-button cell.
                Select Case arrStrTarget(0)
                    Case "C01"
                        intTargetColNumber = enmDependentColIdx.Sex
                    Case "C02"
                        intTargetColNumber = enmDependentColIdx.BirthDateEra
                    Case "C03"
                        intTargetColNumber = enmDependentColIdx.BirthDateYear
                    Case "C04"
                        intTargetColNumber = enmDependentColIdx.BirthDateMonth
                    Case "C05"
                        intTargetColNumber = enmDependentColIdx.Relationship
                    Case "C06"
                        intTargetColNumber = enmDependentColIdx.CommencingTime
                    Case "C07"
                        intTargetColNumber = enmDependentColIdx.CareInsurance
                    Case "C08"
                        intTargetColNumber = enmDependentColIdx.CareInsuranceException
                End Select

                ' A non-numeric or out-of-range row part throws from Integer.Parse or from the
                ' Rows indexer.
                CType(p_objControl, DataGridView).Rows(intTargetRowNumber).Cells(intTargetColNumber).Style.BackColor = p_clrBackColor
                ' Mono does not repaint a cell when its style changes.
                CType(p_objControl, DataGridView).InvalidateCell(intTargetColNumber, intTargetRowNumber)

            End If
        Catch ex As Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' 全てのコントロールに対して、指定された色を設定する
	''' </summary>
	''' <param name="p_objControl">設定対象のコントロール</param>
	''' <param name="p_clrBackColor">設定する色</param>
	''' <remarks></remarks>
    Private Sub SetBackColorColumn(ByVal p_objControl As Control, ByVal p_clrBackColor As Color)
        ' Colours only cells whose Tag is non-empty, which are the eight input cells tagged by
        ' SetDependentListRow. Untagged cells such as the age, the labels and the edit information
        ' keep their colour.
        Try
            Dim dgv As DataGridView = CType(p_objControl, DataGridView)

            For Each dataGridRow As DataGridViewRow In dgv.Rows
                For Each celldata As DataGridViewCell In dataGridRow.Cells
                    If Not String.IsNullOrEmpty(celldata.Tag) Then
                        celldata.Style.BackColor = p_clrBackColor
                    End If
                Next
            Next
            ' One invalidate of the whole grid covers every cell changed in the loop.
            dgv.Invalidate()    ' Mono does not repaint a cell when its style changes.
        Catch ex As Exception
            Throw

        End Try
    End Sub

#End Region

#Region "生年月日[年齢]を表示文字列へ変換して返す"
    ''' <summary>
    ''' 生年月日[年齢]を表示文字列へ変換して返す
    ''' </summary>
    ''' <param name="p_strBirthDate_Era">生年月日[元号]</param>
    ''' <param name="p_strBirthDate_Year">生年月日[年]</param>
    ''' <param name="p_strBirthDate_Month">生年月日[月]</param>
    ''' <returns>表示文字列</returns>
    ''' <remarks></remarks>
    Private Function GetBirthDateAge(ByVal p_strBirthDate_Era As String, ByVal p_strBirthDate_Year As String, ByVal p_strBirthDate_Month As String) As String
        ' Returns "(NNN歳)" with the age padded on the left to width 3. If the base date, the birth
        ' date or the era range check fails, the age stays "0".
        Try
            Dim strRetAge As String = "0"
            Dim strRetValue As String = String.Empty
            Dim dtmTargetBirthDate As Date = Nothing
            Dim dtmBaseDate As Date = Nothing

            '基準年月日の妥当性チェック
            If GetBaseDate(dtmBaseDate) Then
                '対象年月日を求める
                If GetBirthDate(p_strBirthDate_Era, p_strBirthDate_Year, p_strBirthDate_Month, dtmTargetBirthDate) Then
                    '生年月日の妥当性チェック
                    If ValidateBirthDate(p_strBirthDate_Era, dtmTargetBirthDate) Then
                        Dim lngAge As Long = 0
                        '誕生月が基準月以前
                        If (dtmTargetBirthDate.Month * 100) + dtmTargetBirthDate.Day <= (dtmBaseDate.Month * 100) + dtmBaseDate.Day Then
                            lngAge = DateDiff(DateInterval.Year, dtmTargetBirthDate, dtmBaseDate)
                            '誕生月が基準月より後
                        Else
                            lngAge = DateDiff(DateInterval.Year, dtmTargetBirthDate, dtmBaseDate) - 1
                        End If
                        ' A birth date after the base date gives a negative count, which is shown
                        ' as 0.
                        If lngAge < 0 Then
                            lngAge = 0
                        End If
                        strRetAge = lngAge.ToString
                    End If
                End If
            End If
            ' "39" becomes " 39" and then "( 39歳)"; ages of three digits or more are not padded.
            strRetValue = String.Format("({0}歳)", strRetAge.PadLeft(3, " "c))
            Return strRetValue
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region "基準年月日を取得する"
    ''' <summary>
    ''' 基準年月日を取得する
    ''' </summary>
    ''' <param name="p_dtmBaseDate">基準年月日</param>
    ''' <returns>取得の可否</returns>
    ''' <remarks>基準年月日は、当年度の9月30日とする</remarks>
    Private Function GetBaseDate(ByRef p_dtmBaseDate As Date) As Boolean
        ' Builds the text "YYYY/9/30", where YYYY is column 7 of the era row for clsMyIni.Nengo
        ' plus clsMyIni.Nendo, padded to four digits. The text is then converted to Date on
        ' assignment. If column 7 holds 2000 and Nendo is 3, the result is 2003/09/30.
        Dim blnRet As Boolean = False
        Try
            ' Rows.Find returns Nothing for an unknown era key, which makes this line throw. The
            ' method therefore either returns True or throws, and never returns False.
            p_dtmBaseDate = (CInt(mdlDefine.dtCalender.Rows.Find(clsMyIni.Nengo).Item(7)) + CInt(clsMyIni.Nendo)).ToString("0000") & _
            "/" & 9 & "/" & 30
            blnRet = True
        Catch ex As Exception
            Throw
        End Try
        Return blnRet
    End Function

#End Region

#Region "生年月日の有効性チェック"
    ''' <summary>
    ''' 該当の生年月日が有効な生年月日なのか判定する
    ''' </summary>
    ''' <param name="p_strBirthDate_Era">生年月日[元号]</param>
    ''' <param name="p_strBirthDate_Year">生年月日[年]</param>
    ''' <param name="p_strBirthDate_Month">生年月日[月]</param>
    ''' <param name="p_dtmBirthDate">生年月日</param>
    ''' <returns>生年月日の取得可否</returns>
    ''' <remarks></remarks>
    Private Function GetBirthDate(ByVal p_strBirthDate_Era As String, ByVal p_strBirthDate_Year As String, ByVal p_strBirthDate_Month As String, ByRef p_dtmBirthDate As Date) As Boolean
        ' Year and month must be non-empty, numeric and not "0". The day is always 1, so ages are
        ' computed from the first of the birth month.
        Try
            Dim blnRet As Boolean = False

            '空文字、0年0月等には対応しない
            If Not String.IsNullOrEmpty(p_strBirthDate_Era) AndAlso _
                Not String.IsNullOrEmpty(p_strBirthDate_Year) AndAlso _
                Not p_strBirthDate_Year = "0" AndAlso IsNumeric(p_strBirthDate_Year) AndAlso _
                Not String.IsNullOrEmpty(p_strBirthDate_Month) AndAlso _
                Not p_strBirthDate_Month = "0" AndAlso IsNumeric(p_strBirthDate_Month) Then

                'エラーの回避
                Try
                    ' The Western year is column 7 of the era row plus the era year. An unknown
                    ' era, or a month such as 13, fails here. The inner Catch turns that failure
                    ' into a False result and leaves the output date unchanged.
                    p_dtmBirthDate = (CInt(mdlDefine.dtCalender.Rows.Find(p_strBirthDate_Era).Item(7)) + CInt(p_strBirthDate_Year)).ToString("0000") & _
                    "/" & p_strBirthDate_Month & "/" & 1
                    blnRet = True
                Catch ex As Exception
                End Try
            End If
            Return blnRet
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
	''' 該当の生年月日が有効な生年月日なのか判定する
	''' </summary>
	''' <param name="p_strBirthDate_Era">生年月日[元号]</param>
	''' <param name="p_dtmBirthDate">生年月日</param>
	''' <returns>判定結果</returns>
	''' <remarks></remarks>
	Private Function ValidateBirthDate(ByVal p_strBirthDate_Era As String, ByRef p_dtmBirthDate As Date) As Boolean
		' Compares dates at month precision through GetDateYears, so the day is ignored.
		' Start_Date and End_Date are read as yyyyMMdd text. An era key that is not in the table
		' returns False.
		Dim blnRet As Boolean = False
		Dim drwTarget As DataRow = Nothing
		Try
			drwTarget = mdlDefine.dtCalender.Rows.Find(p_strBirthDate_Era)
			If Not drwTarget Is Nothing Then
				Dim dblTargetDate As Double = 0.0
				Dim dblStartDate As Double = 0.0
				Dim dblEndDate As Double = 0.0

				'年の次元まで落とした値で、期間内判定を行う
				dblTargetDate = GetDateYears(p_dtmBirthDate.ToString("yyyyMMdd"))
				dblStartDate = GetDateYears(CType(drwTarget("Start_Date"), String))
				dblEndDate = GetDateYears(CType(drwTarget("End_Date"), String))

				'対象元号の有効期間内にあるかの判定
				If dblTargetDate >= dblStartDate And dblTargetDate <= dblEndDate Then
					blnRet = True
				End If
			End If
			Return blnRet
		Catch ex As Exception
			Throw
		End Try
	End Function

#End Region

#Region "Double型で返される年月日を年の次元までに落とした値として返す"
    ''' <summary>
    ''' Double型で返される年月日を年の次元までに落とした値として返す
    ''' </summary>
    ''' <param name="p_strDate">年月日</param>
    ''' <returns>年の次元まで落とした値</returns>
    ''' <remarks></remarks>
    Private Function GetDateYears(ByVal p_strDate As String) As Double
        ' Dividing by 100 and taking the floor drops the last two digits, so 20190430 becomes
        ' 201904. Text that does not parse as a number gives 0.
        Try
            Dim dblDateYears As Double = 0
            Dim dblDateValue As Double = 0.0
            If Double.TryParse(p_strDate, dblDateValue) Then
                dblDateYears = Math.Floor(dblDateValue / 100)
            End If
            Return dblDateYears
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region "PageSettings情報を取得する"
    ''' <summary>
    ''' PageSettings情報を取得する
    ''' </summary>
    ''' <returns>PageSettings情報</returns>
    ''' <remarks></remarks>
    Private Function GetPageSettingsForSurvey() As PageSettings
        ' Uses the printer's A4 entry when one is found; otherwise the default paper size stays.
        ' GetA4PageSize runs twice, and each run scans the printer's paper list.
        Try
            Dim objPageSettings As New PageSettings
            With objPageSettings
                If GetA4PageSize() IsNot Nothing Then
                    .PaperSize = GetA4PageSize()
                End If
                ' Fixed margins and portrait orientation apply whatever paper size was chosen.
                .Margins = New Margins(47, 80, 105, 69)
                .Landscape = False
            End With
            Return objPageSettings
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' プリンタ設定のA4紙情報を返す
    ''' </summary>
    ''' <returns>PaperSize情報</returns>
    ''' <remarks></remarks>
    Private Function GetA4PageSize() As PaperSize
        ' Returns the first A4 entry in prdDialog's printer settings, or Nothing when the printer
        ' lists no A4 size.
        Try
            For Each pg As PaperSize In prdDialog.PrinterSettings.PaperSizes
                If pg.Kind = PaperKind.A4 Then
                    Return pg
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region "ページ上部の基本項目の印刷項目を設定する"
	''' <summary>
	''' ページ上部の基本項目の印刷項目を設定する
	''' </summary>
	''' <param name="p_objTenpuhyou">添付表</param>
	''' <remarks></remarks>
    Private Sub GetPrintBaseInformation(ByRef p_objTenpuhyou As Tenpuhyou)
        ' Fills the header of the attachment sheet from the current fiscal-year setting and the
        ' prefecture, association and lodge codes typed on the form. The name fields come from
        ' lookups on those same codes.
        Try
            With p_objTenpuhyou
                .TyousaNendoNen = clsMyIni.Nendo
                .TodoufukenBangou = txtNowPrefectureNumber.Text
                .KumiaiCode = txtNowAssoc.Text
                .KenkouHokenKumiaiMei = GetAssocName(txtNowAssoc.Text)
                .ShibuCode = txtNowLodge.Text
                .ShibuMei = GetLodgeName(txtNowLodge.Text)
                .TodoufukenMei = GetPrefectureName(txtNowPrefectureNumber.Text)
                ' Uses column 3 of the era row for clsMyIni.Nengo; an unknown era key makes this
                ' line throw.
                .TyousaNendoGengouWamei = dtCalender.Rows.Find(clsMyIni.Nengo).Item(3)
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

#Region "印刷ページ数の設定"
    ''' <summary>
    ''' 印刷ページ数を返す
	''' </summary>
	''' <returns>印刷ページ数</returns>
	''' <remarks></remarks>
    Private Function GetPrintTotalPageNumber(ByVal p_objTyousahyou As Tyousahyou) As Integer
		' Eight dependents fit on a page, and the page count is the ceiling of the count divided
		' by 8, with at least one page. For example, 0 gives 1, 8 gives 1 and 17 gives 2 remainder
		' 1, so 3 pages. A non-numeric count throws from Integer.Parse.
		Try
            Dim intPrintPageTtlCount As Integer = 0  'ページ総数
            Dim intHiHuyoushaSuu As Integer = 0             '被扶養者数

            If String.IsNullOrEmpty(p_objTyousahyou.HiHuyoushaSuu) Then
                intHiHuyoushaSuu = 0
            Else
                intHiHuyoushaSuu = Integer.Parse(p_objTyousahyou.HiHuyoushaSuu)
            End If

            If intHiHuyoushaSuu = 0 Then
                intPrintPageTtlCount = 1
            Else
                '被扶養者数が8で割り切れる場合は、商をページ数に設定する
                intPrintPageTtlCount = intHiHuyoushaSuu \ 8
                '8で割り切れない場合は、商に+1した値をページ数に設定する
                If intHiHuyoushaSuu Mod 8 <> 0 Then
                    intPrintPageTtlCount += 1
                End If
            End If
            Return intPrintPageTtlCount
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region "印刷データとしてHashTableに追加する"

    ''' <summary>
    ''' 印刷データとしてHashTableに追加する(Int)
    ''' </summary>
    ''' <param name="p_strKey"></param>
    ''' <param name="p_intValue"></param>
    ''' <remarks></remarks>
    Private Sub AddPrintData(ByVal p_strKey As String, ByVal p_intValue As Integer)
        ' Hashtable.Add throws on a key that already exists, so any existing entry is removed
        ' first. The net effect is insert-or-replace.
        Try
            If m_htbPrintData(p_strKey) IsNot Nothing Then
                m_htbPrintData.Remove(p_strKey)
            End If
            m_htbPrintData.Add(p_strKey, p_intValue)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' 印刷データとしてHashTableに追加する(String,Date)
    ''' </summary>
    ''' <param name="p_strKey"></param>
    ''' <param name="p_objValue"></param>
    ''' <remarks></remarks>
    Private Sub AddPrintData(ByVal p_strKey As String, ByVal p_objValue As Object)
        ' The overload is chosen by the static type of the argument. Integer, Tenpuhyou and
        ' Tyousahyou values go to their own overloads, and any other value comes here as Object.
        Try
            If m_htbPrintData(p_strKey) IsNot Nothing Then
                m_htbPrintData.Remove(p_strKey)
            End If
            m_htbPrintData.Add(p_strKey, p_objValue)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' 印刷データとしてHashTableに追加する(添付表オブジェクト)
    ''' </summary>
    ''' <param name="p_strKey"></param>
    ''' <param name="p_objValue"></param>
    ''' <remarks></remarks>
    Private Sub AddPrintData(ByVal p_strKey As String, ByVal p_objValue As Tenpuhyou)
        ' Same insert-or-replace as the other overloads, applied to the attachment-sheet object.
        Try
            If m_htbPrintData(p_strKey) IsNot Nothing Then
                m_htbPrintData.Remove(p_strKey)
            End If
            m_htbPrintData.Add(p_strKey, p_objValue)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' 印刷データとしてHashTableに追加する(集計表オブジェクト)
    ''' </summary>
    ''' <param name="p_strKey"></param>
    ''' <param name="p_objValue"></param>
    ''' <remarks></remarks>
    Private Sub AddPrintData(ByVal p_strKey As String, ByVal p_objValue As Tyousahyou)
        ' Same insert-or-replace, applied to the survey-sheet object.
        Try
            If m_htbPrintData(p_strKey) IsNot Nothing Then
                m_htbPrintData.Remove(p_strKey)
            End If
            m_htbPrintData.Add(p_strKey, p_objValue)
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

#Region "扶養者一覧項目の設定"
	''' <summary>
    ''' 扶養者一覧項目の設定
    ''' </summary>
    ''' <param name="p_objDataGridViewRow">行オブジェクト</param>
    ''' <param name="p_intRowIndex">行インデックス</param>
    ''' <remarks></remarks>
    Private Sub SetDependentListRow(ByRef p_objDataGridViewRow As DataGridViewRow, ByVal p_intRowIndex As Integer)
        ' The row number shown is the index plus one. Each tag pairs a column code with that
        ' number, and SetBackColorColumn later reverses this mapping to find the cell. A new code
        ' here needs a matching Case there.
        Try
            Dim strRowNumber As String = (p_intRowIndex + 1).ToString
            With p_objDataGridViewRow
                .Cells(enmDependentColIdx.DeleteButton).Value = "削"                              '削除ボタン
                .Cells(enmDependentColIdx.RowNumber).Value = strRowNumber                    '行番号
                .Cells(enmDependentColIdx.Sex).Tag = "C01-" & strRowNumber                  '性別
                .Cells(enmDependentColIdx.BirthDateEra).Tag = "C02-" & strRowNumber                  '生年月日-元号
                .Cells(enmDependentColIdx.BirthDateMonth).Tag = "C04-" & strRowNumber                  '生年月日-月
                .Cells(enmDependentColIdx.BirthDateYear).Tag = "C03-" & strRowNumber                  '生年月日-年
                .Cells(enmDependentColIdx.Relationship).Tag = "C05-" & strRowNumber                  '被保険者との続柄
                .Cells(enmDependentColIdx.CommencingTime).Tag = "C06-" & strRowNumber
                .Cells(enmDependentColIdx.CareInsurance).Tag = "C07-" & strRowNumber
                .Cells(enmDependentColIdx.CareInsuranceException).Tag = "C08-" & strRowNumber                  '介護保険適用除外者
            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

#Region "必須項目のチェック"
    ''' <summary>
    ''' 必須項目のチェック
	''' </summary>
	''' <returns>チェック結果</returns>
	''' <remarks></remarks>
    Private Function ValidateNecessaryItem() As Boolean
		' Checks the card code before the card number. The first empty field shows message M02002
		' with that field's name and gets the focus. Only one message appears per call, and True
		' is returned only when both fields are filled.
		Dim blnRet As Boolean = False

		Try
            If String.IsNullOrEmpty(txtInsuranceCard_Code.Text) Then
                Me.m_objMessage.gl_DispMsgbox("1", "2", "M02002", Me.m_strMessage, "被保険者証の記号", "", "")
                txtInsuranceCard_Code.Focus()
            ElseIf String.IsNullOrEmpty(txtInsuranceCard_Number.Text) Then
                Me.m_objMessage.gl_DispMsgbox("1", "2", "M02002", Me.m_strMessage, "被保険者証の番号", "", "")
                txtInsuranceCard_Number.Focus()
            Else
                blnRet = True
            End If

			Return blnRet
		Catch ex As Exception
			Throw
		End Try
    End Function

#End Region

#Region "変更されているか"
    ''' <summary>
    ''' 変更されているか
    ''' </summary>
    ''' <returns>判定結果</returns>
    ''' <remarks>
    ''' 初期ロード時の調査票データと画面より取得した調査票データとの比較を行う
    ''' </remarks>
    Private Function ConfirmChangeData() As Boolean
        ' Both the data loaded at start and the data read from the screen now are turned into
        ' survey CSV text and compared. True means the two texts are equal, that is, nothing
        ' changed. m_LoadFormData must be set before this is called.
        Dim blnRet As Boolean = False
        Try
            Dim cls_File As New OuPutFileWriter
            Dim cls_Hj_Tyousahyou As New Tyousahyou
            Dim LoadData As String
            Dim FormData As String
            Call GetFormData(cls_Hj_Tyousahyou)

            LoadData = cls_File.getTyousahyouCSV(m_LoadFormData)
            FormData = cls_File.getTyousahyouCSV(cls_Hj_Tyousahyou)
            blnRet = LoadData.Equals(FormData)
            Return blnRet
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

#Region "Nothingブランク変換処理"
    ''' <summary>
	''' Nothingブランク変換処理
	''' </summary>
	''' <param name="p_strValue"></param>
	''' <returns></returns>
	''' <remarks></remarks>
    Private Function SetNothingToEmpty(ByVal p_strValue As String) As String
        ' Turns Nothing into an empty string and returns any other value as it is.
        Try
            If p_strValue Is Nothing Then
                Return String.Empty
            End If
            Return p_strValue
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region "履歴情報の追加"
	''' <summary>
	''' 履歴情報の追加
	''' </summary>
	''' <param name="p_objTyousahyou"></param>
	''' <remarks></remarks>
    Private Sub AddHistoryInformation(ByVal p_objTyousahyou As Tyousahyou)
        ' Keeps at most 10 entries. m_intHistoryIdx is the number of entries currently in use.
        ' When it is lower than the list size, an undo has happened.
        Try
            Dim blnDeleteFlg As Boolean = False
            Dim intDeleteRangeStart As Integer = 0  '削除区間開始
            Dim intDeleteRangeEnd As Integer = 0            '削除区間終了

            '履歴配列の領域がMAXの場合、配列要素を操作する
            If m_intHistoryIdx = m_altHistory.Count Then
                If m_intHistoryIdx = 10 Then
                    blnDeleteFlg = True
                    intDeleteRangeStart = 1
                    intDeleteRangeEnd = 9
                End If
            Else
                ' After an undo, only entries 0 to idx-1 are kept, which discards the undone tail.
                ' With 6 entries and idx 4, entries 0 to 3 stay and the new entry makes 5. With
                ' idx 0 the loop does not run and the list is emptied.
                blnDeleteFlg = True
                intDeleteRangeStart = 0
                intDeleteRangeEnd = m_intHistoryIdx - 1
            End If

            '削除区間の設定がある場合、配列を操作する
            If blnDeleteFlg Then
                ' The copy is needed because Clear empties the list that the kept entries are read
                ' from.
                Dim altTmp As ArrayList = CType(m_altHistory.Clone, ArrayList)      '作業領域
                Dim i As Integer = 0                                                                                '作業領域のカウンタ
                '現在の配列を全クリア
                m_altHistory.Clear()
                '必要な履歴を現在の配列に格納する
                For i = intDeleteRangeStart To intDeleteRangeEnd
                    m_altHistory.Add(altTmp(i))
                Next
            End If

            '履歴情報の追加
            m_altHistory.Add(p_objTyousahyou)
            ' The index always points just past the newest entry. The undo button turns on only
            ' when an earlier entry exists to go back to.
            m_intHistoryIdx = m_altHistory.Count
            If m_intHistoryIdx > 1 Then btnPushBack.Enabled = True
            btnFreshStart.Enabled = False

        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

#Region "エラー区分を取得する"
    ''' <summary>
    ''' エラー区分を取得する
    ''' </summary>
    ''' <param name="p_strErrorDivision">エラー区分</param>
    ''' <remarks></remarks>
    Private Sub GetErrorDivision(ByRef p_strErrorDivision As String)
        ' Starts from Normal and reads the current screen into a survey object. The object's CSV
        ' text is then checked for the current fiscal year. A failed check means at least Warning.
        Try
            Dim cls_File As New OuPutFileWriter
            Dim cls_Hj_Tyousahyou As New Tyousahyou
            Dim cls_Hj_Datacheck As New cls_Hj_Datacheck
            p_strErrorDivision = enmErrorDivision.ErrDiv_Normal
            Call GetFormData(cls_Hj_Tyousahyou)
            cls_Hj_Datacheck.CheckYear = clsMyIni.Nendo
            cls_Hj_Datacheck.RecordData = cls_File.getTyousahyouCSV(cls_Hj_Tyousahyou)
            ' Error numbers are indexed from 0 to ErrAllNum-1. For each one, the error table is
            ' asked about the number together with the record's DataFlg. An entry counts as an
            ' error only when getErrInf returns False and the type it leaves is ERRTYPE_ERROR.
            If cls_Hj_Datacheck.errCheck Then
                p_strErrorDivision = enmErrorDivision.ErrDiv_Warning
                For i As Integer = 0 To cls_Hj_Datacheck.ErrAllNum - 1
                    If Not m_objErrTable.getErrInf(cls_Hj_Datacheck.ErrNo(i), cls_Hj_Tyousahyou.DataFlg) AndAlso _
                        m_objErrTable.Errinf.strErrType = ERRTYPE_ERROR Then
                        ' One matching error is enough to stop the scan, while a failed check with no
                        ' match stays a warning.
                        p_strErrorDivision = enmErrorDivision.ErrDiv_Error
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

	''' <summary>
	''' Disables the sub panel and makes every existing grid row read-only. Rows added after this
	''' call are not locked by it.
	''' </summary>
	Private Sub LockSurveyItem()
		Try
			pnlSub.Enabled = False
			For Each dgdrowData As DataGridViewRow In dgvDependentList.Rows
				dgdrowData.ReadOnly = True
			Next


		Catch ex As Exception
			Throw
		End Try
	End Sub

#End Region

End Class
