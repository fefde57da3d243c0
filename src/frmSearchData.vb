' Lists the non-deleted survey records in a grid, filtered by the insured-division and
' error-division combo boxes. It flags rows that repeat a card code, number and division, and rows
' whose prefecture, association and lodge differ from the system settings. Editing, batch
' correction and printing all start from this grid. Load takes the survey data from the owning
' frmMenu and calls ShowDataList, which rebuilds the grid and then sets the message, print options
' and radio buttons from the result. Up to three reports print in turn through one PrintDocument,
' whose PrintPage handler shares page counters, a parameter Hashtable and printFinishFlgs with the
' per-report routines.
Imports System.Drawing.Printing
Public Class frmSearchData

#Region "定数"

    ''' <summary>
    ''' 画面上のグリッドのカラムインデックス
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum enmDataListColIdx As Integer

        ''' <summary>被保険者証番号（記号）</summary>
        InsurancecardCode = 0

        ''' <summary>被保険者証番号（番号）</summary>
        InsurancecardNumber = 1

        ''' <summary>被保険者等の区分（名称）</summary>
        AssuredDivisionName = 2

        ''' <summary>エラー区分（名称）</summary>
        ErrorDivisionName = 3

        ''' <summary>更新日時（名称）</summary>
        UpdateDate = 4

        ''' <summary>レコード番号</summary>
        RecordNumber = 5

        ''' <summary>エラー区分コード</summary>
        ErrorDivisionCode = 6

        ''' <summary>基本情報エラー</summary>
        BaseInformationError = 7
    End Enum

    ''' <summary>メッセージ情報</summary>
    Private Enum enmMessageID
        ''' <summary>
        ''' These IDs go to clsMyWording.getServeyMessage and clsMyColor.getServeyMessageForeColor
        ''' for the message label and row colours. Only BaseInfoError enables the batch-correction
        ''' button in SetMessage. When a search finds both kinds of problem, SetDataList reports
        ''' BaseInfoError ahead of DuplicationError.
        ''' </summary>
        NotError = 0
        BaseInfoError = 1
        DuplicationError = 2
    End Enum

    ''' <summary>基本情報エラー_正常</summary>
    Private Const conBaseInfoError_Normal As String = "0"
    ''' <summary>基本情報エラー_異常</summary>
    Private Const conBaseInfoError_Error As String = "1"

#End Region


#Region "変数"
    ''' <summary>エラーメッセージクラス</summary>
    Private m_objMessage As New cls_Hj_MsgOutPut

    ''' <summary>エラーメッセージ格納変数</summary>
    Private m_strMessage As String = String.Empty

    ''' <summary>メッセージボックスの戻り値を格納</summary>
    Private m_intMsgReturn As Integer = 0

    ''' <summary>調査票データクラス</summary>
    Private m_objSurveyData As clsSurveyData

    ''' <summary>Form遷移時に調査票編集画面に渡すパラメータ設定用変数</summary>
    Public Property SurveyData() As clsSurveyData
        Get
            ' Load overwrites the backing field with the owner's SurveyData, so a value set
            ' through this property before the form loads is replaced.
            Return Me.m_objSurveyData
        End Get
        Set(ByVal value As clsSurveyData)
            Me.m_objSurveyData = value
        End Set
    End Property
#End Region
#Region "変数（印刷制御用）"
    ''' <summary>印刷時にパラメータを格納するHashTable</summary>
    Private _tableForPrint As New Hashtable
    ''' <summary>印刷用でデータグリッドの行インデックスを格納する変数</summary>
    Private counterForPrint As Integer = 0
    ''' <summary>現在の印刷ページを一時的に記憶する変数</summary>
    Private pageConterForPrint As Integer = 0
    ''' <summary>印刷対象データの抽出後を印刷処理に表示するためのArrayList</summary>
    Private _tyousahyouListForPrint As New ArrayList
    ''' <summary>印刷処理開始後の初回処理の際に印刷処理の用事を実施する為のフラグ</summary>
    Private firsrSepForPrint As Boolean = True
    ''' <summary>印刷対象の一覧帳票の合計ページ数を格納する変数</summary>
    Private totalPageCountForPrint As Integer = 0

    ''' <summary>
    ''' Index 0 is the survey report, 1 the error list and 2 the survey list. True means nothing is
    ''' pending. btnPrint_Click sets False for each checked box. Each print routine sets its own
    ''' flag back to True after its last page, and initPrintFinishFlgs restores all three on every
    ''' exit from btnPrint_Click.
    ''' </summary>
    Private printFinishFlgs As Boolean() = {True, True, True}

#End Region

#Region "初期処理"

    ''' <summary>
    ''' 初期処理変数に変数を入れる
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        '画面の表題に現在作動中のバージョンを追加表示
        Me.Text = System.Windows.Forms.Application.ProductName.ToString & " Ver" & System.Windows.Forms.Application.ProductVersion.ToString

    End Sub

#End Region


#Region "フォームロード"

    ''' <summary>
    ''' The owner must be a frmMenu, because the DirectCast below fails for any other owner and a
    ''' missing owner leaves Nothing to read SurveyData from. The combo boxes are filled before
    ''' ShowDataList because GetSearchCondition reads their SelectedValue. Exceptions are rethrown
    ''' to the code that showed the form rather than shown here.
    ''' </summary>
    Private Sub frmSearchData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' 画面の基本情報にシステムマスタ情報を設定
            lblKihon.Text = dtCalender.Rows.Find(clsMyIni.Nengo)("Era_Name").ToString & clsMyIni.Nendo & "年度　" & _
                        MidB(clsMyIni.AssocName, 1, 30) & "　" & MidB(clsMyIni.LodgeName, 1, 20)

            ' 入力条件コード名称リストを設定
            LoadComboBoxList(cmbAssuredDivision, "insured_kbn", 1, 0)
            ' Both lists display column 1 and use column 0 as the value. GetComboBoxDataTable adds
            ' a first row with an empty value, so the default selection adds no filter in
            ' GetSearchCondition.
            LoadComboBoxList(cmbErrorDivision, "err_kbn", 1, 0)

            ' 引数の調査票データクラスをフォームローカル変数にセットする
            m_objSurveyData = DirectCast(Me.Owner, frmMenu).SurveyData

            ' 画面項目にデータを設定
            ShowDataList()

        Catch ex As Exception
            Throw
        End Try

    End Sub
#End Region

#Region "イベント"

    ''' <summary>
    ''' Sorting moves the current cell and selects its row. Clearing that selection leaves no row
    ''' highlighted until the user clicks one, which matters because a left click is what opens the
    ''' edit form.
    ''' </summary>
    Private Sub dgvDataList_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDataList.Sorted

        Try

            ' 引数のsenderをデータグリッドにキャストする
            Dim dgv As DataGridView = DirectCast(sender, DataGridView)

            ' ソート後にカーソルが移動するため、カーソル行の選択を解除する
            If dgv.Rows.Count > 0 Then
                dgv.Rows(dgv.CurrentCell.RowIndex).Selected = False
            End If

            dgv = Nothing

        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")
        End Try
    End Sub

    Private Sub dgvDataList_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
                                            Handles dgvDataList.CellMouseDown
        ' The grid goes on with the clicked row once this event returns (under Mono it raises
        ' CellClick with it), so the form opens after that: a delete leaves the list a row shorter.
        Me.BeginInvoke(New DataGridViewCellMouseEventHandler(AddressOf ShowSurveyForm), sender, e)
    End Sub

    ''' <summary>
    ''' Runs through BeginInvoke after the grid has finished its own mouse-down handling. Header
    ''' clicks (RowIndex -1) and any button other than the left one are ignored. The record number
    ''' read from the hidden column, together with the radio-button choice, decides which record
    ''' frmSurvey opens and in which mode.
    ''' </summary>
    Private Sub ShowSurveyForm(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

        Try

            ' カーソルの位置が列ヘッダーを除くセル上の場合
            If e.RowIndex >= 0 Then

                ' 引数のsenderをデータグリッドにキャストする
                Dim dgv As DataGridView = DirectCast(sender, DataGridView)

                ' データグリッドに一行以上データが存在し、かつマウスの左ボタンがクリックされた場合
                If dgv.Rows.Count > 0 AndAlso e.Button = Windows.Forms.MouseButtons.Left Then

                    ' クリックされた行を選択
                    dgv.Rows(e.RowIndex).Selected = True
                    ' Refresh repaints the grid immediately, so the highlighted row is visible
                    ' before the modal dialog blocks the UI thread.
                    dgv.Refresh()

                    ' The Finally block below puts the default cursor back whether the dialog
                    ' returns normally or throws.
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                    ' Cells(5) is the RecordNumber column (enmDataListColIdx.RecordNumber = 5),
                    ' which SetDataList fills from Record_Number. Its Object value is turned into
                    ' text with CStr when the form is built.
                    Dim strRecordNumber As Object = String.Empty
                    Dim intEditMode As Integer = 0

                    ' レコード番号（非表示）の値を取得
                    strRecordNumber = dgv.Rows(e.RowIndex).Cells(5).Value

                    ' The delete toggle gives the Delete mode, anything else the Update mode.
                    If radDelete.Checked Then

                        ' 編集モード = 2:削除
                        intEditMode = clsMyVariable.OperationId.Delete

                    Else

                        ' 編集モード = 1:更新
                        intEditMode = clsMyVariable.OperationId.Update

                    End If


                    ' 調査票編集用画面インスタンスを生成
                    Dim frm = New frmSurvey With {.RecordNumber = CStr(strRecordNumber), .EditMode = intEditMode}


                    ' 編集画面表示
                    frm.ShowDialog(DirectCast(Me, System.Windows.Forms.IWin32Window))
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed here once the dialog returns.
                    frm.Dispose()


                    ' The grid may be shorter after the dialog returns, so the row index is
                    ' checked against the current row count before touching that row. For example,
                    ' with 3 rows left and RowIndex 3, nothing is deselected. In Delete mode the
                    ' selection is left as it is.
                    If intEditMode = clsMyVariable.OperationId.Update AndAlso dgv.Rows.Count > 0 AndAlso dgv.Rows.Count > e.RowIndex Then

                        ' 選択行の選択を解除
                        dgv.Rows(e.RowIndex).Selected = False

                    End If

                End If
                dgv = Nothing
            End If
        Catch ex As Exception

            m_objMessage.gl_DispMsgbox("M03002", ex, ex.Message, "", "")

        Finally

            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' For row-header cells (ColumnIndex -1) the default header is painted first, then the 1-based
    ''' display position is drawn centred, so the top row shows "1" whatever record it holds. Data
    ''' cells are painted with every part except the border. Setting Handled stops the grid painting
    ''' the cell again over this work, and the column-header row (RowIndex -1) keeps the default
    ''' painting.
    ''' </summary>
    Private Sub dgvDataList_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) _
                                            Handles dgvDataList.CellPainting

        Try

            ' 行見出しの場合
            If e.ColumnIndex < 0 And e.RowIndex >= 0 Then

                '行見出しを描画する
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)

                ' 中央寄せで描画する
                Dim rowNumRect As Rectangle = e.CellBounds
                ' Shrinks the rectangle by 2 pixels on every side. A 40x22 header cell gives a
                ' 36x18 text area, which keeps the number off the cell edges.
                rowNumRect.Inflate(-2, -2)

                ' The number follows the row's position on screen, not its record number, so after
                ' a sort the headers still read 1 to n from top to bottom.
                TextRenderer.DrawText(CType(e.Graphics, IDeviceContext), (e.RowIndex + 1).ToString(), _
                                      e.CellStyle.Font, rowNumRect, _
                                      e.CellStyle.ForeColor, TextFormatFlags.HorizontalCenter _
                                      Or TextFormatFlags.VerticalCenter)
                e.Handled = True

            End If

            If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then

                ' 背景の境界線を除いて描画する（DataGridViewPaintParts.Borderをビット反転）
                Dim parts As DataGridViewPaintParts
                ' Masking out Border paints everything else, so cells show without grid lines.
                parts = e.PaintParts And (Not DataGridViewPaintParts.Border)

                ' 背景を描画する
                e.Paint(e.ClipBounds, parts)

                e.Handled = True

            End If

        Catch ex As Exception

            m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")

        End Try

    End Sub


    ''' <summary>
    ''' Opens frmSurvey in Insert mode with an empty record number. This handler does not rebuild
    ''' the list itself when the dialog returns.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' 調査票編集用画面インスタンスを生成
            Dim frm = New frmSurvey With {.RecordNumber = "", .EditMode = clsMyVariable.OperationId.Insert}


            ' 編集画面表示
            frm.ShowDialog(DirectCast(Me, System.Windows.Forms.IWin32Window))
            frm.Dispose()

        Catch ex As Exception

            m_objMessage.gl_DispMsgbox("M03002", ex, ex.Message, "", "")

        Finally

            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Both radio buttons' states are copied into their Tag as "True"/"False" text. ControlFormItem
    ''' reads these back through GetToggleButtonValue to restore the user's choice after the grid
    ''' has been emptied and refilled.
    ''' </summary>
    Private Sub radUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radUpdate.Click

        Try

            Dim rad As RadioButton = DirectCast(sender, RadioButton)

            rad.Tag = rad.Checked.ToString

            radDelete.Tag = radDelete.Checked.ToString

        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of radUpdate_Click: it saves both radio states into Tag for ControlFormItem to
    ''' restore later.
    ''' </summary>
    Private Sub radDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDelete.Click

        Try

            Dim rad As RadioButton = DirectCast(sender, RadioButton)
            radUpdate.Tag = radUpdate.Checked.ToString
            rad.Tag = rad.Checked.ToString

        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' ShowDataList rebuilds the grid with the current combo-box filters. An empty result after the
    ''' rebuild triggers the no-data message, with "データ" as its insert text.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ShowDataList()
            If Me.dgvDataList.Rows.Count = 0 Then
                ' 該当データが存在しない旨のメッセージを表示する
                Me.m_objMessage.gl_DispMsgbox("1", "2", "M02001", Me.m_strMessage, "データ", "", "")
            End If
        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03107", ex, ex.Message, "", "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Correction runs only when the user answers Yes to the confirmation. The list is then
    ''' rebuilt, which recomputes the base-information flags, so the batch button is disabled again
    ''' once no mismatching row remains.
    ''' </summary>
    Private Sub btnBatchCorrection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatchCorrection.Click

        Try

            ' 一括修正を行う旨のメッセージを表示する
            Me.m_intMsgReturn = Me.m_objMessage.gl_DispMsgbox("1", "2", "M01104", Me.m_strMessage, "", "", "")

            ' ユーザーが「はい」を選択した場合
            If Me.m_intMsgReturn = MsgBoxResult.Yes Then
                ' The wait cursor is set only after the confirmation dialog closes. The Finally
                ' block restores it in every case.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' 一括修正処理を実施する
                BatchCorrectionBaseInfo()

                ' 一覧表示を再表示する
                ShowDataList()

                ' 修正を行った旨のメッセージを表示する
                Me.m_objMessage.gl_DispMsgbox("1", "2", "M04102", Me.m_strMessage, "", "", "")
            End If
        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03108", ex, ex.Message, "", "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing this form hands control back to the owner that showed it.
    ''' </summary>
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click

        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' 前画面に戻る
            Me.Close()
        Catch ex As Exception
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 調査票印刷チェックボックスのCheckedChangedイベントハンドラ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPrintInvestigationVote_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles chkPrintInvestigationVote.CheckedChanged

        Try

            Dim chkSelf As CheckBox = DirectCast(sender, CheckBox)
            Dim selected As Boolean = False

            ' Select Case True runs the first case whose expression is True, so this acts as an OR
            ' of the three print check boxes. For example, with this box unchecked and the
            ' error-list box checked, Print stays enabled. ControlPrintItem also triggers these
            ' handlers when it sets Checked to False.
            Select Case True

                Case chkSelf.Checked = True
                    selected = True

                Case chkPrintErrorList.Checked = True
                    selected = True

                Case chkPrintInvestigationVoteList.Checked = True
                    selected = True

            End Select

            Me.btnPrint.Enabled = selected

        Catch ex As Exception

            m_objMessage.gl_DispMsgbox("M03101", ex, "", "", "")

        End Try

    End Sub

    ''' <summary>
    ''' エラーリスト印刷チェックボックスのCheckedChangedイベントハンドラ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPrintErrorList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                Handles chkPrintErrorList.CheckedChanged
        Try
            Dim chkSelf As CheckBox = DirectCast(sender, CheckBox)
            Dim selected As Boolean = False

            ' Same OR of the three print check boxes as in the other two handlers, written with
            ' this box second.
            Select Case True

                Case chkPrintInvestigationVote.Checked = True
                    selected = True

                Case chkSelf.Checked = True
                    selected = True

                Case chkPrintInvestigationVoteList.Checked = True
                    selected = True

            End Select

            Me.btnPrint.Enabled = selected
        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03101", ex, "", "", "")

        End Try
    End Sub

    ''' <summary>
    ''' 調査票一覧印刷チェックボックスのCheckedChangedイベントハンドラ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPrintInvestigationVoteList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                            Handles chkPrintInvestigationVoteList.CheckedChanged

        Try

            Dim chkSelf As CheckBox = DirectCast(sender, CheckBox)
            Dim selected As Boolean = False

            ' Same OR of the three print check boxes, written with this box last.
            Select Case True

                Case chkPrintInvestigationVote.Checked = True
                    selected = True

                Case chkPrintErrorList.Checked = True
                    selected = True

                Case chkSelf.Checked = True
                    selected = True
            End Select

            Me.btnPrint.Enabled = selected

        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")
        End Try

    End Sub

#End Region

#Region "メソッド"

    ''' <summary>
    ''' データリストに一覧情報を表示する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ShowDataList()

        Try

            ' ExistSurveyData ignores the combo-box filters. If any non-deleted record exists, the
            ' search group stays usable even when the current filter matches nothing, so the user
            ' can change the filter again.
            If ExistSurveyData() Then

                ' 調査票データが存在する場合は、検索条件にてデータリストを更新する
                grpSearchCondition.Enabled = True

                SetDataList()

            Else

                grpSearchCondition.Enabled = False

                ' 調査票データが存在しない場合は、調査票エラーの項目を初期化する
                dgvDataList.Rows.Clear()
                lblDataCount.Text = "0"
                SetMessage(enmMessageID.NotError)
                ' With the grid just cleared, ControlPrintItem takes its empty-grid branch, which
                ' unchecks the print boxes and disables the print group whatever the arguments
                ' are.
                ControlPrintItem(False, False)

            End If

            ' フォーム項目の制御を行う
            ControlFormItem()

        Catch ex As Exception

            Throw

        End Try

    End Sub

    ''' <summary>
    ''' コードデータセットから内容を抽出し画面のコンボボックスに読み込む
    ''' </summary>
    ''' <param name="p_objComboBox">読み込み先のコンボボックス</param>
    ''' <param name="p_strTableName">データセット内のテーブル名</param>
    ''' <param name="p_intDisplayMember">
    ''' 表示するカラムインデックス
    ''' </param>
    ''' <param name="p_intValueMember">
    ''' 取得するカラムインデックス
    ''' </param>
    ''' <remarks></remarks>
    Private Sub LoadComboBoxList(ByRef p_objComboBox As ComboBox, _
                                 ByVal p_strTableName As String, _
                                 ByVal p_intDisplayMember As Integer, _
                                 ByVal p_intValueMember As Integer)

        Try
            ' 引数をもとにコードデータセットから内容を抽出する
            Dim dtb As DataTable = Nothing
            dtb = Me.GetComboBoxDataTable(p_strTableName, p_intDisplayMember, p_intValueMember)

            ' 指定されたコンボボックスにデータセットを設定する
            With p_objComboBox
                ' The binding needs column names, so the indexes are turned into names from the
                ' prepared table. DisplayMember and ValueMember are set after DataSource, on the
                ' same table.
                .DataSource = dtb
                .DisplayMember = dtb.Columns(p_intDisplayMember).ColumnName
                .ValueMember = dtb.Columns(p_intValueMember).ColumnName
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' コードデータセットから内容を抽出し、先頭行に空白を設定する
    ''' </summary>
    ''' <param name="p_strTableName">データセット内のテーブル名</param>
    ''' <param name="p_intDisplayMember">表示するカラムインデックス</param>
    ''' <param name="p_intValueMember">取得するカラムインデックス</param>
    ''' <returns>抽出した内容</returns>
    ''' <remarks></remarks>
    Private Function GetComboBoxDataTable(ByVal p_strTableName As String, _
                                          ByVal p_intDisplayMember As Integer, _
                                          ByVal p_intValueMember As Integer) As DataTable

        Try
            ' 引数のコードデータセットからスキーマを複製する
            Dim dtb As DataTable = Nothing
            ' Clone copies only the schema of the code table, so the blank choice can become the
            ' first row before the real codes are imported in their table order.
            dtb = dsCode.Tables(p_strTableName).Clone

            ' データセットの先頭行に空行を追加する
            Dim dr As DataRow = Nothing
            dr = dtb.NewRow
            ' The empty value is what GetSearchCondition treats as "no condition" for this combo
            ' box. "指定無し" is the text the user sees for it.
            dr(p_intValueMember) = ""
            dr(p_intDisplayMember) = "指定無し"
            dtb.Rows.Add(dr)

            ' コードデータセットの内容をセットする
            For Each dcrCodeData As DataRow In dsCode.Tables(p_strTableName).Rows
                ' ImportRow copies each code row's values and row state into the cloned table.
                dtb.ImportRow(dcrCodeData)
            Next

            Return dtb

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' データリストに一覧情報を表示する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataList()

        ' Filters the shared survey table into a clone and rebuilds the grid row by row. Along the
        ' way it tracks four flags that later choose the print options and the message. Each grid
        ' row keeps everything later steps need, such as the record number, error code and
        ' base-information flag, so they never go back to the source table by row index.
        Try

            ' 検索条件に応じたSELECT用WHERE句を取得する
            Dim strCondition As String = GetSearchCondition()
            ' DataGridView用データクラスを生成する
            Dim dtbSurveyListForGridView As DataTable = m_objSurveyData.SurveyData.Clone

            ' 調査票記入上の注意点が存在する場合の、サブシステムエラー格納用変数を初期化する
            Dim blnSubSystemDuplication As Boolean = False
            ' blnSubSystemError becomes True for any row with error code "1" or "2".
            ' blnSubSystemAllNormalError starts True and is cleared by any "1" row.
            ' ControlPrintItem enables survey printing from the second flag and error-list
            ' printing from the first.
            Dim blnSubSystemError As Boolean = False

            ' 全てのエラー区分が正常エラー区分の場合の、サブシステムエラー格納用変数を初期化する
            Dim blnSubSystemAllNormalError As Boolean = True

            ' 基本情報エラーが存在する場合の、サブシステムエラー格納用変数を初期化する
            Dim blnSubSystemBaseInfoError As Boolean = False

            Dim dcrSearchRow As DataRow()
            dcrSearchRow = m_objSurveyData.SurveyData.Select(strCondition)
            ' SELECT用WHERE句の抽出条件に一致した内容をデータリストに格納する
            For Each dcrSurveyData As DataRow In dcrSearchRow
                ' Rows are imported into the clone so that CheckDuplication later searches only
                ' the filtered result, not the whole survey table.
                dtbSurveyListForGridView.ImportRow(dcrSurveyData)
            Next

            ' 該当件数をセットする
            Me.lblDataCount.Text = dtbSurveyListForGridView.Rows.Count.ToString("#,##0")

            ' データグリッドビューの初期化
            With dgvDataList
                ' Clearing first ensures the rows added below start at index 0 and line up with
                ' intRow. The count label above formats 1234 as "1,234".
                .Rows.Clear()

                ' An empty result gives -1, so the loop body does not run and the grid stays
                ' empty.
                Dim rowCount As Integer = dtbSurveyListForGridView.Rows.Count - 1

                For intRow As Integer = 0 To rowCount

                    ' 行情報を取得するDataGridViewRowオブジェクトの初期化
                    Dim dcrRecord As DataGridViewRow = Nothing
                    Dim strRecordNumber As String = String.Empty
                    Dim strInsurancecardCode As String = String.Empty
                    Dim strInsurancecardNumber As String = String.Empty
                    Dim strAssuredDivision As String = String.Empty
                    Dim strErrorDivision As String = String.Empty
                    Dim strUpdateDate As String = String.Empty
                    Dim strPrefecture As String = String.Empty
                    Dim strAssoc As String = String.Empty
                    Dim strLodge As String = String.Empty
                    Dim strBaseInformationError As String = "0"

                    ' 一覧情報を取得するDataRowオブジェクトの各項目を取得する
                    With dtbSurveyListForGridView.Rows(intRow)
                        strPrefecture = .Item("Prefecture").ToString
                        strAssoc = .Item("Assoc").ToString
                        strLodge = .Item("Lodge").ToString
                        strRecordNumber = .Item("Record_Number").ToString
                        strInsurancecardCode = .Item("Insurancecard_Code").ToString
                        strInsurancecardNumber = .Item("Insurancecard_Number").ToString
                        strAssuredDivision = .Item("Assured_Division").ToString
                        strErrorDivision = .Item("Error_Division").ToString
                        strUpdateDate = .Item("Update_Date").ToString

                    End With

                    ' データリストに一覧情報を表示する
                    .Rows.Add()
                    ' Add appends at the end and no sort has happened yet, so the new row sits at
                    ' index intRow.
                    dcrRecord = .Rows(intRow)
                    With dcrRecord
                        .Cells(enmDataListColIdx.InsurancecardCode).Value = strInsurancecardCode
                        .Cells(enmDataListColIdx.InsurancecardNumber).Value = strInsurancecardNumber
                        ' The insured-division name falls back to the raw code when the code is
                        ' not in the table. The error-division name falls back to an empty string,
                        ' but that cell's colour still comes from the code.
                        .Cells(enmDataListColIdx.AssuredDivisionName).Value = _
                                    GetDivisionName(dsCode.Tables("insured_kbn"), strAssuredDivision, 1, True)
                        With .Cells(enmDataListColIdx.ErrorDivisionName)
                            .Value = GetDivisionName(dsCode.Tables("err_kbn"), strErrorDivision, 1)
                            .Style.ForeColor = clsMyColor.getErrorDivisionForeColor(strErrorDivision)
                            .Style.SelectionForeColor = clsMyColor.getErrorDivisionForeColor(strErrorDivision)
                        End With
                        ' 更新日時をセットする
                        .Cells(enmDataListColIdx.UpdateDate).Value = _
                            mdlUtility.formatNumber(strUpdateDate, "####/##/## ##:##:##")

                        ' These values are read back later. RecordNumber is used by
                        ' ShowSurveyForm, BatchCorrectionBaseInfo and the print routines, and
                        ' ErrorDivisionCode (index 6) is used by printTyuosahyouReport and
                        ' printErrorList to choose which rows to print.
                        .Cells(enmDataListColIdx.RecordNumber).Value = strRecordNumber
                        .Cells(enmDataListColIdx.ErrorDivisionCode).Value = strErrorDivision

                        ' エラー区分に応じてサブシステムエラー格納用変数を設定する
                        Select Case strErrorDivision

                            ' エラー区分が異常エラーの場合
                            Case "1"
                                ' For example, rows with codes "0" and "2" leave AllNormalError
                                ' True and set Error True, so both the survey and the error-list
                                ' boxes become enabled. A "1" row disables survey printing. Any
                                ' other code leaves both flags unchanged.
                                blnSubSystemAllNormalError = False
                                blnSubSystemError = True

                            ' エラー区分が正常エラーの場合
                            Case "2"
                                blnSubSystemError = True

                        End Select

                        ' 取得したデータが調査票記入上の注意点の内容の場合
                        If CheckDuplication(dtbSurveyListForGridView, strInsurancecardCode, strInsurancecardNumber, strAssuredDivision) Then

                            ' サブシステムエラー格納用変数を設定する
                            blnSubSystemDuplication = True

                            ' データリストの文字色を変更する
                            For intCnt As Integer = 0 To .Cells.Count - 1
                                ' Every cell of a duplicated row takes the duplication colour,
                                ' replacing the error-division colour set above. Rows outside the
                                ' current filter are not counted as duplicates.
                                With .Cells(intCnt).Style
                                    .ForeColor = clsMyColor.getServeyMessageForeColor(enmMessageID.DuplicationError)
                                    .SelectionForeColor = clsMyColor.getServeyMessageForeColor(enmMessageID.DuplicationError)
                                End With
                            Next

                        End If

                        ' 取得したデータが基本情報上の注意点の内容の場合
                        If Not CheckBaseInformation(strPrefecture, strAssoc, strLodge) Then

                            ' サブシステムエラー格納用変数を設定する
                            blnSubSystemBaseInfoError = True

                            ' 基本情報エラーに異常値を設定する
                            strBaseInformationError = conBaseInfoError_Error

                            ' データリストの文字色を変更する
                            For intCnt As Integer = 0 To .Cells.Count - 1
                                ' This colouring runs after the duplication colouring, so a row
                                ' that is both duplicated and mismatched ends up in the
                                ' base-information colour.
                                With .Cells(intCnt).Style
                                    .ForeColor = clsMyColor.getServeyMessageForeColor(enmMessageID.BaseInfoError)
                                    .SelectionForeColor = clsMyColor.getServeyMessageForeColor(enmMessageID.BaseInfoError)
                                End With
                            Next

                        End If

                        ' "1" here marks the row for BatchCorrectionBaseInfo. Rows that match the
                        ' system settings keep the initial "0".
                        .Cells(enmDataListColIdx.BaseInformationError).Value = strBaseInformationError

                    End With
                    dcrRecord = Nothing

                Next

                ' The sort reorders rows after all values are stored in them, so row order no
                ' longer matches the filtered table. The grid's Sorted handler then clears the
                ' current-row selection.
                If .Rows.Count > 0 Then
                    ' 被保険者証番号（記号）の昇順でソート
                    .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                End If

                ' 印刷項目の制御を行う
                ControlPrintItem(blnSubSystemAllNormalError, blnSubSystemError)
            End With
            ' エラーメッセージをセットする
            Select Case True

                ' Select Case True takes the first true flag, so a base-information problem is
                ' reported ahead of a duplication problem, and NotError is shown only when neither
                ' was found.
                Case blnSubSystemBaseInfoError
                    SetMessage(enmMessageID.BaseInfoError)

                Case blnSubSystemDuplication
                    SetMessage(enmMessageID.DuplicationError)

                Case Else
                    SetMessage(enmMessageID.NotError)

            End Select

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' 該当の調査票データが調査票記入上の注意点に該当しているかの判定を行います
    ''' </summary>
    ''' <param name="p_dtbServeyList">判定対象のデータセット</param>
    ''' <param name="p_strInsurancecardCode">被保険者証記号</param>
    ''' <param name="p_strInsurancecardNumber">被保険者証番号</param>
    ''' <param name="p_strAssuredDivision">被保険者等の区分</param>
    ''' <returns>判定結果（True=調査票記入上の注意点に該当、False=調査票記入上の注意点に非該当）</returns>
    ''' <remarks></remarks>
    Private Function CheckDuplication(ByVal p_dtbServeyList As DataTable, _
                                       ByVal p_strInsurancecardCode As String, _
                                       ByVal p_strInsurancecardNumber As String, _
                                       ByVal p_strAssuredDivision As String) As Boolean

        ' The filter includes the row being checked, so more than one match means a duplicate. For
        ' example, two rows both with code "A", number "12" and division "1" each get True, and a
        ' single such row gets False.
        Try

            ' 判定結果を格納する変数を初期化する
            Dim blnResult As Boolean = False

            ' 判定対象のSELECT用WHERE句の条件を初期化する
            Dim strCondition As String = String.Empty

            ' 引数の内容をSELECT用WHERE句にセットする
            strCondition = "Insurancecard_Code = '" & p_strInsurancecardCode & "'" & _
                            " And Insurancecard_Number = '" & p_strInsurancecardNumber & "'" & _
                            " And Assured_Division = '" & p_strAssuredDivision & "'"

            ' 条件に一致するデータが2件以上存在する場合は、調査票記入上の注意点に該当する
            If p_dtbServeyList.Select(strCondition).Length > 1 Then
                blnResult = True
            End If

            Return blnResult

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' 該当の調査票データが基本情報上の注意点に該当しているかの判定を行います
    ''' </summary>
    ''' <param name="p_strPrefectureNo"></param>
    ''' <param name="p_strAssocNo"></param>
    ''' <param name="p_strLodgeNo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckBaseInformation(ByVal p_strPrefectureNo As String, _
                                           ByVal p_strAssocNo As String, _
                                           ByVal p_strLodgeNo As String) As Boolean

        ' Compares the three row values as strings with the system settings read through clsMyIni.
        ' True means all three match, which is why SetDataList negates the result to detect an
        ' error.
        Try
            ' 判定結果を格納する変数を初期化する
            Dim blnResult As Boolean = False

            ' システム設定情報を格納するデータクラスを呼び出す
            Dim clsKumiaiIni As clsKumiaiIni = clsMyIni

            ' 基本情報と一致していれば判定結果をTrueにする
            If p_strPrefectureNo = clsKumiaiIni.PrefectureNo AndAlso _
               p_strAssocNo = clsKumiaiIni.AssocNo AndAlso _
               p_strLodgeNo = clsKumiaiIni.LodgeNo Then
                blnResult = True
            End If
            ' Only the local variable is cleared. The object behind clsMyIni is unaffected.
            clsKumiaiIni = Nothing

            Return blnResult

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' 基本情報エラーの一括修正を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BatchCorrectionBaseInfo()
        ' Walks the grid, not the source table, so only rows shown under the current filter are
        ' corrected. Each flagged row's record number is passed to UpdateBaseInfo. The survey data
        ' is written once, after every row has been updated.
        Try

            With Me.dgvDataList
                ' データグリッドビュー上に表示されている件数分ループする
                For rowCount As Integer = 0 To .Rows.Count - 1

                    ' 基本情報エラー、レコード番号の格納用変数を宣言
                    Dim strBaseInfoError As String = String.Empty
                    Dim strRecordNumber As String = String.Empty

                    ' 基本情報エラー、レコード番号を抽出する
                    strBaseInfoError = .Rows(rowCount).Cells(enmDataListColIdx.BaseInformationError).Value.ToString
                    strRecordNumber = .Rows(rowCount).Cells(enmDataListColIdx.RecordNumber).Value.ToString

                    ' 基本情報エラーが異常データの場合、基本情報の内容に修正する
                    If strBaseInfoError = conBaseInfoError_Error Then
                        ' The record number read from the hidden column is the link back to the
                        ' source table row.
                        UpdateBaseInfo(strRecordNumber)
                    End If
                Next
            End With

            ' 調査票ファイルを更新する
            m_objSurveyData.Write()

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' 基本情報の一括修正を行います
    ''' </summary>
    ''' <param name="p_strRecordNumber">レコード番号</param>
    ''' <remarks></remarks>
    Private Sub UpdateBaseInfo(ByVal p_strRecordNumber As String)

        ' Every survey row with this record number gets the system prefecture, association and
        ' lodge numbers plus a 14-digit yyyyMMddHHmmss timestamp formatted with getMyCulture. No
        ' match changes nothing, and several matches are all updated.
        Try

            ' 抽出条件を作成する
            Dim strCondition As String = String.Empty

            Dim dcrSearchRow() As DataRow = Nothing

            strCondition = "Record_Number = '" & p_strRecordNumber & "'"

            ' SELECT用WHERE句の抽出条件に一致した内容に処理をかける
            dcrSearchRow = m_objSurveyData.SurveyData.Select(strCondition)


            For Each dcrSurveyData As DataRow In dcrSearchRow

                ' 都道府県番号・組合番号・支部番号に基本情報の値をセットする
                dcrSurveyData("Prefecture") = clsMyIni.PrefectureNo.ToString
                dcrSurveyData("Assoc") = clsMyIni.AssocNo.ToString
                dcrSurveyData("Lodge") = clsMyIni.LodgeNo.ToString

                ' 更新日時に現在時刻をセットする
                dcrSurveyData("Update_Date") = Now.ToString("yyyyMMddHHmmss", getMyCulture)

            Next

        Catch ex As Exception
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' フォーム項目の活性/非活性制御を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ControlFormItem()
        Try

            ' With rows, the grid and radios are enabled and the saved choice is restored from
            ' Tag. Without rows, they are disabled and cleared, and the choice is kept in Tag for
            ' the next time rows appear.
            With Me.dgvDataList

                ' 行が存在する場合
                If .Rows.Count > 0 Then
                    .Enabled = True
                    With radUpdate

                        ' Radio buttons in one container uncheck each other, and the Select Case
                        ' below covers the case where neither Tag parses as True, such as an unset
                        ' Tag, by falling back to Update.
                        .Checked = GetToggleButtonValue(.Tag)
                        .Enabled = True
                    End With

                    With radDelete
                        .Checked = GetToggleButtonValue(.Tag)
                        .Enabled = True
                    End With

                    ' RadioButtonのCheckedプロパティがいずれもFalseの場合の後処理
                    Select Case True

                        Case radUpdate.Checked = True
                        Case radDelete.Checked = True
                        Case Else
                            radUpdate.Checked = True

                    End Select
                    ' The Tags are saved again after the fallback, so the next restore starts from
                    ' the state the user actually sees.
                    Me.radUpdate.Tag = radUpdate.Checked.ToString
                    Me.radDelete.Tag = Me.radDelete.Checked.ToString

                Else
                    .Enabled = False

                    With Me.radUpdate
                        ' While the buttons are enabled, the state is saved to Tag before Checked
                        ' is cleared, so it can be restored later.
                        If .Enabled Then .Tag = .Checked.ToString
                        .Checked = False
                        .Enabled = False
                    End With


                    With Me.radDelete
                        ' Saving only while enabled stops a second empty refresh from overwriting
                        ' the saved state with the False values written below.
                        If .Enabled Then .Tag = .Checked.ToString
                        .Checked = False
                        .Enabled = False
                    End With

                End If
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Every print box is unchecked and Print is disabled, so each search starts with no report
    ''' chosen. The survey box is enabled only when no row had error code "1", the error-list box
    ''' only when some row had "1" or "2", and the survey-list box whenever rows exist.
    ''' </summary>
    Private Sub ControlPrintItem(ByVal p_blnControlSurvey As Boolean, ByVal P_blnControlErrorList As Boolean)
        Try
            With Me.dgvDataList
                ' 行が存在する場合
                If .Rows.Count > 0 Then
                    Me.grpPrint.Enabled = True

                    With Me.chkPrintInvestigationVote
                        .Checked = False
                        .Enabled = p_blnControlSurvey
                    End With

                    With Me.chkPrintErrorList
                        .Checked = False
                        .Enabled = P_blnControlErrorList
                    End With

                    With Me.chkPrintInvestigationVoteList
                        .Checked = False
                        .Enabled = True
                    End With

                    ' Unchecking the boxes above runs their CheckedChanged handlers. Print is set
                    ' to disabled explicitly after them so the final state does not depend on
                    ' those handlers.
                    Me.btnPrint.Enabled = False
                Else
                    Me.chkPrintInvestigationVote.Checked = False
                    Me.chkPrintErrorList.Checked = False
                    Me.chkPrintInvestigationVoteList.Checked = False
                    Me.grpPrint.Enabled = False
                End If
            End With

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' 現在の画面入力項目から検索条件を取得する
    ''' （SELECT用WHERE句の内容）
    ''' </summary>
    ''' <returns>SELECT用WHERE句の内容</returns>
    ''' <remarks></remarks>
    Private Function GetSearchCondition() As String
        ' Builds a DataTable.Select filter text. For example, insured division "1" with the error
        ' division left at "指定無し" gives "Delete_Division = '0' And Assured_Division = '1'".
        Try

            Dim stbCondition As New System.Text.StringBuilder

            ' 前提条件である入力データが削除されていないデータのみ返す
            stbCondition.Append("Delete_Division = '0'")

            If Not String.IsNullOrEmpty(CStr(Me.cmbAssuredDivision.SelectedValue)) Then
                stbCondition.Append(" And Assured_Division = '" & Me.cmbAssuredDivision.SelectedValue & "'")
            End If

            If Not String.IsNullOrEmpty(CStr(Me.cmbErrorDivision.SelectedValue)) Then
                stbCondition.Append(" And Error_Division = '" & Me.cmbErrorDivision.SelectedValue & "'")
            End If

            Return stbCondition.ToString

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' 引数の保険者区分コードに該当する保険者区分名を取得する
    ''' （一致するコードが存在しない場合は空を返す）
    ''' </summary>
    ''' <param name="p_dtbDivisionTable">保険者区分データテーブル</param>
    ''' <param name="p_strDivisionCode">保険者区分コード</param>
    ''' <param name="p_intNameIndex">名称格納先カラムインデックス</param>
    ''' <param name="p_blnNotDataToCode">
    '''  True:一致するデータが存在しない場合はコードを返す
    ''' False:空を返す　※デフォルト
    ''' </param>
    ''' <returns>保険者区分名</returns>
    ''' <remarks></remarks>
    Private Function GetDivisionName(ByVal p_dtbDivisionTable As DataTable, ByVal p_strDivisionCode As String, ByVal p_intNameIndex As Integer, Optional ByVal p_blnNotDataToCode As Boolean = False) As String

        ' Rows.Find searches the table's primary key, so the code table needs one. For example,
        ' code "9" not found returns "9" when p_blnNotDataToCode is True and an empty string
        ' otherwise.
        Try

            ' 保険者区分コードに一致するデータを検索する
            Dim dcrDivisionRow As DataRow = Nothing
            dcrDivisionRow = p_dtbDivisionTable.Rows.Find(p_strDivisionCode)

            ' 該当データが存在する時は保険者区分名を、該当データが存在しない時は空を返す
            Dim strRet As String = String.Empty
            If Not dcrDivisionRow Is Nothing Then
                strRet = dcrDivisionRow(p_intNameIndex).ToString
            Else
                ' 引数の指定によりコードを返す
                If p_blnNotDataToCode Then
                    strRet = p_strDivisionCode
                End If

            End If

            Return strRet

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' メッセージ情報と色、ボタン制御を設定する
    ''' </summary>
    ''' <param name="MessageID">メッセージID</param>
    ''' <remarks></remarks>
    Private Sub SetMessage(ByVal MessageID As enmMessageID)

        ' The message text and colour both come from the same ID, and the batch-correction button
        ' is switched on only for the base-information message.
        With Me.lblMessage
            .Text = clsMyWording.getServeyMessage(MessageID)
            .ForeColor = clsMyColor.getServeyMessageForeColor(MessageID)

        End With

        Select Case MessageID
            Case enmMessageID.BaseInfoError
                Me.btnBatchCorrection.Enabled = True

            Case Else
                Me.btnBatchCorrection.Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' トグルボタンのTagの値をBooleanに変換する
    ''' </summary>
    ''' <param name="p_strValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetToggleButtonValue(ByVal p_strValue As Object) As Boolean
        ' CStr of an unset Tag gives no parsable text, so TryParse fails and False is returned.
        ' Tags written as "True" or "False" parse to their values.
        Try

            Dim RadioButtonValue As Boolean = False

            If Boolean.TryParse(CStr(p_strValue), RadioButtonValue) Then
                Return RadioButtonValue
            Else
                Return False
            End If

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' 調査票データが存在するかの判定を行います
    ''' </summary>
    ''' <returns>判定結果（調査票データが存在したかのBoolean）</returns>
    ''' <remarks></remarks>
    Private Function ExistSurveyData() As Boolean

        ' Checks the whole survey table for any row not marked deleted, regardless of the search
        ' filters. ShowDataList uses it to tell "no data at all" apart from "no match".
        Try

            ' 取得結果を格納する戻り値を初期化する
            Dim blnRet As Boolean = False

            ' 戻り値を判定する
            If Me.m_objSurveyData.SurveyData.Select("Delete_Division='0'").Length > 0 Then
                blnRet = True
            End If

            Return blnRet

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' 印刷処理の開始処理を実施
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' The pending flags are set before the dialog opens. Every path out of this method,
        ' including cancel and exceptions, calls initPrintFinishFlgs to set them back to True.
        If Me.chkPrintInvestigationVote.Checked Then
            Me.printFinishFlgs(0) = False
        End If

        If Me.chkPrintErrorList.Checked Then
            Me.printFinishFlgs(1) = False
        End If

        If Me.chkPrintInvestigationVoteList.Checked Then
            Me.printFinishFlgs(2) = False
        End If

        Try
            ' Attaching the document makes the printer chosen in the dialog apply to prdHjDoc.
            Me.pdiHjDoc.Document = Me.prdHjDoc

            If Me.pdiHjDoc.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                ' Any answer other than Yes cancels printing.
                If Me.prdHjDoc.DefaultPageSettings.PaperSize.Kind <> PaperKind.A4 Then
                    Me.m_intMsgReturn = Me.m_objMessage.gl_DispMsgbox("1", "2", "M01001", Me.m_strMessage, "", "", "")
                    If Me.m_intMsgReturn <> MsgBoxResult.Yes Then

                        Me.initPrintFinishFlgs()
                        Exit Sub
                    End If
                End If
                ' Print runs synchronously and raises PrintPage until HasMorePages is False.
                ' PrintPage serves the lowest flag still False. Because each report sets its flag
                ' to True when it finishes, pass i prints report i. Page settings and the document
                ' name are set on every pass, even for reports that are skipped.
                Dim i As Integer = 0
                Do
                    If i = 0 Then
                        Me.prdHjDoc.DefaultPageSettings = Me.getPageSettingsForTyousahyouReport()
                        Me.prdHjDoc.DocumentName = clsMyWording.getDocumentName(clsMyWording.DocType.Survey)
                    End If

                    If i = 1 Then
                        Me.prdHjDoc.DefaultPageSettings = Me.getPageSettingsForErroList()
                        Me.prdHjDoc.DocumentName = clsMyWording.getDocumentName(clsMyWording.DocType.ErrorList)
                    End If

                    If i = 2 Then
                        Me.prdHjDoc.DefaultPageSettings = Me.getPageSettingsForSurveyList()
                        Me.prdHjDoc.DocumentName = clsMyWording.getDocumentName(clsMyWording.DocType.SurveyList)
                    End If

                    If Me.printFinishFlgs(i) = False Then
                        Me.prdHjDoc.Print()
                    End If

                    i += 1
                Loop While i <= 2

                ' The completion message appears once, after all selected reports have been sent.
                Me.m_objMessage.gl_DispMsgbox("1", "2", "M04001", Me.m_strMessage, "", "", "")
                Me.initPrintFinishFlgs()
            Else
                Me.initPrintFinishFlgs()
            End If
        Catch ex As Exception
            Me.initPrintFinishFlgs()
            Me.m_objMessage.gl_DispMsgbox("M03003", ex, ex.Message, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' 印刷処理を実施する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub prdHjDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prdHjDoc.PrintPage
        ' The first pending report in index order receives the page, which matches the order
        ' btnPrint_Click prints them in.
        Try

            If Me.printFinishFlgs(0) = False Then
                printTyuosahyouReport(e)
            ElseIf Me.printFinishFlgs(1) = False Then
                printErrorList(e)
            ElseIf Me.printFinishFlgs(2) = False Then
                printList(e)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' On the first page, surveys for rows with error code "0" or "2" are converted into Tyousahyou
    ''' objects and the shared parameters are stored. Each call then advances the page counter and
    ''' moves to the next survey when the current one runs out of pages. For example, survey A with
    ''' 2 pages and B with 1: call 1 prints A p1, call 2 prints A p2, and call 3 has page 3 &gt; 2,
    ''' so it prints B p1 and stops as the last page of the last survey.
    ''' </summary>
    Private Sub printTyuosahyouReport(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim i As Integer
        Dim errDivisionArray As String() = New String() {"0", "1", "2"}
        ' ページカウントを加算
        Me.pageConterForPrint += 1
        Try
            ' 初回処理の判定を行い、初回の場合は処理を実施する
            If Me.firsrSepForPrint Then

                ' 初回印刷処理のフラグニ重処理判定用のフラグをFalseに設定する
                Me.firsrSepForPrint = False

                ' 帳票作成の為に、印刷対象者のデータを抽出する
                For i = 0 To dgvDataList.Rows.Count - 1
                    ' Cells(6) is the error-division code column. This report takes codes "0" and
                    ' "2", while printErrorList takes "1" and "2".
                    If dgvDataList.Rows(i).Cells(6).Value = errDivisionArray(0) Or _
                        dgvDataList.Rows(i).Cells(6).Value = errDivisionArray(2) Then

                        Me._tyousahyouListForPrint.Add(Me.m_objSurveyData.Convert(CStr(dgvDataList.Rows(i).Cells(5).Value)))
                    End If
                Next

                ' パラメータを格納するテーブルに添付票情報を格納する
                Me._tableForPrint.Add("Tenpuhyou", frmMenu.AttachData)

                ' パラメータを格納するテーブルに承認番号・期限を格納する
                _tableForPrint.Add("ShouninNo", htbAccept(cols_accept(0)))
                ' The approval number and deadline come from htbAccept under the keys held in
                ' cols_accept(0) and (1), and are added once per run.
                _tableForPrint.Add("Kigen", htbAccept(cols_accept(1)))
            End If

            ' 一連の印刷対象帳票に対するページ数よりも現在のページが大きくなっている場合、次の帳票に移る
            If Me.getPageCountTyousahyouReport(CType(Me._tyousahyouListForPrint(counterForPrint), Tyousahyou)) < Me.pageConterForPrint Then
                ' データグリッド上の印刷対象の行数をカウントするカウンタを変数に加算する
                Me.counterForPrint += 1

                ' ページカウントを初期化する
                Me.pageConterForPrint = 1

            End If

            ' A Hashtable returns Nothing for a missing key and throws when Add repeats a key, so
            ' page-dependent entries are removed before being added again.
            If Me._tableForPrint("pageNumber") IsNot Nothing Then
                Me._tableForPrint.Remove("pageNumber")
            End If
            Me._tableForPrint.Add("pageNumber", Me.pageConterForPrint)

            If Me._tableForPrint("TotalPageCount") IsNot Nothing Then
                Me._tableForPrint.Remove("TotalPageCount")
            End If
            Me._tableForPrint.Add("TotalPageCount", Me.getPageCountTyousahyouReport(CType(Me._tyousahyouListForPrint(counterForPrint), Tyousahyou)))

            If Me._tableForPrint("Tyousahyou") IsNot Nothing Then
                Me._tableForPrint.Remove("Tyousahyou")
            End If
            Me._tableForPrint.Add("Tyousahyou", Me._tyousahyouListForPrint(counterForPrint))

            ' The report receives the page event args and the parameter table, which now holds
            ' this page's survey, page number and total.
            ReportFactory.getTyousahyouReport.create(e, Me._tableForPrint)

            ' 印刷処理の中で改頁の判定を行う
            If Me.chkPrintInvestigationVote.Checked _
            And (Not Me.counterForPrint = Me._tyousahyouListForPrint.Count - 1 Or Me.pageConterForPrint <> Me.getPageCountTyousahyouReport(CType(Me._tyousahyouListForPrint(counterForPrint), Tyousahyou))) Then
                ' Pages continue while the box is still checked and this is not the last page of
                ' the last survey.
                e.HasMorePages = True
            Else

                ' All shared print state is reset here. Because firsrSepForPrint and the counters
                ' are shared with printErrorList and printList, the next report in the same run
                ' starts fresh.
                printFinishFlgs(0) = True
                e.HasMorePages = False
                Me.pageConterForPrint = 0
                Me._tableForPrint.Clear()
                Me._tyousahyouListForPrint.Clear()

                Me.counterForPrint = 0
                Me.firsrSepForPrint = True

            End If


        Catch ex As Exception
            ' The shared state is reset before rethrowing, so a later print does not resume
            ' mid-list. btnPrint_Click then resets the flags and shows the error.
            e.HasMorePages = False
            Me.pageConterForPrint = 0
            Me._tableForPrint.Clear()
            Me._tyousahyouListForPrint.Clear()
            Me.counterForPrint = 0
            Me.firsrSepForPrint = True
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' エラーリスト印刷処理を実施する
    ''' </summary>
    ''' <param name="e">印刷イベントの引数</param>
    ''' <remarks></remarks>
    Private Sub printErrorList(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Follows the same per-survey paging as printTyuosahyouReport, but selects rows with error
        ' code "1" or "2", sizes each survey by getPageCountErrorReport, and adds that survey's
        ' error messages under the "ErrorList" key.
        Dim i As Integer
        Dim errorDivisionArray As String() = New String() {"0", "1", "2"}

        Try
            ' ページカウントを加算
            Me.pageConterForPrint += 1

            If Me.firsrSepForPrint Then

                ' 初回印刷処理のフラグニ重処理判定用のフラグをFalseに設定する
                Me.firsrSepForPrint = False

                ' 帳票作成の為に、印刷対象者のデータを抽出する
                For i = 0 To dgvDataList.Rows.Count - 1
                    If dgvDataList.Rows(i).Cells(6).Value = errorDivisionArray(1) Or _
                        dgvDataList.Rows(i).Cells(6).Value = errorDivisionArray(2) Then

                        Me._tyousahyouListForPrint.Add(Me.m_objSurveyData.Convert(CStr(dgvDataList.Rows(i).Cells(5).Value)))
                    End If
                Next


                ' パラメータを格納するテーブルに添付票情報を格納する
                Me._tableForPrint.Add("Tenpuhyou", frmMenu.AttachData)
            End If

            ' 一連の印刷対象帳票に対するページ数よりも現在のページが大きくなっている場合、次の帳票に移る
            If Me.getPageCountErrorReport(CType(Me._tyousahyouListForPrint(counterForPrint), Tyousahyou)) < Me.pageConterForPrint Then
                ' データグリッド上の印刷対象の行数をカウントするカウンタを変数に加算する
                Me.counterForPrint += 1

                ' ページカウントを初期化する
                Me.pageConterForPrint = 1

            End If

            If Me._tableForPrint("pageNumber") IsNot Nothing Then
                Me._tableForPrint.Remove("pageNumber")
            End If

            Me._tableForPrint.Add("pageNumber", Me.pageConterForPrint)

            If Me._tableForPrint("TotalPageCount") IsNot Nothing Then
                Me._tableForPrint.Remove("TotalPageCount")
            End If

            Me._tableForPrint.Add("TotalPageCount", Me.getPageCountErrorReport(CType(Me._tyousahyouListForPrint(counterForPrint), Tyousahyou)))

            If Me._tableForPrint("Tyousahyou") IsNot Nothing Then
                Me._tableForPrint.Remove("Tyousahyou")
            End If

            Me._tableForPrint.Add("Tyousahyou", Me._tyousahyouListForPrint(counterForPrint))

            Dim setter As New ErrorValuesSetter

            If Me._tableForPrint("ErrorList") IsNot Nothing Then
                Me._tableForPrint.Remove("ErrorList")
            End If

            ' エラーリスト用の変数をセットする
            Me._tableForPrint.Add("ErrorList", setter.getErrorMessageList(Me._tyousahyouListForPrint(counterForPrint)))

            ReportFactory.getTyousahyouErrorList.create(e, Me._tableForPrint)
            ' 印刷処理の中で改頁の判定を行う
            If Me.chkPrintErrorList.Checked _
                And (Not Me.counterForPrint = Me._tyousahyouListForPrint.Count - 1 Or Me.pageConterForPrint <> Me.getPageCountErrorReport(CType(Me._tyousahyouListForPrint(counterForPrint), Tyousahyou))) Then
                e.HasMorePages = True
            Else

                printFinishFlgs(1) = True
                e.HasMorePages = False
                Me.pageConterForPrint = 0
                Me._tableForPrint.Clear()
                Me._tyousahyouListForPrint.Clear()

                Me.counterForPrint = 0
                Me.firsrSepForPrint = True

            End If


        Catch ex As Exception
            e.HasMorePages = False
            Me.pageConterForPrint = 0
            Me._tableForPrint.Clear()
            Me._tyousahyouListForPrint.Clear()
            Me.counterForPrint = 0
            Me.firsrSepForPrint = True
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Prints every grid row, 100 per page. On page 1, the total is a rounded-up division: 250 rows
    ''' give 2 full pages plus 1 for the remainder, so 3 pages. The list and totals stored then stay
    ''' in the table for the following pages, and only pageNumber is replaced each time.
    ''' </summary>
    Private Sub printList(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim tyousahyouListForLists As ArrayList
        Dim listSize As Integer = 100
        Try
            Me.pageConterForPrint += 1

            If Me.pageConterForPrint = 1 Then
                tyousahyouListForLists = Me.getTyousahyouListForDataGridView
                Me.totalPageCountForPrint = tyousahyouListForLists.Count \ listSize

                If tyousahyouListForLists.Count Mod listSize <> 0 Then
                    Me.totalPageCountForPrint += 1
                End If

                Me._tableForPrint.Add("Tenpuhyou", frmMenu.AttachData)
                Me._tableForPrint.Add("Tyousahyou", tyousahyouListForLists)
                Me._tableForPrint.Add("TotalPageCount", Me.totalPageCountForPrint)
            End If

            If Me._tableForPrint("pageNumber") IsNot Nothing Then
                Me._tableForPrint.Remove("pageNumber")
            End If

            Me._tableForPrint.Add("pageNumber", Me.pageConterForPrint)

            ReportFactory.getTyousahyouSakuseiItiran.create(e, Me._tableForPrint)

            ' Printing continues until the page counter reaches the total worked out on page 1.
            If Me.pageConterForPrint <> Me.totalPageCountForPrint Then
                e.HasMorePages = True
            Else
                printFinishFlgs(2) = True
                e.HasMorePages = False
                Me.pageConterForPrint = 0
                Me._tableForPrint.Clear()
                Me.totalPageCountForPrint = 0
            End If
        Catch ex As Exception
            e.HasMorePages = False
            Me.pageConterForPrint = 0
            Me._tableForPrint.Clear()
            Me.totalPageCountForPrint = 0
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' データグリッドに表示されている一覧を調査票一覧帳票の機能で扱える形で出力する。
    ''' </summary>
    ''' <returns>帳票用データコレクション</returns>
    Private Function getTyousahyouListForDataGridView() As ArrayList
        ' Each entry is a string array of the first three grid columns (card code, card number,
        ' insured-division name), taken in the grid's current sorted order.
        Dim rtvDataCollection As New ArrayList
        Try
            With Me.dgvDataList
                Dim rowCount As Integer = .Rows.Count - 1

                Dim i As Integer
                For i = 0 To rowCount
                    rtvDataCollection.Add(New String() { _
                                          CStr(.Rows(i).Cells(0).Value), _
                                          CStr(.Rows(i).Cells(1).Value), _
                                          CStr(.Rows(i).Cells(2).Value)})
                Next

            End With

            Return rtvDataCollection
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' エラーリストを作成するためのページ数取得ロジック
    ''' </summary>
    ''' <param name="_tyousahyou">帳票作成の為の情報を格納するArray</param>
    ''' <returns>ページ数</returns>
    Private Function getPageCountErrorReport(ByVal _tyousahyou As Tyousahyou) As Integer

        ' １ページ当たりに掲載されるリストの数
        Dim errorsPerPage As Integer = 40
        ' 最終的なページ数を格納する為の変数
        Dim rtvPageNumber As Integer = 0

        ' Turns the survey into its CSV record through OuPutFileWriter, runs
        ' cls_Hj_Datacheck.errCheck for the configured year, and pages ErrAllNum errors at 40 per
        ' page, rounding up. For example, 85 errors give 2 full pages plus 1, so 3 pages.
        Dim dataChecker As cls_Hj_Datacheck = New cls_Hj_Datacheck
        Dim data As New clsErrTable( _
                                        Application.StartupPath & "\..\TABLE\", _
                                        Application.StartupPath & "\..\ERR_MSG\")
        Dim outFileData As New OuPutFileWriter


        Try

            dataChecker.CheckYear = clsMyIni.Nendo
            dataChecker.RecordData = outFileData.getTyousahyouCSV(_tyousahyou)
            dataChecker.errCheck() '基本情報・調査票関連のチェック


            rtvPageNumber = dataChecker.ErrAllNum \ errorsPerPage

            ' ページ数の余りに１ページに表示しきれないリストがある場合
            If dataChecker.ErrAllNum Mod errorsPerPage <> 0 Then
                ' ページ数を１加算する
                rtvPageNumber += 1
            End If

            Return rtvPageNumber

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 調査票の印刷に必要なページ数を計算するメソッド
    ''' </summary>
    ''' <param name="_tyousahyou">調査票情報を格納するデータクラス（帳票印刷用　最低限の情報）</param>
    ''' <returns>必要な用紙のページ数</returns>
    ''' <remarks></remarks>
    Private Function getPageCountTyousahyouReport(ByVal _tyousahyou As Tyousahyou) As Integer
        ' １ページ当たりに印刷できる被扶養者の数
        Dim tyousahyouCellCountInOne As Integer = 8

        ' 調査票情報を格納するデータクラスの中の被扶養者リストのうち、空でない件数
        Dim rowCounterForHihuyoushaList As Integer = 0
        Dim dataSpace As Integer = 0

        Dim tyousahyouCellCount As Integer = 0

        ' Counts the dependants that are not empty and pages them at 8 per page, rounding up, with
        ' at least one page. For example, 17 dependants give 2 pages plus 1 for the remainder, so
        ' 3, and none gives 1.
        Try
            ' 被扶養者リストの中で
            ' NULLではないデータの数をカウントしている。
            For Each _huyousha As TyousahyouHiHuyousha In _tyousahyou.HiHuyoushaList
                If Not isNullHiHuyousha(_huyousha) Then
                    rowCounterForHihuyoushaList += 1
                End If
            Next


            ' 被扶養者が存在しない場合も１ページは印刷する
            If rowCounterForHihuyoushaList = 0 Then
                Return 1
            End If

            tyousahyouCellCount = (rowCounterForHihuyoushaList \ tyousahyouCellCountInOne)

            If rowCounterForHihuyoushaList Mod tyousahyouCellCountInOne <> 0 Then
                tyousahyouCellCount += 1
            End If

            Return tyousahyouCellCount


        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 被扶養者データが空っぽかどうかを判定するメソッド
    ''' </summary>
    ''' <param name="_huyousha">被扶養者データクラス</param>
    ''' <returns>判定結果</returns>
    Private Function isNullHiHuyousha(ByVal _huyousha As TyousahyouHiHuyousha) As Boolean

        ' A dependant counts as empty when the reference is Nothing or all eight fields are empty.
        ' The VB = operator treats a Nothing string as equal to "", so unset fields also count as
        ' empty.
        Try
            If _huyousha Is Nothing Then
                Return True
            Else
                If _huyousha.HiHuyoushaSeibetu = "" And _
                _huyousha.HiHuyoushaSeinengetuNengou = "" And _
                _huyousha.HiHuyoushaSeinengetuNen = "" And _
                _huyousha.HiHuyoushaSeinengetuTuki = "" And _
                _huyousha.HiHuyoushaZokugara = "" And _
                _huyousha.HiHuyoushaFuyouKaishiJiki = "" And _
                _huyousha.HiHuyoushaKaigoHoken = "" And _
                _huyousha.HiHuyoushaTekiyouJogaiSentakujiCode = "" Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' A4サイズの用紙を手動設定する為の用紙サイズ取得ロジック
    ''' </summary>
    ''' <returns>用紙設定</returns>
    Private Function getA4PageSize() As System.Drawing.Printing.PaperSize
        ' Searches the paper sizes of the printer chosen in the print dialog. Nothing means the
        ' printer offers no A4, and the callers then keep the default paper size.
        Try

            Dim printerSetting As System.Drawing.Printing.PrinterSettings = pdiHjDoc.PrinterSettings

            For Each rtv As PaperSize In printerSetting.PaperSizes
                If rtv.Kind = PaperKind.A4 Then
                    Return rtv
                End If
            Next

            Return Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 添付票・調査票印刷用の印刷設定
    ''' </summary>
    ''' <returns>印刷設定の範囲（ページサイズ）</returns>
    ''' <remarks></remarks>
    Private Function getPageSettingsForTyousahyouReport() As System.Drawing.Printing.PageSettings

        ' A new PageSettings is built for each report, so one report's margins never carry into
        ' the next. Margins are in hundredths of an inch.
        Try

            '印刷設定の範囲（ページサイズ）
            Dim printerSetting As System.Drawing.Printing.PageSettings
            printerSetting = New System.Drawing.Printing.PageSettings

            ' A4用紙の設定
            If Me.getA4PageSize IsNot Nothing Then
                printerSetting.PaperSize = Me.getA4PageSize()
            End If

            ' 余白の設定
            printerSetting.Margins = New System.Drawing.Printing.Margins(47, 80, 105, 69)

            ' オリエンテーションの設定（ポートレイト）
            printerSetting.Landscape = False

            Return printerSetting

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' エラーリスト印刷用の印刷設定
    ''' </summary>
    ''' <returns>印刷設定の範囲（ページサイズ）</returns>
    ''' <remarks></remarks>
    Private Function getPageSettingsForErroList() As System.Drawing.Printing.PageSettings

        ' Built the same way as the survey-report settings, with margins specific to the error
        ' list.
        Try

            '印刷設定の範囲（ページサイズ）
            Dim printerSetting As System.Drawing.Printing.PageSettings
            printerSetting = New System.Drawing.Printing.PageSettings

            ' A4用紙の設定
            If Me.getA4PageSize IsNot Nothing Then
                printerSetting.PaperSize = Me.getA4PageSize()
            End If

            ' 余白の設定
            printerSetting.Margins = New System.Drawing.Printing.Margins(50, 63, 18, 52)

            ' オリエンテーションの設定（ポートレイト）
            printerSetting.Landscape = False

            Return printerSetting

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 調査票一覧印刷用の印刷設定
    ''' </summary>
    ''' <returns>印刷設定の範囲（ページサイズ）</returns>
    ''' <remarks></remarks>
    Private Function getPageSettingsForSurveyList() As System.Drawing.Printing.PageSettings
        ' Built the same way as the other two report settings, with margins specific to the survey
        ' list.
        Dim rtv As New System.Drawing.Printing.PageSettings
        Try

            ' A4用紙の設定
            If Me.getA4PageSize IsNot Nothing Then
                rtv.PaperSize = Me.getA4PageSize()
            End If

            ' 余白の設定
            rtv.Margins = New System.Drawing.Printing.Margins(50, 100, 30, 100)

            ' オリエンテーションの設定（ポートレイト）
            rtv.Landscape = False

            Return rtv

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Sets all three flags back to "nothing pending", so the next click of Print starts with only
    ''' the newly checked reports pending.
    ''' </summary>
    Private Sub initPrintFinishFlgs()
        Try
            Dim i As Integer = 0
            Do
                Me.printFinishFlgs(i) = True
                i += 1
            Loop While i <= 2
        Catch ex As Exception
            m_objMessage.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub

#End Region


End Class
