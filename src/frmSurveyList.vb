' Shows the undeleted survey records as a read-only list and prints that list as a report. On
' load, the undeleted rows of frmMenu.SurveyData are converted to Tyousahyou objects and formatted
' into six-column string rows. Each row is then coloured according to the code and duplicate
' checks, and only after that is the grid sorted. Printing reads the grid back in its displayed
' order and rebuilds each record from the hidden column 5. Static state in the PrintPage handler
' carries the page count and report parameters from one page to the next.
Option Explicit On 

Public Class frmSurveyList

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     作成調査票の一覧をWindowsプリンターで印刷する時の印刷イベント
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Dim WithEvents prdSurveList As New Printing.PrintDocument
    ''' <summary>
    ''' Holds six-element display rows after load. During printing it is replaced with three-element
    ''' rows (symbol, number, insured-division name) read back from the grid.
    ''' </summary>
    Dim _tyousahyouListForDataGridView As ArrayList

    ''' <summary>
    ''' Parallel to hokenshaKubun by index: the code at index n is shown as the label at index n, so
    ''' "2" becomes "2 加入者".
    ''' </summary>
    Private hokensha() As String = {"1 被保険者" _
                                    , "2 加入者" _
                                    , "3 脱退者"}
    Private hokenshaKubun() As String = {"1" _
                                    , "2" _
                                    , "3"}
    ''' <summary>
    ''' Parallel to errKubun by index. The first character of each label equals its code, and
    ''' setSurveyListOptions relies on this when it colours the error column.
    ''' </summary>
    Private err() As String = {"0 正常" _
                                    , "1 エラー" _
                                    , "2 警告エラー"}

    Private errKubun() As String = {"0", _
                                   "1", _
                                   "2"}

    Private unDeletedSakujoFlg As String = "0"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     メッセージ出力クラスのインスタンス化
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Dim _msgOut As New cls_Hj_MsgOutPut

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     Dispメッセージの引数に使用
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Dim _strErr As String

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     メッセージの戻り値
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Dim _rtnMsg As MsgBoxResult

#Region " 初期処理 "
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     初期処理for年号組合支部のDatagridの作成
    ''' </summary>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub frmSurveyList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure here, including a missing calendar row, is reported with message M03002 and
        ' the form still opens.
        Try
            'フォーム名に製品名とバージョンを表示。
            Me.Text = Application.ProductName + " Ver" + Application.ProductVersion.ToString

            ' Takes column 3 of the calendar row whose key is clsMyIni.Nengo. The association and
            ' lodge names are passed through MidB with lengths 30 and 20 before they are joined
            ' into the group box caption.
            grpYearAndGroupName.Text = _
                dtCalender.Rows.Find(clsMyIni.Nengo)(3) & _
                clsMyIni.Nendo & _
                "年度" & _
                "  " & _
                MidB(clsMyIni.AssocName, 1, 30) & _
                "  " & _
                MidB(clsMyIni.LodgeName, 1, 20)

            ' Stays hidden unless setSurveyListOptions finds a record whose codes do not match the
            ' configured ones.
            lblErrorMessage.Visible = False

            setDataGridViewAndLavel()

        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid columns, loads the undeleted survey records, colours them, sorts them and
    ''' shows the record count. The order of these steps matters because colouring finds each record
    ''' by its row index.
    ''' </summary>
    Private Sub setDataGridViewAndLavel()
        ' Set outside the Try, so a failure here goes up to the Load handler's own Try.
        dgvSurveyList.ColumnCount = 6

        Try
            With dgvSurveyList
                .Columns(0).Name = "記号"
                .Columns(1).Name = "番号"
                .Columns(2).Name = "被保険者区分"
                .Columns(3).Name = "エラー区分"
                .Columns(4).Name = "更新日時"
                ' The hidden column 5 holds the record serial number.
                ' getTyousahyouListFromDataGridView uses it to rebuild records when printing, so
                ' it must stay the last of the six values.
                .Columns(5).Name = "レコード通番"

                .Columns(0).Width = 60
                .Columns(1).Width = 60
                .Columns(2).Width = 95
                .Columns(3).Width = 85
                .Columns(4).Width = 130
                .Columns(5).Visible = False

                .RowHeadersWidth = 35

                ' Keeps only rows whose Delete_Division is '0'. The drTmp array also supplies the
                ' row count shown below.
                Dim drTmp() As DataRow = frmMenu.SurveyData.SurveyData.Select("Delete_Division='0'")

                Dim _tyousahyouList As System.Collections.ArrayList = getTyousahyouList(drTmp)

                ' Each element is a six-string array in column order, so rows.Add(r) fills one
                ' cell per column.
                _tyousahyouListForDataGridView = getTyousahyouListForDataGridView(_tyousahyouList)

                Dim rows As DataGridViewRowCollection = Nothing
                rows = dgvSurveyList.Rows

                'DataGridViewにデータを追加
                For Each r As String() In _tyousahyouListForDataGridView
                    rows.Add(r)
                Next

                rows = Nothing

                ' Must run before the Sort below. At this point grid row i still matches
                ' _tyousahyouList(i). The cell styles stay attached to their rows when the grid is
                ' sorted afterwards.
                setSurveyListOptions(_tyousahyouList)

                'DataGridViewをソート
                dgvSurveyList.Sort(dgvSurveyList.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

                ' Formats with thousands separators, so 1234 records appear as "1,234".
                lblRowCount.Text = drTmp.Length.ToString("#,##0")

            End With

        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Colours each row by checking it against three cases in turn. Rows whose prefecture,
    ''' association or lodge code differs from the settings get the code-mismatch colour on every
    ''' cell. Rows that duplicate another record get the duplicate colour on columns 0 to 4. All
    ''' other rows get only their error-division cell coloured.
    ''' </summary>
    Private Sub setSurveyListOptions(ByRef _tyousahyouList As System.Collections.ArrayList)
        Dim i, colorSection As Int32
        colorSection = 0
        Dim codeMismatchSection As Integer = 1
        Dim doubleSection As Integer = 2
        Dim excceptionSection As Integer = 4

        Try
            For i = 0 To dgvSurveyList.Rows.Count - 1
                ' Relies on the grid rows and the list sharing one order. It therefore assumes no
                ' sort has happened yet.
                If isCurrectCodes(CType(_tyousahyouList(i), Tyousahyou)) = False Then
                    'FALSEの場合
                    '年度、組合、支部コードが正しくありません行の文字を青にする
                    For Each cell As DataGridViewCell In dgvSurveyList.Rows(i).Cells
                        cell.Style.ForeColor = clsMyColor.getServeyMessageForeColor(codeMismatchSection)
                        ' A code mismatch takes priority over duplicates: showing this label hides
                        ' the duplicate message, even if a duplicate was flagged earlier.
                        lblErrorMessage.Visible = True
                        lblDoubleErrorMessage.Visible = False
                    Next cell
                ElseIf isSameCodeExists(CType(_tyousahyouList(i), Tyousahyou), _tyousahyouList) = True Then
                    '記号・番号が重複しているデータがある行の文字を緑にする
                    For colorSection = 0 To excceptionSection
                        dgvSurveyList.Rows(i).Cells(colorSection).Style.ForeColor = clsMyColor.getServeyMessageForeColor(doubleSection)
                    Next colorSection
                    ' The duplicate message is shown only while the code-mismatch message is
                    ' hidden. A later mismatch row can still hide it again.
                    If lblErrorMessage.Visible = True Then
                    Else
                        lblDoubleErrorMessage.Visible = True
                    End If
                Else
                    '正常データの場合のエラー区分に色付け
                    dgvSurveyList.Rows(i).Cells(3).Style.ForeColor = clsMyColor.getErrorDivisionForeColor(Mid(dgvSurveyList.Rows(i).Cells(3).Value.ToString, 1, 1))
                End If
            Next i
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     DataGridViewの個々のセルが描画される際に発生します。
    ''' </summary>
    ''' <remarks>
    '''     - DataGridView の行ヘッダーに行番号を付加する
    '''     - DataGridView の行ヘッダーの描画イベント
    '''     * 参照Site:&nbsp;<seealso href="http://social.msdn.microsoft.com/Forums/ja-JP/952a5d8b-9497-45fa-8243-d15aed899a2a/">
    '''             MSDN Forums</seealso>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub dgvSurveyList_CellPainting(ByVal sender As System.Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgvSurveyList.CellPainting
        Try
            ' Row-header cells get a 1-based row number, so the header of row index 0 shows "1".
            ' The number follows the current display position, not the record.
            If e.ColumnIndex < 0 _
            And e.RowIndex >= 0 Then
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)

                'セルの幅を示す矩形を保持するヘッダーテキストの描画に使用
                Dim rect As Rectangle = e.CellBounds
                ' Shrinks the header bounds by 2 pixels on each side so the centred number does
                ' not touch the borders.
                rect.Inflate(-2, -2)

                '行番号の描画
                TextRenderer.DrawText(e.Graphics, _
                                      (e.RowIndex + 1).ToString(), _
                                      e.CellStyle.Font, _
                                      rect, _
                                      e.CellStyle.ForeColor, _
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)

                ' Stops the grid from painting the header again over the number just drawn.
                e.Handled = True
            End If


            ' Data cells are painted with every part except the focus rectangle, so the current
            ' cell shows no dotted frame.
            If e.ColumnIndex >= 0 _
            And e.RowIndex >= 0 Then

                'フォーカス枠を除いて描画する
                Dim paintparts As DataGridViewPaintParts = _
                                    e.PaintParts And Not DataGridViewPaintParts.Focus

                e.Paint(e.ClipBounds, paintparts)

                '書式設定済みのセルを描画する
                e.Handled = True
            End If

        Catch ex As Exception
            ' 描画時の例外は無視する
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     空の調査票作成を返す
    ''' </summary>
    ''' <returns>空の調査票作成</returns>
    ''' <remarks>空の調査票作成を返す</remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getEmptyTyousahyou() As String()
        Try
            Return New String() {"", "", "", "", ""}
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#End Region

#Region " 終端処理 "
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     フォームを閉じるボタンをクリック時の処理
    ''' </summary>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Try
            ' Disposing the form closes it. The static print state in prdSurveList_PrintPage
            ' belongs to the handler's code, not to this instance.
            Me.Dispose()
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub
#End Region

#Region " 内部処理 "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     年度、組合、支部コードが正しいかチェック
    ''' </summary>
    ''' <param name="_tyousahyou"></param>
    ''' <returns>年度、組合、支部コードが正しい場合、TRUE</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function isCurrectCodes(ByVal _tyousahyou As Tyousahyou) As Boolean
        Try
            '基本情報ファイル登録と調査票作成一覧の対象(都道府県、組合、支部)が一致しない場合

            If _tyousahyou.KumiaiTodoufukenBangou <> clsMyIni.PrefectureNo Then
                Return False
            End If

            If _tyousahyou.KumiaiKumiaiCode <> clsMyIni.AssocNo Then
                Return False
            End If

            If _tyousahyou.KumiaiShibuCode <> clsMyIni.LodgeNo Then
                Return False
            End If

            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     記号･番号が重複しているデータがあるか
    ''' </summary>
    ''' <param name="_tyousahyou"></param>
    ''' <param name="_tyousahyouList"></param>
    ''' <returns>重複している場合、TRUE</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function isSameCodeExists(ByVal _tyousahyou As Tyousahyou, _
                                      ByVal _tyousahyouList As ArrayList) As Boolean
        Dim doubleCount As Integer = 0
        Dim i As Integer
        Dim _check As Tyousahyou
        Try
            For i = 0 To _tyousahyouList.Count - 1
                _check = CType(_tyousahyouList(i), Tyousahyou)
                '記号・番号・被保険者区分が一致するレコードを数える
                If (_tyousahyou.HiHokenshaKigou = _check.HiHokenshaKigou And _
                    _tyousahyou.HiHokenshaBangou = _check.HiHokenshaBangou And _
                    _tyousahyou.HiHokenshaKubun = _check.HiHokenshaKubun) Then
                    doubleCount += 1
                End If
            Next i
            If doubleCount >= 2 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     テーブル取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getTyousahyouList(ByVal drTmp As DataRow()) As ArrayList
        Dim result As New ArrayList
        Try
            For Each dr As DataRow In drTmp
                result.Add(frmMenu.SurveyData.Convert(CStr(dr(1))))
            Next

            Return result
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     DataGridView表示用にフォーマット変換
    ''' </summary>
    ''' <param name="_tyousahyouList"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getTyousahyouListForDataGridView(ByVal _tyousahyouList As ArrayList) As ArrayList
        Try
            Dim result As ArrayList = New ArrayList

            Dim _tyousahyou As Tyousahyou

            For Each _tyousahyou In _tyousahyouList
                result.Add(_tyousahyouFormatForForDataGridView(_tyousahyou))
            Next

            Return result
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     DataGridView表示用にフォーマット変換
    ''' </summary>
    ''' <param name="_tyousahyou"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function _tyousahyouFormatForForDataGridView(ByVal _tyousahyou As Tyousahyou) As String()
        Dim ary(5) As String
        Try
            '記号 0
            ary(0) = _tyousahyou.HiHokenshaKigou

            '番号 1
            ary(1) = _tyousahyou.HiHokenshaBangou

            '被保険者区分 2
            ary(2) = getHiHokenshaKubunString(_tyousahyou.HiHokenshaKubun)

            'エラー区分 3
            ary(3) = getErrorKubunString(_tyousahyou.ErrorKubun)

            '更新日時 4
            ary(4) = _tyousahyouFormatDateForDataGridView(_tyousahyou.SakuseiNenagppi2, _
                                                          _tyousahyou.SakuseiJikan)

            '連番 5
            ary(5) = _tyousahyou.RecoerdTuuban

            Return ary
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     被保険者区分の区分値を区分名に変換して返す
    ''' </summary>
    ''' <param name="value">被保険者区分の区分値</param>
    ''' <returns>被保険者区分の区分名</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getHiHokenshaKubunString(ByVal value As String) As String
        If value = hokenshaKubun(0) Then
            Return hokensha(0)
        ElseIf value = hokenshaKubun(1) Then
            Return hokensha(1)
        ElseIf value = hokenshaKubun(2) Then
            Return hokensha(2)
        Else
            ' Do_Nothing
        End If

        Return ""
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     エラー区分の区分コードを区分名称に変換する
    ''' </summary>
    ''' <param name="value">エラー区分の区分コード</param>
    ''' <returns>エラー区分の区分名称</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getErrorKubunString(ByVal value As String) As String
        If value = errKubun(0) Then
            Return err(0)
        ElseIf value = errKubun(1) Then
            Return err(1)
        ElseIf value = errKubun(2) Then
            Return err(2)
        Else
            ' Do_Nothing
        End If

        '不正なエラー区分
        Return ""
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     更新日付を返す
    ''' </summary>
    ''' <param name="yyyymmdd"></param>
    ''' <param name="HHMMSS"></param>
    ''' <returns>更新日時[yyyy/mm/dd hh:mm:ss]</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function _tyousahyouFormatDateForDataGridView(ByVal yyyymmdd As String, ByVal HHMMSS As String) As String
        Dim dateString As String = ""
        Try
            dateString = yyyymmdd.Substring(0, 4) + "/" + _
                         yyyymmdd.Substring(4, 2) + "/" + _
                         yyyymmdd.Substring(6, 2)
            dateString = dateString + " "

            dateString = dateString + HHMMSS.Substring(0, 2) + ":" + _
                         HHMMSS.Substring(2, 2) + ":" + _
                         HHMMSS.Substring(4, 2)

            Return dateString
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     調査票作成一覧を印刷する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub btnPrintSurveyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSurveyList.Click
        prdSurveList.DocumentName = clsMyWording.getDocumentName(clsMyWording.DocType.SurveyList)
        ' Pre-selects A4 if the dialog's printer offers it. The user can still change the paper in
        ' the dialog, which is why it is checked again below.
        prdSurveList.DefaultPageSettings = getPageSettingsForSurveyList()
        prdSurverListDialog.Document = prdSurveList

        '印刷ダイアログを表示
        Dim dialog As DialogResult = prdSurverListDialog.ShowDialog()

        Try
            If dialog = DialogResult.OK Then
                ' For paper other than A4, the user is asked to confirm. Any answer other than Yes
                ' cancels printing.
                If prdSurveList.DefaultPageSettings.PaperSize.Kind <> Printing.PaperKind.A4 Then

                    _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01001", _strErr, "", "", "")

                    If _rtnMsg <> MsgBoxResult.Yes Then
                        Return
                    Else
                        'Do_Nothing
                    End If 'Yes
                End If
                ' Print raises PrintPage once per page until HasMorePages is False.
                prdSurveList.Print()

                '印刷終了メッセージを出力する
                _msgOut.gl_DispMsgbox("1", "2", "M04001", _strErr, "", "", "")

            End If
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03003", ex, ex.Message, "", "")
        End Try
    End Sub

#End Region

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     機能：新規作成一覧表の印刷を行う
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub prdSurveList_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prdSurveList.PrintPage

        ' These static variables keep their values between PrintPage calls and across print jobs.
        ' They are reset when the last page is printed or an error occurs, so the next job starts
        ' again from page 1.
        Static ht As New Hashtable                '印刷用パラメータ格納変数
        Static TotalPageCount As Integer = 0      '印刷ページ数
        Static nowPageCount As Integer = 0        '現在ページ数
        Dim tyousahyouList As ArrayList
        '
        ' 表示ページ数の決定
        '
        Dim maxRowsPerPage As Int32 = 100

        Try

            ' Re-reads the grid on every page, so the report follows the grid's current sort
            ' order. If the list is empty, the handler returns without drawing and HasMorePages
            ' keeps its default of False.
            _tyousahyouListForDataGridView = getTyousahyouListFromDataGridView()
            If _tyousahyouListForDataGridView.Count = 0 Then
                Return
            End If

            nowPageCount = nowPageCount + 1

            ' Page count is rounded up to whole pages of 100 rows: 250 rows give 250 \ 100 = 2,
            ' plus 1 for the remainder, so 3 pages. The parameters are added only on the first
            ' page; adding them again would fail on the duplicate keys.
            If nowPageCount = 1 Then
                '1ページ目
                TotalPageCount = _tyousahyouListForDataGridView.Count \ maxRowsPerPage
                If _tyousahyouListForDataGridView.Count Mod maxRowsPerPage <> 0 Then
                    TotalPageCount = TotalPageCount + 1
                End If

                'Section: Tenpu
                ht.Add("Tenpuhyou", frmMenu.AttachData)
                'Section: Tyousahyou
                ht.Add("Tyousahyou", _tyousahyouListForDataGridView)
                ht.Add("TotalPageCount", TotalPageCount)      '総印刷枚数
            End If

            'ページNo更新
            If ht.Item("pageNumber") IsNot Nothing Then
                ' Replaces the previous page number, because Hashtable.Add throws if the key
                ' already exists.
                ht.Remove("pageNumber")
            End If
            ht.Add("pageNumber", nowPageCount)        '現在ページ数

            '
            ' 新規作成一覧表を印刷する
            '
            ReportFactory.getTyousahyouSakuseiItiran.create(e, ht)

            ' The last page is reached when the page counter equals the total. At that point the
            ' static state is cleared for the next print job.
            If nowPageCount <> TotalPageCount Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                nowPageCount = 0      '現在ページ数
                ht.Clear()                '印刷用パラメータ格納変数
                TotalPageCount = 0    '印刷ページ数
            End If

        Catch ex As Exception
            ' Resets the shared state before re-throwing. Otherwise a failed job would leave page
            ' numbers and parameters behind for the next one.
            e.HasMorePages = False
            nowPageCount = 0      '現在ページ数
            ht.Clear()                '印刷用パラメータ格納変数
            TotalPageCount = 0    '印刷ページ数
            Throw ex
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     DataGridViewから調査票リストを作成する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getTyousahyouListFromDataGridView() As ArrayList
        Dim result As ArrayList = New ArrayList
        Dim tyousahyou As Tyousahyou

        Try

            For i As Integer = 0 To Me.dgvSurveyList.Rows.Count - 1

                'DataGridViewは変換済みのため　連番から再度変換し持つ
                tyousahyou = frmMenu.SurveyData.Convert(CType(Me.dgvSurveyList.Rows(i).Cells(5).Value, String))    'String = _recordTuuban

                result.Add(New String() {tyousahyou.HiHokenshaKigou, _
                                         tyousahyou.HiHokenshaBangou, _
                                         getHiHokenshaKubunString(tyousahyou.HiHokenshaKubun)})

            Next

            Return result

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     印刷時に使用するページ設定を返す
    ''' </summary>
    ''' <returns>印刷時に使用するページ設定</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getPageSettingsForSurveyList() As System.Drawing.Printing.PageSettings
        Try
            Dim pageSetting As System.Drawing.Printing.PageSettings _
                = New System.Drawing.Printing.PageSettings()

            ' getA4PageSize is called twice here, once to test and once to assign. Both calls
            ' search the same printer's paper sizes.
            If (Not getA4PageSize() Is Nothing) Then
                pageSetting.PaperSize = getA4PageSize()
            End If

            pageSetting.Margins = New Printing.Margins(50, 100, 30, 100)
            pageSetting.Landscape = False

            Return pageSetting
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     印刷時に使用するA4サイズのPaperSizeを返す
    ''' </summary>
    ''' <returns>印刷時に使用するA4サイズのPaperSize</returns>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Function getA4PageSize() As System.Drawing.Printing.PaperSize
        Try
            For Each p As Printing.PaperSize In prdSurverListDialog.PrinterSettings.PaperSizes
                If p.Kind = Printing.PaperKind.A4 Then
                    Return p
                End If
            Next p

            Return Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     選択時にカーソルは反映するが選択は反映しない
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub dgvSurveyList_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvSurveyList.SelectionChanged
        Dim index As Integer

        Try
            For index = 0 To Me.dgvSurveyList.Rows.Count - 1
                Me.dgvSurveyList.Rows(index).Selected = False
            Next
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub

End Class
