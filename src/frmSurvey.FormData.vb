' Moves one survey record between a Tyousahyou object and the form's controls, checks it, and
' prints it. ShowFormData writes a record into the controls, and GetFormData reads the controls
' back into a fresh Tyousahyou. ShowErrorData and the PrintPage handler both rebuild the record
' this way rather than keeping one in memory. ShowErrorData turns that record into a CSV string,
' runs cls_Hj_Datacheck on it and lists the results in dgvErrorList. It then clicks btnError,
' whose handler groups those rows by control and colors the controls. The Initialize methods reset
' the controls, the dependent grid and the history, and ControlOperatioButton sets which action
' buttons the current edit mode allows.
Partial Public Class frmSurvey
    Inherits System.Windows.Forms.Form

    Private m_strRecordNumber As String = ""                               ' レコード番号
    ''' <summary>
    ''' The value clsMyVariable.OperationId.Delete means deletion, as checked in ControlOperatioButton.
    ''' </summary>
    Private m_intEditMode As Integer = clsMyVariable.OperationId.Insert   ' DBの更新モードを設定
    ''' <summary>
    ''' Records kept for back-and-forth navigation; ShowErrorData passes each checked record to
    ''' AddHistoryInformation when asked to, and InitializeHistory empties this list together with
    ''' the position below.
    ''' </summary>
    Private m_altHistory As New ArrayList                                  ' 表示レコードを記憶
    ''' <summary>
    ''' Position in m_altHistory; InitializeHistory resets it to 0 whenever it empties the list.
    ''' </summary>
    Private m_intHistoryIdx As Integer = 0                                 ' 履歴位置
    Private m_LoadFormData As New Tyousahyou                               ' 読込用調査票の値を格納するクラス
    ''' <summary>
    ''' Used by btnError_Click to show message M03104 when grouping the error list fails.
    ''' </summary>
    Private m_objMessage As cls_Hj_MsgOutPut = New cls_Hj_MsgOutPut        ' メッセージクラス
    Private m_strMessage As String = String.Empty                          ' メッセージ内容
    Private m_intMsgReturn As Integer = 0                                  ' メッセージボックス戻り値
    ' 印刷用
    Private m_htbPrintData As New Hashtable                                ' 印刷エリア
    ''' <summary>
    ''' True from the first page of a print job until its last page or a failure, so the header data
    ''' is gathered only once per job.
    ''' </summary>
    Private m_blnPrintInit As Boolean = False                              ' 印刷初期化済み
    ''' <summary>
    ''' Current page, counted from 1 after the increment in PrintPage and reset to 0 when the job
    ''' ends or fails.
    ''' </summary>
    Private m_intPrintPageNumber As Integer = 0                            ' 印刷ページ

    ''' <summary>
    ''' Groups the error list by control: each row's type sits in column 3, and column 5 holds the
    ''' ";"-separated names of the controls it concerns, as ShowErrorData fills them. myHt maps each
    ''' control to one error type for SetBackColor, and errCountDic counts how many rows name it.
    ''' When the highest count is at least 2, the controls with that count get ERRTYPE_MAXERROR
    ''' instead. Example: txtA in three rows, cmbB in three and txtC in one give a maximum of 3, so
    ''' txtA and cmbB get ERRTYPE_MAXERROR, txtC keeps its own type, and the item count shows 3.
    ''' </summary>
    Private Sub btnError_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnError.Click
        Try
            Dim myHt As New Hashtable()
            Dim errCountDic As New Generic.Dictionary(Of String, Integer)
            Dim errControl() As String
            Dim blnExist_11110 As Boolean '11110が存在する可能性があればTrue

            blnExist_11110 = False

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Selecting every row below needs MultiSelect switched on.
            Me.dgvErrorList.MultiSelect = True

            For Each errDataRow As DataGridViewRow In dgvErrorList.Rows
                errDataRow.Selected = True

                ' Any row of type ERRTYPE_ERROR turns the item count red at the end; otherwise the
                ' count is shown in the caution color.
                If errDataRow.Cells(3).Value = ERRTYPE_ERROR Then
                    blnExist_11110 = True
                End If
                ' Column 5 is filled from the check result's strErrKindNumber; a value without ";"
                ' yields a single control name.
                errControl = Split(CType(errDataRow.Cells(5).Value, String), ";")
                For i As Integer = errControl.GetLowerBound(0) To errControl.GetUpperBound(0)
                    If myHt.Contains(errControl(i)) Then
                        ' Both sides are Objects, so with string cell values this is a string
                        ' comparison; a control named by several rows keeps the lowest type while
                        ' its count still rises for every row.
                        If myHt.Item(errControl(i)) > errDataRow.Cells(3).Value Then
                            ' より小さいエラーコードが見つかれば上書き
                            myHt.Item(errControl(i)) = errDataRow.Cells(3).Value
                        End If

                        ' myHt and errCountDic always gain the same keys together, so this indexer
                        ' always finds an existing entry.
                        errCountDic(errControl(i)) += 1
                    Else
                        myHt.Add(errControl(i), errDataRow.Cells(3).Value)
                        errCountDic.Add(errControl(i), 1)
                    End If
                Next

                errDataRow = Nothing
            Next

            '最大出現数が2以上であれば、99990の表示があるものを選択(それ以外は単発エラー扱いとする)
            Dim errCountList As List(Of System.Collections.Generic.KeyValuePair(Of String, Integer))
            Dim intMaxCount As Integer

            ' The first entry is taken as the highest count, and the loop below stops at the first
            ' different count, so this relies on sortByValue returning counts in descending order.
            ' With no rows in the grid the list is empty, Item(0) throws, and the catch shows
            ' message M03104.
            errCountList = mdlUtility.sortByValue(errCountDic)
            intMaxCount = errCountList.Item(0).Value

            ' A maximum of 1 means every control is named once, so all of them keep their own
            ' types.
            If intMaxCount > 1 Then
                For Each keyValue In errCountList
                    ' Stops at the first lower count, so only the controls tied for the maximum
                    ' are changed.
                    If keyValue.Value <> intMaxCount Then
                        Exit For
                    End If
                    myHt(keyValue.Key) = ERRTYPE_MAXERROR
                Next
            End If

            ' Number of distinct controls named, not the number of error rows; lblErrorCount shows
            ' the row total from the checker.
            lblErrorItemCount.Text = CStr(myHt.Count)
            If blnExist_11110 Then
                SetErrorTypeControl(lblErrorItemCount, ERRTYPE_ERROR) '赤文字
            Else
                SetErrorTypeControl(lblErrorItemCount, ERRTYPE_CAUTION) '黄色文字
            End If

            ' SetBackColor takes the finished control-to-type map and applies the colors from it.
            SetBackColor(myHt)
            txtErrorMsg.Text = ""   ' エラー内容など表示クリア
            txtErrorDetail.Text = ""

        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03104", ex, ex.Message, "", "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

#Region " プリントイベント"

    ''' <summary>
    ''' Called by the print document once per page. The first call of a job fills the header keys.
    ''' Every call rebuilds the record from the controls, asks GetPrintTotalPageNumber for the
    ''' total, adds the page keys and has the report draw the page. Example: with a total of 2, page
    ''' 1 sets HasMorePages True. Page 2 sets it False and clears the shared state, so the next job
    ''' starts again from a first call.
    ''' </summary>
    Private Sub pdcSurvey_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdcSurvey.PrintPage

        Try
            Dim lc_objTyousahyouInfo As Tyousahyou
            Dim lc_intTotalPageNumber As Integer

            ' Separates the first page of a job from later ones; the catch also clears it, so a
            ' failed job does not leave the next one without header data.
            If Not m_blnPrintInit Then
                m_blnPrintInit = True

                ' 印刷データクリア
                m_htbPrintData.Clear()
                ' ページ設定
                m_intPrintPageNumber = 0
                ' 印刷用ヘッダー情報取得 
                Dim lc_objTenpuhyouHeaderInfo As New Tenpuhyou
                ' GetPrintBaseInformation fills the header object, which is then stored under
                ' "Tenpuhyou"; ShouninNo and Kigen come from htbAccept using the first two entries
                ' of cols_accept.
                GetPrintBaseInformation(lc_objTenpuhyouHeaderInfo)
                AddPrintData("Tenpuhyou", lc_objTenpuhyouHeaderInfo)
                AddPrintData("ShouninNo", htbAccept(cols_accept(0)))
                AddPrintData("Kigen", htbAccept(cols_accept(1)))
            End If

            m_intPrintPageNumber += 1
            ' A new record is built and filled from the controls for every page, so each page
            ' reflects the form at that moment and the total page count is recomputed from it each
            ' time.
            lc_objTyousahyouInfo = New Tyousahyou
            lc_intTotalPageNumber = 0

            ' 印刷データ取得 
            GetFormData(lc_objTyousahyouInfo)
            ' トータルページ取得
            lc_intTotalPageNumber = GetPrintTotalPageNumber(lc_objTyousahyouInfo)

            ' The page keys are added on every call, next to the header keys from the first call,
            ' and the whole table goes to the report returned by ReportFactory.
            AddPrintData("pageNumber", m_intPrintPageNumber)
            AddPrintData("TotalPageCount", lc_intTotalPageNumber)
            AddPrintData("Tyousahyou", lc_objTyousahyouInfo)

            ' 印刷実行
            ReportFactory.getTyousahyouReport().create(e, m_htbPrintData)

            ' 次ページがある場合
            If (m_intPrintPageNumber < lc_intTotalPageNumber) Then
                ' Printing continues while the page number is below the total; a total of 0 or 1
                ' ends the job after the first page.
                e.HasMorePages = True
            Else
                ' 次ページがない場合
                e.HasMorePages = False
                ' 印刷データクリア
                m_htbPrintData.Clear()
                ' Clearing the flag and the page number here is what lets the next print job
                ' gather the header again.
                m_blnPrintInit = False
                m_intPrintPageNumber = 0
            End If

        Catch ex As Exception
            ' Performs the same reset as the last page, then rethrows the exception to the print
            ' document's caller.
            m_htbPrintData.Clear()
            m_blnPrintInit = False
            m_intPrintPageNumber = 0
            Throw
        End Try

    End Sub

#End Region

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      クラスのコンストラクタ
    ''' </summary>
    ''' <remarks>なし</remarks>
    ''' --------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The title joins Application.ProductName and Application.ProductVersion with " Ver"
        ' between them; both are read from the assembly's attributes.
        Me.Text = System.Windows.Forms.Application.ProductName + _
                  " Ver" + System.Windows.Forms.Application.ProductVersion
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''     フォーム上の項目を初期化する
    ''' </summary>
    ''' <remarks>なし</remarks>
    ''' --------------------------------------------------------------------------------
    Private Sub InitializeForm()

        ' Returns every input to empty: text boxes get String.Empty, and combo boxes get
        ' SelectedIndex -1, which leaves no item selected. The dependent grid, the error list, the
        ' error counters and the coloring of grpSub are reset too. Exceptions are rethrown to the
        ' caller unchanged.
        Try
            '●一般情報
            txtInsuranceCard_Code.Text = String.Empty               ' 記号
            txtInsuranceCard_Number.Text = String.Empty             ' 番号
            cmbApplicationDivision.SelectedIndex = -1         ' 適用区分
            '●事業所情報
            cmbPrefectureNo.SelectedIndex = -1                      ' 都道府県
            cmbBusinessNumber.SelectedIndex = -1              ' 業態
            txtBusinessAssuredCount.Text = String.Empty            ' 被保険者数
            '●被保険者基本情報
            cmbSex.SelectedIndex = -1                         ' 性別
            cmbBirthDate_Era.SelectedIndex = -1               ' 生年月日-元号
            txtBirthDate_Year.Text = String.Empty                  ' 生年月日-年
            txtBirthDate_Month.Text = String.Empty                 ' 生年月日-月
            ' The age label is recomputed from the era, year and month just cleared, so it shows
            ' whatever GetBirthDateAge returns for empty input.
            lblBirthDate_Age.Text = GetBirthDateAge(cmbBirthDate_Era.SelectedValue, _
                                                    txtBirthDate_Year.Text, _
                                                    txtBirthDate_Month.Text)
            cmbAssuredDivision.SelectedIndex = -1             ' 被保険者区分
            cmbQualifyingAge.SelectedIndex = -1               ' 資格取得時
            txtStandardBonus.Text = String.Empty             ' 標準報酬-賞与額
            txtStandardRewardMonthly.Text = String.Empty            ' 標準報酬-報酬月額
            cmbCareInsurance.SelectedIndex = -1               ' 介護保険
            cmbCareInsuranceException.SelectedIndex = -1      ' 介護適用除外
            cmbStandardIncomeApplication.SelectedIndex = -1   ' 標準収入額
            cmbSubscriber.SelectedIndex = -1                  ' 特定適用事業所の加入
            cmbSeceder.SelectedIndex = -1              ' 被保険者の脱退
            cmbPart.SelectedIndex = -1                      ' パート
            '●被扶養者情報
            InitializeDependentList()
            '●エラー一覧
            dgvErrorList.Rows.Clear()
            txtErrorMsg.Text = ""     ' エラー内容など表示クリア
            txtErrorDetail.Text = ""
            '●エラー状況
            lblStatus.Visible = False
            lblErrorCount.Text = "0"
            ' ERRTYPE_NORMAL returns both counters to the color used when no check has reported
            ' errors.
            SetErrorTypeControl(lblErrorCount, ERRTYPE_NORMAL)
            lblErrorItemCount.Text = "0"
            SetErrorTypeControl(lblErrorItemCount, ERRTYPE_NORMAL)
            '●エラー箇所移動ボタンはエラーがない場合は無効
            SetBackColorControl(Me.grpSub, clsMyColor.getErrorTypeBackColor("")) 'エラー色消し
            ' Only grpSub's colors are cleared here, whereas ShowErrorData clears them from the
            ' whole form; btnError stays disabled until a check reports errors.
            btnError.Enabled = False   ' 前次エラーボタン使用不可

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''     被扶養者一覧を初期化する
    ''' </summary>
    ''' <remarks>なし</remarks>
    ''' --------------------------------------------------------------------------------
    Private Sub InitializeDependentList()

        ' Rebuilds the dependent grid as 16 empty rows, indexes 0 to 15, each prepared by
        ' SetDependentListRow and marked enmEditInfo_UnExistence. All rows start read-only except
        ' row 0, so dependents are entered from the top, and ShowFormData later unlocks each
        ' filled row and the one after it. The edit-information mark matters because GetFormData
        ' parses that cell on every row.
        Try

            With dgvDependentList
                .Rows.Clear()

                ' These 16 rows are the grid's whole capacity; ShowFormData writes dependents by
                ' row index, so a record with more than 16 dependents would index past the grid.
                For intCnt As Integer = 0 To 15
                    .Rows.Add()
                    SetDependentListRow(.Rows(intCnt), intCnt)
                    .Rows(intCnt).Cells(enmDependentColIdx.EditInformation).Value = enmEditInfo.enumEditInfo_UnExistence 'データ無し
                    .Rows(intCnt).ReadOnly = True

                Next

                .Rows(0).ReadOnly = False
                ' Removes the selection left on the current cell after the rows are added.
                .CurrentCell.Selected = False

            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      履歴情報を初期化する
    ''' </summary>
    ''' <remarks>なし</remarks>
    ''' --------------------------------------------------------------------------------
    Private Sub InitializeHistory()

        ' Empties the record history and resets its position, then disables btnPushBack and
        ' btnFreshStart because there is no record to move back to.
        Try

            m_altHistory.Clear()
            m_intHistoryIdx = 0

            btnPushBack.Enabled = False
            btnFreshStart.Enabled = False

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      操作ボタンの表示を制御する
    ''' </summary>
    ''' <remarks>なし</remarks>
    ''' --------------------------------------------------------------------------------
    Private Sub ControlOperatioButton()

        ' This method only hides or disables buttons; nothing here makes a button visible or
        ' enabled again, so the other buttons keep the state they already have.
        Try

            ' The Delete mode only deletes, so the check and OK buttons are hidden. In every other mode,
            ' Delete is hidden, and OK and Print wait until ShowErrorData has run a check.
            Select Case m_intEditMode
                Case clsMyVariable.OperationId.Delete
                    ' 削除処理
                    btnErrCheck.Visible = False
                    btnOK.Visible = False
                Case Else
                    btnDelete.Visible = False
                    ' 新規と更新処理
                    btnOK.Enabled = False
                    btnPrint.Enabled = False
            End Select

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      基本項目の表示を行う
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private Sub ShowBaseInformation()

        ' Fills the header labels as "code name" from the txtNow boxes, so it must run after
        ' ShowFormData has set those boxes for the labels to match the loaded record. The lookup
        ' functions supply asterisks for codes they cannot find.
        Try

            Dim strPrefectureName As String = String.Empty
            Dim strAssocName As String = String.Empty
            Dim strLodgeName As String = String.Empty

            strPrefectureName = GetPrefectureName(txtNowPrefectureNumber.Text)
            strAssocName = GetAssocName(txtNowAssoc.Text)
            strLodgeName = GetLodgeName(txtNowLodge.Text)

            lblPrefecture.Text = txtNowPrefectureNumber.Text & " " & strPrefectureName
            lblAssoc.Text = txtNowAssoc.Text & " " & strAssocName
            lblLodge.Text = txtNowLodge.Text & " " & strLodgeName

            ' 計上年月
            lblUpdate.Text = formatNumber(txtNowUpdate.Text, "####/##/##")

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      調査票の項目を表示する
    ''' </summary>
    ''' <param name="p_objTyousahyou">表示する調査票</param>
    ''' --------------------------------------------------------------------------------
    Private Sub ShowFormData(ByVal p_objTyousahyou As Tyousahyou)

        ' Writes one record into the controls. It also sets DataFlg to "2" on the object passed
        ' in, so the caller's record changes. Combo boxes are set through SelectedValue. Amounts
        ' are shown with the "#,##0" pattern, and GetFormData strips the commas again, so a value
        ' shown as 1,234,567 is read back as 1234567. Rows past the dependent count are left as
        ' they are, so InitializeDependentList must have run first.
        Try

            ' 既存データの場合
            With p_objTyousahyou
                .DataFlg = "2"
                ' ヘッダー情報
                txtNowUpdate.Text = .SakuseiNenagppi2                                          ' 作成年月
                txtNowPrefectureNumber.Text = .KumiaiTodoufukenBangou                          ' 都道府県
                txtNowAssoc.Text = .KumiaiKumiaiCode                                           ' 組合コード
                txtNowLodge.Text = .KumiaiShibuCode                                            ' 支部コード
                '●一般情報
                txtInsuranceCard_Code.Text = .HiHokenshaKigou                                  ' 被保険者記号
                txtInsuranceCard_Number.Text = .HiHokenshaBangou                               ' 被保険者番号
                cmbApplicationDivision.SelectedValue = .TekiyouKubun                           ' 適用区分

                '●事業所情報
                cmbPrefectureNo.SelectedValue = .JigyoushoTodoufukenBangou                     ' 都道府県
                cmbBusinessNumber.SelectedValue = .JigyoushoGyoutaiBangou                      ' 業態
                txtBusinessAssuredCount.Text = formatNumber(.JigyoushoHiHokenshaSuu, "#,##0")  ' 被保険者数

                '●被保険者基本情報
                cmbSex.SelectedValue = .HiHokenshaSeibetu                                      ' 性別
                cmbBirthDate_Era.SelectedValue = .HiHokenshaSeinengetuNengou                   ' 生年月日元号
                txtBirthDate_Year.Text = .HiHokenshaSeinengetuNen                              ' 生年月日年
                txtBirthDate_Month.Text = .HiHokenshaSeinengetuTuki                            ' 生年月日月
                ' The era, year and month controls are set above this call, so the age is computed
                ' from the loaded values.
                lblBirthDate_Age.Text = GetBirthDateAge(cmbBirthDate_Era.SelectedValue, _
                                                        txtBirthDate_Year.Text, _
                                                        txtBirthDate_Month.Text)               ' 年齢
                cmbAssuredDivision.SelectedValue = .HiHokenshaKubun                            ' 区分
                cmbQualifyingAge.SelectedValue = .HiHokenshaShikakuShutokuJiki                 ' 資格取得時
                txtStandardRewardMonthly.Text = formatNumber(.HiHokenshaHyoujunHoushuGetugaku, _
                                                             "#,##0")                          ' 標準報酬月額
                txtStandardBonus.Text = formatNumber(.HiHokenshaHyoujunShouyogaku, _
                                                     "#,##0")                                  ' 標準賞与額
                cmbCareInsurance.SelectedValue = .HiHokenshaKaigoHoken                         ' 介護保険
                cmbCareInsuranceException.SelectedValue = .HiHokenshaTekiyouJogaiSentakujiCode ' 適用除外選択事由コード
                cmbStandardIncomeApplication.SelectedValue = _
                      .HiHokenshaKijunShuunyugakuTekiyouSinsei                                 ' 標準収入額
                cmbSubscriber.SelectedValue = .HiHokenshaKanyusha                             ' 被保険者の加入

                cmbSeceder.SelectedValue = .HiHokenshaDattaisha                            ' 被保険者の脱退
                cmbPart.SelectedValue = .HiHokenshaPartKubun                           ' パート区分

                '●被扶養者情報
                Dim intIndex As Integer = Integer.Parse(.HiHuyoushaSuu)
                ' HiHuyoushaSuu must be a numeric string, because Integer.Parse throws otherwise.
                ' It may not exceed the number of items in HiHuyoushaList or the 16 grid rows, and
                ' row i gets list item i.
                For intCnt As Integer = 0 To intIndex - 1
                    Dim objHiHuyousha As TyousahyouHiHuyousha = CType(.HiHuyoushaList.Item(intCnt), TyousahyouHiHuyousha)
                    With Me.dgvDependentList.Rows(intCnt)
                        .Cells(enmDependentColIdx.Sex).Value = objHiHuyousha.HiHuyoushaSeibetu                                    ' 性別
                        .Cells(enmDependentColIdx.BirthDateEra).Value = objHiHuyousha.HiHuyoushaSeinengetuNengou                           ' 生年月日-元号
                        ' A blank year or month is not written, so the cell keeps the value it
                        ' already had.
                        If Not String.IsNullOrEmpty(objHiHuyousha.HiHuyoushaSeinengetuNen) Then
                            .Cells(enmDependentColIdx.BirthDateYear).Value = objHiHuyousha.HiHuyoushaSeinengetuNen                          ' 生年月日-年
                        End If
                        If Not String.IsNullOrEmpty(objHiHuyousha.HiHuyoushaSeinengetuTuki) Then
                            .Cells(enmDependentColIdx.BirthDateMonth).Value = objHiHuyousha.HiHuyoushaSeinengetuTuki                         ' 生年月日-月
                        End If
                        ' The age uses the cell values after the writes above.
                        .Cells(enmDependentColIdx.BirthDateAge).Value = GetBirthDateAge(.Cells(enmDependentColIdx.BirthDateEra).Value, .Cells(enmDependentColIdx.BirthDateYear).Value, .Cells(enmDependentColIdx.BirthDateMonth).Value) ' 生年月年齢
                        .Cells(enmDependentColIdx.Relationship).Value = objHiHuyousha.HiHuyoushaZokugara                                   ' 続柄
                        .Cells(enmDependentColIdx.CommencingTime).Value = objHiHuyousha.HiHuyoushaFuyouKaishiJiki                           ' 扶養開始時
                        .Cells(enmDependentColIdx.CareInsurance).Value = objHiHuyousha.HiHuyoushaKaigoHoken                                ' 介護保険
                        .Cells(enmDependentColIdx.CareInsuranceException).Value = objHiHuyousha.HiHuyoushaTekiyouJogaiSentakujiCode                 ' 適用除外選択事由
                        ' Marking the row as existing and unlocking it lets GetFormData count it
                        ' and the user edit it.
                        .Cells(enmDependentColIdx.EditInformation).Value = enmEditInfo.enumEditInfo_Existence
                        .ReadOnly = False
                    End With
                Next

                ' The first row after the dependents is unlocked for a new entry; with all 16 rows
                ' filled there is no such row. Example: 3 dependents leave rows 0 to 3 editable.
                If intIndex < Me.dgvDependentList.Rows.Count Then
                    Me.dgvDependentList.Rows(intIndex).ReadOnly = False
                End If

            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      エラー情報を表示する
    ''' </summary>
    ''' <param name="p_blnAddHistory">履歴に追加する場合True</param>
    ''' <returns>エラー状況</returns>
    ''' --------------------------------------------------------------------------------
    Private Function ShowErrorData(ByVal p_blnAddHistory As Boolean) As Integer

        ' Checks the current form contents and shows the result. GetFormData builds a fresh
        ' record, OuPutFileWriter turns it into a CSV string, and cls_Hj_Datacheck checks it for
        ' year clsMyIni.Nendo; errCheck returning True means errors were found. The error grid and
        ' the form's colors are cleared and then refilled. OK and Print are enabled after any
        ' completed check, with or without errors. On failure they are disabled again and the
        ' exception is rethrown.
        Dim objOuPutFileWriter As OuPutFileWriter
        Dim lc_objTyousahyou As Tyousahyou
        Dim lc_objCheckDatacheck As cls_Hj_Datacheck
        Dim blnErrorFlag_11110 As Boolean
        Dim intErrStatus As Integer
        Dim blnErrCheck As Boolean

        Try
            objOuPutFileWriter = New OuPutFileWriter
            lc_objTyousahyou = New Tyousahyou
            lc_objCheckDatacheck = New cls_Hj_Datacheck
            blnErrorFlag_11110 = False
            intErrStatus = enmErrorDivision.ErrDiv_Normal

            ' 基本項目の詳細部設定
            GetFormData(lc_objTyousahyou)

            ' 基本情報チェック用初期設定 
            lc_objCheckDatacheck.CheckYear = clsMyIni.Nendo                                 ' 年度
            ' The checker reads the record as the CSV line OuPutFileWriter produces, not as the
            ' Tyousahyou object.
            lc_objCheckDatacheck.RecordData = objOuPutFileWriter.getTyousahyouCSV(lc_objTyousahyou) ' 調査票文字列

            ' データチェック実行
            blnErrCheck = lc_objCheckDatacheck.errCheck()

            ' The grid is cleared before filling, so a second check replaces the rows of the
            ' first.
            dgvErrorList.Rows.Clear()

            ' エラー内容クリア
            SetBackColorControl(Me, clsMyColor.getErrorTypeBackColor("")) 'エラー色消し
            txtErrorMsg.Text = ""   ' エラー内容など表示クリア
            txtErrorDetail.Text = ""
            ' エラー状況の更新
            lblStatus.Visible = True
            btnOK.Enabled = True
            ' Both buttons are enabled before the result is known; only an exception below
            ' disables them again.
            btnPrint.Enabled = True

            If blnErrCheck Then

                ' エラーあり
                For intIndex As Integer = 0 To lc_objCheckDatacheck.ErrAllNum - 1
                    ' A row is added only when getErrInf returns False for the error number and
                    ' DataFlg, and its Errinf fields are then read; any other result gives that
                    ' error no row, although it still counts in ErrAllNum.
                    With m_objErrTable
                        '----- ｴﾗ-ｺ-ﾄﾞに対応するｴﾗｰﾒｯｾｰｼﾞを取得 ----'
                        If Not .getErrInf(lc_objCheckDatacheck.ErrNo(intIndex), lc_objTyousahyou.DataFlg) Then

                            ' Grid columns: 0 is a "!" marker for ERRTYPE_ERROR, 1 the number, 2
                            ' the message, 3 the type, 4 strErrKindNum and 5 strErrKindNumber.
                            ' btnError_Click reads the type from column 3 and the ";"-separated
                            ' control names from column 5.
                            Dim errMsg(5) As String

                            With .Errinf
                                If .strErrType = ERRTYPE_ERROR Then
                                    errMsg(0) = "!"
                                    blnErrorFlag_11110 = True
                                Else
                                    errMsg(0) = ""
                                End If
                                errMsg(1) = .strErrNo
                                errMsg(2) = .strErrMsg
                                errMsg(3) = .strErrType
                                errMsg(4) = .strErrKindNum
                                errMsg(5) = .strErrKindNumber
                            End With
                            'エラー表にデータ追加
                            Me.dgvErrorList.Rows.Add(errMsg)
                        End If
                    End With
                Next

                ' The count is the checker's total, which can exceed the rows shown when a lookup
                ' adds no row.
                lblErrorCount.Text = lc_objCheckDatacheck.ErrAllNum
                If blnErrorFlag_11110 Then
                    SetErrorTypeControl(lblErrorCount, ERRTYPE_ERROR) '赤文字
                    lblStatus.Text = clsMyWording.getErrorTypeWording(ERRTYPE_ERROR)
                    SetErrorTypeControl(lblStatus, ERRTYPE_ERROR) '赤文字
                    ' Return value: ErrDiv_Normal means no errors, ErrDiv_Error at least one 11110
                    ' error (red), and ErrDiv_Warning only other errors (yellow).
                    intErrStatus = enmErrorDivision.ErrDiv_Error
                Else
                    SetErrorTypeControl(lblErrorCount, ERRTYPE_CAUTION) '黄色文字
                    lblStatus.Text = clsMyWording.getErrorTypeWording(ERRTYPE_CAUTION)
                    SetErrorTypeControl(lblStatus, ERRTYPE_CAUTION) '黄色文字
                    intErrStatus = enmErrorDivision.ErrDiv_Warning
                End If

                ' btnError must be enabled before PerformClick, because Button.PerformClick raises
                ' Click only when the button can be selected; the coloring and the item count
                ' depend on this order.
                btnError.Enabled = True ' 前次エラーボタン有効

                'フォーカス移動
                btnError.PerformClick()

            Else
                ' No coloring is needed here because the form's colors were already cleared above.
                lblStatus.Text = clsMyWording.getErrorTypeWording(ERRTYPE_NORMAL)
                SetErrorTypeControl(lblStatus, ERRTYPE_NORMAL)

                ' エラーはなし
                ' エラー状況の更新
                lblErrorCount.Text = "0"
                SetErrorTypeControl(lblErrorCount, ERRTYPE_NORMAL)
                lblErrorItemCount.Text = "0"
                SetErrorTypeControl(lblErrorItemCount, ERRTYPE_NORMAL)

                btnError.Enabled = False   ' 前次エラーボタン使用不可
                intErrStatus = enmErrorDivision.ErrDiv_Normal
            End If

            ' Only the record just checked is added, and only when the caller asks, so a repeated
            ' check can leave the history alone.
            If p_blnAddHistory Then
                AddHistoryInformation(lc_objTyousahyou)
            End If

            Return intErrStatus

        Catch ex As Exception
            ' Undoes the enabling above, so a failed check leaves OK and Print unusable.
            lblStatus.Visible = False
            btnOK.Enabled = False
            btnPrint.Enabled = False
            Throw
        End Try
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      画面項目から値を取得する
    ''' </summary>
    ''' <param name="p_objTyousahyou">画面情報を格納するクラス</param>
    ''' --------------------------------------------------------------------------------
    Private Sub GetFormData(ByRef p_objTyousahyou As Tyousahyou)

        ' Copies the controls into the record passed in, overwriting the fields below and
        ' rebuilding HiHuyoushaList. Combo values and grid cells pass through SetNothingToEmpty,
        ' and commas are removed from the amount boxes. One TyousahyouHiHuyousha is added for each
        ' grid row, filled or not, so the list length is the row count while HiHuyoushaSuu comes
        ' from the row flags.
        Try
            Dim intHiHuyoushaSuu As Integer = 0

            With p_objTyousahyou
                ' The same flag ShowFormData sets; ShowErrorData passes this DataFlg on to
                ' getErrInf when looking up messages.
                .DataFlg = "2"
                ' ヘッダー情報
                .SakuseiNenagppi2 = txtNowUpdate.Text                                   ' 作成年月
                .KumiaiTodoufukenBangou = txtNowPrefectureNumber.Text                   ' 都道府県
                .KumiaiKumiaiCode = txtNowAssoc.Text                                    ' 組合コード
                .KumiaiShibuCode = txtNowLodge.Text                                     ' 支部コード

                '●一般情報
                .HiHokenshaKigou = txtInsuranceCard_Code.Text                           ' 被保険者記号
                .HiHokenshaBangou = txtInsuranceCard_Number.Text                        ' 被保険者番号
                .TekiyouKubun = SetNothingToEmpty(cmbApplicationDivision.SelectedValue) ' 適用区分

                '●事業所情報
                .JigyoushoTodoufukenBangou = SetNothingToEmpty(cmbPrefectureNo.SelectedValue)           ' 都道府県
                .JigyoushoGyoutaiBangou = SetNothingToEmpty(cmbBusinessNumber.SelectedValue)            ' 業態
                ' Removes the grouping commas that ShowFormData adds, so "1,234" becomes "1234".
                .JigyoushoHiHokenshaSuu = txtBusinessAssuredCount.Text.Replace(",", "")                 ' 被保険者数

                '●被保険者基本情報
                .HiHokenshaSeibetu = SetNothingToEmpty(cmbSex.SelectedValue)                            ' 性別
                .HiHokenshaSeinengetuNengou = SetNothingToEmpty(cmbBirthDate_Era.SelectedValue)         ' 生年月日元号
                .HiHokenshaSeinengetuNen = txtBirthDate_Year.Text                                       ' 生年月日年
                .HiHokenshaSeinengetuTuki = txtBirthDate_Month.Text                                     ' 生年月日月
                .HiHokenshaKubun = SetNothingToEmpty(cmbAssuredDivision.SelectedValue)                  ' 区分
                .HiHokenshaShikakuShutokuJiki = SetNothingToEmpty(cmbQualifyingAge.SelectedValue)       ' 資格取得時
                .HiHokenshaHyoujunHoushuGetugaku = txtStandardRewardMonthly.Text.Replace(",", "")       ' 標準報酬月額
                .HiHokenshaHyoujunShouyogaku = txtStandardBonus.Text.Replace(",", "")                   ' 標準賞与額
                .HiHokenshaKaigoHoken = SetNothingToEmpty(cmbCareInsurance.SelectedValue)               ' 介護保険
                .HiHokenshaTekiyouJogaiSentakujiCode = _
                          SetNothingToEmpty(cmbCareInsuranceException.SelectedValue)                    ' 適用除外選択事由コード
                .HiHokenshaKijunShuunyugakuTekiyouSinsei = _
                           SetNothingToEmpty(cmbStandardIncomeApplication.SelectedValue)                ' 標準収入額
                .HiHokenshaKanyusha = SetNothingToEmpty(cmbSubscriber.SelectedValue)                    ' 特定適用事業所の加入
                .HiHokenshaDattaisha = SetNothingToEmpty(cmbSeceder.SelectedValue)               ' 被保険者の脱退
                .HiHokenshaPartKubun = SetNothingToEmpty(Me.cmbPart.SelectedValue) 'パート区分

                '●被扶養者情報
                .HiHuyoushaList.Clear()

                ' 全行分
                For intCnt As Integer = 0 To dgvDependentList.Rows.Count - 1
                    Dim objHiHuyousha As New TyousahyouHiHuyousha()
                    With dgvDependentList.Rows(intCnt)
                        objHiHuyousha.HiHuyoushaSeibetu = SetNothingToEmpty(.Cells(enmDependentColIdx.Sex).Value)                ' 性別
                        objHiHuyousha.HiHuyoushaSeinengetuNengou = SetNothingToEmpty(.Cells(enmDependentColIdx.BirthDateEra).Value)       ' 生年月日-元号
                        objHiHuyousha.HiHuyoushaSeinengetuNen = SetNothingToEmpty(.Cells(enmDependentColIdx.BirthDateYear).Value)          ' 生年月日-年
                        objHiHuyousha.HiHuyoushaSeinengetuTuki = SetNothingToEmpty(.Cells(enmDependentColIdx.BirthDateMonth).Value)         ' 生年月日-月
                        objHiHuyousha.HiHuyoushaZokugara = SetNothingToEmpty(.Cells(enmDependentColIdx.Relationship).Value)               ' 続柄
                        objHiHuyousha.HiHuyoushaFuyouKaishiJiki = SetNothingToEmpty(.Cells(enmDependentColIdx.CommencingTime).Value)       ' 扶養開始時
                        objHiHuyousha.HiHuyoushaKaigoHoken = SetNothingToEmpty(.Cells(enmDependentColIdx.CareInsurance).Value)            ' 介護保険フラグ
                        objHiHuyousha.HiHuyoushaTekiyouJogaiSentakujiCode = SetNothingToEmpty(.Cells(enmDependentColIdx.CareInsuranceException).Value) ' 適用除外選択事由コード
                        ' HiHuyoushaSuu is the sum of the row flags in the edit information
                        ' cell, not the row count. Every row must have that cell set, as
                        ' InitializeDependentList does, because an unset cell makes Integer.Parse throw.
                        intHiHuyoushaSuu += Integer.Parse(CStr(.Cells(enmDependentColIdx.EditInformation).Value))                           ' データフラグ
                    End With
                    .HiHuyoushaList.Add(objHiHuyousha)
                Next

                .HiHuyoushaSuu = intHiHuyoushaSuu.ToString
                .DataSakuseiFlg = "0"
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      都道府県名を取得する
    ''' </summary>
    ''' <param name="p_strCode">都道府県番号</param>
    ''' <returns>都道府県名</returns>
    ''' --------------------------------------------------------------------------------
    Private Function GetPrefectureName(ByVal p_strCode As String)

        ' Looks up the code by primary key in dsCode's prefecture_cd table and returns column 2 of
        ' the matching row, or three asterisks when no row has that code. Rows.Find needs a
        ' primary key defined on that table. The function has no As clause, so it returns Object.
        Try
            Dim drTarget As DataRow = Nothing
            Dim strResultName As String = String.Empty

            drTarget = dsCode.Tables("prefecture_cd").Rows.Find(p_strCode)

            If drTarget Is Nothing Then
                strResultName = "＊＊＊"
            Else
                strResultName = drTarget(2).ToString
            End If

            Return strResultName

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      組合名を取得する
    ''' </summary>
    ''' <param name="p_strCode">組合コード</param>
    ''' <returns>組合名</returns>
    ''' --------------------------------------------------------------------------------
    Private Function GetAssocName(ByVal p_strCode As String)

        ' The configured association number is answered from clsMyIni without a lookup. Other
        ' codes are found by primary key in dtAssoc and return its Assoc_Name column, or four
        ' asterisks when no row matches. Like GetPrefectureName, the function returns Object.
        Try
            Dim drTarget As DataRow = Nothing
            Dim strResultName As String = String.Empty

            If p_strCode = clsMyIni.AssocNo Then
                strResultName = clsMyIni.AssocName
            Else
                drTarget = dtAssoc.Rows.Find(p_strCode)

                If drTarget Is Nothing Then
                    strResultName = "＊＊＊＊"
                Else
                    strResultName = drTarget("Assoc_Name").ToString
                End If
            End If

            Return strResultName

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''      支部名を取得する
    ''' </summary>
    ''' <param name="p_strCode">支部コード</param>
    ''' <returns>支部名</returns>
    ''' --------------------------------------------------------------------------------
    Private Function GetLodgeName(ByVal p_strCode As String) As String

        ' Only the lodge configured in clsMyIni gets a name, and any other value gives four
        ' asterisks. The comparison reads txtNowLodge.Text, the same value that
        ' ShowBaseInformation passes in.
        Try
            Dim strResultName As String = String.Empty

            If txtNowLodge.Text = clsMyIni.LodgeNo Then
                strResultName = clsMyIni.LodgeName
            Else
                strResultName = "＊＊＊＊"
            End If

            Return strResultName

        Catch ex As Exception
            Throw
        End Try

    End Function

End Class
