' Shows one attachment record handed over by the owning menu form, lets the user edit its counts
' and the bulk-survey choice, then checks, saves or prints it. `_orgData` holds the record as
' received and `_tmpData` is a working copy that `PushData` refills from the screen before every
' check, save, print or close comparison. The error check fills the grid and sets `_errKind`.
' `btnError` and the grid selection handlers then colour the input controls whose `Tag` appears in
' an error's item list. Saving, printing and the close prompt all rerun or reuse this check first.
Imports hj_KumiaiMenu.mdlUtility
Imports hj_KumiaiMenu.clsMyWording
Imports hj_KumiaiMenu.clsMyColor
Imports System.Drawing.Printing

''' <summary>
''' Error state lives in `_errKind`: "0" means no errors, "1" means at least one row of type
''' `ERRTYPE_ERROR`, and "2" means only other types. It is copied into `ErrorKubun` on every push
''' and decides whether printing is allowed.
''' </summary>
Public Class frmAttach

    ''' <summary>
    ''' Record from the owning menu form. Its header fields are the source for every push, and it is
    ''' refreshed from the screen after a successful save so the close prompt no longer fires.
    ''' </summary>
    Private _orgData As Tenpuhyou
    ''' <summary>
    ''' Working copy created once at load and overwritten field by field by `PushData`, so a value
    ''' `PushData` does not set keeps its earlier content.
    ''' </summary>
    Private _tmpData As Tenpuhyou
    Private _errTable As clsErrTable
    Private _errKind As String
    Private _msgOut As New cls_Hj_MsgOutPut
    Private _strErr As String
    Private _rtnMsg As MsgBoxResult
#Region "イベント処理"
    ''' <summary>
    ''' Asks for confirmation only when the screen differs from the loaded record. Any exception is
    ''' swallowed, so the form then closes without asking.
    ''' </summary>
    Private Sub frmAttach_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            PushData(_tmpData)
            If compareData(_orgData, _tmpData) = False Then
                ' A No answer keeps the form open. Any other answer lets it close without saving.
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01102", _strErr, "", "", "")
                '　 No押下は閉じない
                If _rtnMsg = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loading with a non-empty insured total runs the check at once. OK and Print are then
    ''' disabled again, so the user must run the check before saving or printing.
    ''' </summary>
    Private Sub frmAttach_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application.ProductName.ToString & " Ver" & Application.ProductVersion.ToString
        btnError.Enabled = False
        btnPrint.Enabled = False
        lblStatus.Visible = False

        ' The error table reads from the TABLE and ERR_MSG folders beside the startup folder.
        _errTable = New clsErrTable(Application.StartupPath & "\..\TABLE\", Application.StartupPath & "\..\ERR_MSG\")

        '　入力パネルの値を受け取る。
        _orgData = CType(Owner, frmMenu).AttachData

        '　データ登録用に新しいレコードのインスタンスを作成する。
        _tmpData = New Tenpuhyou

        SetDisp(_orgData)

        ' The check's own code enables OK and Print, which is why both are switched off again just
        ' after it.
        If Not String.IsNullOrEmpty(_orgData.HiHokenshaSousuu) Then
            btnErrCheck.PerformClick()
        End If

        btnOK.Enabled = False
        btnPrint.Enabled = False
    End Sub
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        ' The button's Cancel result closes a modal dialog; a Close too would ask twice under Mono.
        If Not Me.Modal Then Me.Close()
    End Sub
    ''' <summary>
    ''' Pushes the screen into the working copy, serialises it to the CSV form the checker expects,
    ''' then lists each reported error in the grid. It sets `_errKind` and the status labels, and on
    ''' errors clicks `btnError` to colour the affected items.
    ''' </summary>
    Private Sub btnErrCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnErrCheck.Click
        Try
            Dim errCheck As New cls_Hj_Datacheck
            Dim csv As New OuPutFileWriter

            ' Grid columns: 0 is the "!" marker, 1 the error number, 2 the message, 3 the error
            ' type, 4 the `strErrKindNum` value, and 5 the ";"-separated item keys matched against
            ' control tags.
            Dim row(5) As String
            Dim hasKind1 As Boolean = False
            Dim errSta As Boolean

            PushData(_tmpData)
            errCheck.CheckYear = _tmpData.TyousaNendoNen
            errCheck.RecordData = csv.getTenpuhyouCSV(_tmpData)

            errSta = errCheck.errCheck()

            dgvErrorList.Rows.Clear()
            ' Clears every tagged input's background first, so colours from an earlier check do
            ' not stay.
            setBackColorControl(grpSub, getErrorTypeBackColor(""))
            btnOK.Enabled = True
            btnPrint.Enabled = True
            lblStatus.Visible = True

            If errSta = False Then
                _errKind = "0"
                lblStatus.Text = getErrorTypeWording(ERRTYPE_NORMAL)
                setErrorType2Control(lblStatus, ERRTYPE_NORMAL)
                lblErrorCount.Text = "0"
                setErrorType2Control(lblErrorCount, ERRTYPE_NORMAL)
                lblErrorItemCount.Text = "0"
                setErrorType2Control(lblErrorItemCount, ERRTYPE_NORMAL)
                btnError.Enabled = False
            Else
                For i = 0 To errCheck.ErrAllNum - 1
                    ' When `getErrInf` returns True for an error number, no row is added for it.
                    ' `Errinf` is only read after a False result.
                    If _errTable.getErrInf(errCheck.ErrNo(i), _tmpData.DataFlg) Then Continue For
                    If _errTable.Errinf.strErrType = ERRTYPE_ERROR Then
                        row(0) = "!"
                        hasKind1 = True
                    Else
                        row(0) = String.Empty
                    End If
                    row(1) = _errTable.Errinf.strErrNo
                    row(2) = _errTable.Errinf.strErrMsg
                    row(3) = _errTable.Errinf.strErrType
                    row(4) = _errTable.Errinf.strErrKindNum
                    row(5) = _errTable.Errinf.strErrKindNumber
                    dgvErrorList.Rows.Add(row)
                Next
                ' The count shows the checker's total, not the number of rows actually added.
                lblErrorCount.Text = CStr(errCheck.ErrAllNum)
                If hasKind1 = True Then
                    _errKind = "1"
                    setErrorType2Control(lblErrorCount, ERRTYPE_ERROR)
                    lblStatus.Text = getErrorTypeWording(ERRTYPE_ERROR)
                    setErrorType2Control(lblStatus, ERRTYPE_ERROR)
                Else
                    _errKind = "2"
                    setErrorType2Control(lblErrorCount, ERRTYPE_CAUTION)
                    lblStatus.Text = getErrorTypeWording(ERRTYPE_CAUTION)
                    setErrorType2Control(lblStatus, ERRTYPE_CAUTION)
                End If
                btnError.Enabled = True
                ' Running the item summary straight away colours every affected input. It also
                ' selects all rows.
                btnError.PerformClick()
            End If
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03103", ex, ex.Message, String.Empty, String.Empty)
            btnOK.Enabled = False
            btnPrint.Enabled = False
            lblStatus.Visible = False
        Finally
            ' Runs after both success and failure, so a detail text from an earlier selection
            ' never stays next to a new result.
            txtErrorMsg.Text = String.Empty
            txtErrorDetail.Text = String.Empty
        End Try

    End Sub
    ''' <summary>
    ''' Saving needs the required items and a Yes to the confirmation. It then reruns the check so
    ''' `ErrorKubun` is current; errors do not stop the save. The record is stamped with today's
    ''' date, written to the DATA folder, and the dialog closes with OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim updData As New Hashtable

            If Not checkRequiredItem() Then Exit Sub

            _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01101", _strErr, "", "", "")
            If _rtnMsg <> MsgBoxResult.Yes Then Exit Sub
            '　登録処理

            '　データチェックを行う
            btnErrCheck.PerformClick()
            PushData(_tmpData)

            '　登録処理を行う
            Dim sakuseiNengappi As String = Date.Now.ToString("yyyyMMdd", getMyCulture)
            ' The date is written in yyyyMMdd form. The label shows it with slashes, and
            ' `PushData` strips them again, so both routes hold the same value.
            _tmpData.DataSakuseiNengappi = sakuseiNengappi
            updData.Add("Tenpuhyou", _tmpData)
            SurveyFilesAccessersFactory.getTenpuhyouInputFileWriter.write(updData, Application.StartupPath & "\..\DATA\")
            lblUpdate.Text = formatNumber(sakuseiNengappi, "####/##/##")

            '　コピーをと
            PushData(_orgData)

            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03101", ex, ex.Message, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Summarises all rows by item key. Each key keeps the smaller column-3 type code among its
    ''' rows, and the keys that occur most often (when more than once) are marked
    ''' `ERRTYPE_MAXERROR`. For example, rows "A;B" and "B;C" give counts A=1, B=2, C=1, so only B
    ''' is marked and the label shows 3 items.
    ''' </summary>
    Private Sub btnError_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnError.Click


        Try
            Dim allData As New Hashtable
            Dim cntData As New Dictionary(Of String, Integer)
            Dim row() As String
            Dim hasKind1 As Boolean = False

            ' With at least one row, `Split` yields at least one key, so `target(0)` below always
            ' exists.
            If dgvErrorList.Rows.Count <= 0 Then Exit Sub

            ' Multi-select is turned on so every row can appear selected. Entering the grid turns
            ' it off again.
            dgvErrorList.MultiSelect = True

            For Each record As DataGridViewRow In dgvErrorList.Rows
                record.Selected = True
                If record.Cells(3).Value = ERRTYPE_ERROR Then
                    hasKind1 = True
                End If
                row = Split(CType(record.Cells(5).Value, String), ";")
                For i = row.GetLowerBound(0) To row.GetUpperBound(0)
                    If allData.Contains(row(i)) Then
                        ' The comparison is made on the cell values as stored, so which code wins
                        ' depends on how the codes order.
                        If allData(row(i)) > record.Cells(3).Value Then
                            allData(row(i)) = record.Cells(3).Value
                        End If
                        cntData(row(i)) += 1
                    Else
                        allData.Add(row(i), record.Cells(3).Value)
                        cntData.Add(row(i), 1)
                    End If
                Next
            Next

            Dim target As List(Of KeyValuePair(Of String, Integer))
            Dim maxCnt As Integer
            target = sortByValue(cntData)
            ' The first entry of the sorted list is taken as the highest count. The loop stops at
            ' the first entry with a different count.
            maxCnt = target(0).Value

            ' If every key occurs once, no key is given the max-error colour.
            If maxCnt > 1 Then
                For Each kvp As KeyValuePair(Of String, Integer) In target
                    If kvp.Value <> maxCnt Then Exit For
                    allData(kvp.Key) = ERRTYPE_MAXERROR
                Next
            End If
            lblErrorItemCount.Text = CStr(allData.Count)
            If hasKind1 Then
                setErrorType2Control(lblErrorItemCount, ERRTYPE_ERROR)
            Else
                setErrorType2Control(lblErrorItemCount, ERRTYPE_CAUTION)
            End If

            setBackColor(allData)

        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03104", ex, ex.Message, String.Empty, String.Empty)
        Finally
            txtErrorMsg.Text = String.Empty
            txtErrorDetail.Text = String.Empty
        End Try

    End Sub
    ''' <summary>
    ''' Printing always reruns the check first, so edits made since the last check are validated. A
    ''' result of "1" shows M02101 and stops before the print dialog opens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            btnErrCheck.PerformClick()
            If _errKind = "1" Then
                _msgOut.gl_DispMsgbox("1", "2", "M02101", _strErr, "", "", "")

                Return
            End If

            '　印刷処理
            pdcAttach.DocumentName = getDocumentName(DocType.Attach)
            ' Page settings ask for A4 portrait, with margins in hundredths of an inch (left 100,
            ' right 100, top 50, bottom 100).
            pdcAttach.DefaultPageSettings = getPageSettingsForAttach()
            prdDialog.Document = pdcAttach

            If prdDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The user may still pick another paper size in the dialog, so a non-A4 choice
                ' needs a Yes before printing.
                If pdcAttach.DefaultPageSettings.PaperSize.Kind <> PaperKind.A4 Then
                    _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01001", _strErr, "", "", "")

                    ' A non-A4 paper choice prints only if the answer is Yes; any other answer
                    ' cancels.
                    If _rtnMsg <> MsgBoxResult.Yes Then
                        Return
                    End If
                End If
                pdcAttach.Print()
                _msgOut.gl_DispMsgbox("1", "2", "M04001", _strErr, "", "", "")
            End If

        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03003", ex, ex.Message, String.Empty, String.Empty)
        End Try
    End Sub
#End Region
#Region "画面にかかわる"
    ''' <summary>
    ''' Reselects the current cell after a mouse release, so a click always leaves the clicked row
    ''' highlighted.
    ''' </summary>
    Private Sub dgvErrorList_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvErrorList.CellMouseUp
        Dim grdTarget As DataGridView
        Try
            grdTarget = CType(sender, DataGridView)
            If grdTarget.Rows.Count <= 0 Then Return
            grdTarget.CurrentCell.Selected = True
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Paints data cells without the focus rectangle. Header cells (index −1) keep the default
    ''' painting. Setting `Handled` stops the grid painting the cell a second time.
    ''' </summary>
    Private Sub dgvErrorList_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvErrorList.CellPainting
        Try
            If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
                Dim paintParts As DataGridViewPaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus

                e.Paint(e.ClipBounds, paintParts)

                e.Handled = True
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Handles both clicks and selection changes. Non-left mouse clicks are ignored. It shows one
    ''' row's detail: the item-count label takes column 4 and that row's type colour, all tagged
    ''' inputs are reset, and only that row's item keys are coloured.
    ''' </summary>
    Private Sub dgvErrorListChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvErrorList.Click, dgvErrorList.SelectionChanged
        Try
            Dim grdTarget As DataGridView = CType(sender, DataGridView)
            If TypeOf e Is System.Windows.Forms.MouseEventArgs Then
                If CType(e, System.Windows.Forms.MouseEventArgs).Button <> System.Windows.Forms.MouseButtons.Left Then Return
            End If
            If grdTarget.Rows.Count <= 0 Then Return

            '　エラー件数の背景色を該当エラー種別に合わせる
            Dim errTyp As String = CType(grdTarget.Item(3, grdTarget.CurrentRow.Index).Value, String)
            Dim lstStr() As String = Split(CType(grdTarget.Item(5, grdTarget.CurrentRow.Index).Value, String), ";")

            lblErrorItemCount.Text = CType(grdTarget.Item(4, grdTarget.CurrentRow.Index).Value, String)
            setErrorType2Control(lblErrorItemCount, errTyp)

            setBackColorControl(grpSub, getErrorTypeBackColor(""))
            setBackColor(lstStr, errTyp)

            txtErrorMsg.Text = CType(grdTarget.Item(2, grdTarget.CurrentRow.Index).Value, String)
            ' Detail text is looked up by error number together with the record's `DataFlg`, the
            ' same pair used when the rows were built.
            txtErrorDetail.Text = _errTable.getErrDetailsMsg(CType(grdTarget.Item(1, grdTarget.CurrentRow.Index).Value, String), _tmpData.DataFlg)
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03101", ex, ex.Message, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns to single selection after `btnError` selected all rows, so entering the grid
    ''' highlights only the current cell.
    ''' </summary>
    Private Sub dgvErrorList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvErrorList.Enter
        Dim grdTarget As DataGridView
        Try
            grdTarget = CType(sender, DataGridView)
            If grdTarget.Rows.Count <= 0 Then Return
            dgvErrorList.MultiSelect = False
            grdTarget.CurrentCell.Selected = True
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Marks navigation and modifier keys as handled. The selection then changes only by mouse, the
    ''' route the detail handlers expect.
    ''' </summary>
    Private Sub dgvErrorList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvErrorList.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Space, Keys.PageUp, Keys.PageDown, Keys.Left, Keys.Up, Keys.Right, Keys.Down
                    e.Handled = True
                Case Keys.ShiftKey, Keys.ControlKey, Keys.LShiftKey, Keys.RShiftKey, Keys.LControlKey, Keys.RControlKey, Keys.Shift, Keys.Control, Keys.Alt
                    e.Handled = True
            End Select
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Each page event pushes the current screen into the working copy and renders it as one page.
    ''' The rethrow lets the print call's caller show the error message.
    ''' </summary>
    Private Sub pdcAttach_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdcAttach.PrintPage
        Try

            Dim rptCls As ReportCreater = ReportFactory.getAttachReport
            Dim printData As New Hashtable

            PushData(_tmpData)
            printData.Add("Tenpuhyou", _tmpData)
            rptCls.create(e, printData)
            e.HasMorePages = False

        Catch
            Throw
        End Try
    End Sub
#End Region
#Region "その他"
    ''' <summary>
    ''' Shows a record. `_errKind` is restored from its stored `ErrorKubun`. The numeric fields get
    ''' thousands separators, and a bulk-survey value other than "1" or "2" leaves both radio
    ''' buttons unchecked.
    ''' </summary>
    Private Function SetDisp(ByVal argData As Tenpuhyou) As Integer
        With argData
            _errKind = .ErrorKubun
            lblBaseInfo.Text = "【" & .TyousaNendoGengouWamei & .TyousaNendoNen & "年度  " & _
                                .TodoufukenBangou & "：" & .TodoufukenMei & "  " & _
                                .KumiaiCode & "：" & .KenkouHokenKumiaiMei & "  " & _
                                .ShibuCode & "：" & .ShibuMei & "】"
            lblPrefecture.Text = .TodoufukenBangou & " " & .TodoufukenMei
            lblAssoc.Text = .KumiaiCode & " " & .KenkouHokenKumiaiMei
            lblLodge.Text = .ShibuCode & " " & .ShibuMei
            lblUpdate.Text = formatNumber(.DataSakuseiNengappi, "####/##/##")
            txtAssuredTotal.Text = formatNumber(.HiHokenshaSousuu, "#,##0")
            txtAssuredPage.Text = formatNumber(.HiHokenshaMaisuu, "#,##0")
            txtSubscriberTotal.Text = formatNumber(.KanyuushaSousuu, "#,##0")
            txtSubscriberPage.Text = formatNumber(.KanyuushaMaisuu, "#,##0")
            txtSecederTotal.Text = formatNumber(.DattaishaSousuu, "#,##0")
            txtSecederPage.Text = formatNumber(.DattaishaMaisuu, "#,##0")
            Select Case .IkkatuTyousaSakuseiUmu
                Case "1"
                    radStatus_1.Checked = True
                Case "2"
                    radStatus_2.Checked = True
            End Select
        End With
    End Function
    ''' <summary>
    ''' Fills the given record. Header and key fields always come from `_orgData`, and the edited
    ''' figures come from the screen with commas removed ("1,234" becomes "1234"). When neither
    ''' radio button is checked, the bulk-survey field keeps its previous value.
    ''' </summary>
    Private Function PushData(ByVal argData As Tenpuhyou) As Integer
        With argData
            .DataFlg = _orgData.DataFlg
            .DataSakuseiFlg = _orgData.DataSakuseiFlg
            .DataSakuseiNengappi = _orgData.DataSakuseiNengappi
            .ErrorKubun = _errKind
            .KenkouHokenKumiaiMei = _orgData.KenkouHokenKumiaiMei
            .KumiaiCode = _orgData.KumiaiCode
            .ShibuCode = _orgData.ShibuCode
            .ShibuMei = _orgData.ShibuMei
            .TodoufukenBangou = _orgData.TodoufukenBangou
            .TodoufukenMei = _orgData.TodoufukenMei
            .TyousaNendoGengou = _orgData.TyousaNendoGengou
            .TyousaNendoGengouWamei = _orgData.TyousaNendoGengouWamei
            .TyousaNendoNen = _orgData.TyousaNendoNen

            ' Overwrites the date copied three lines up with the date shown on screen, which holds
            ' the new date right after a save.
            .DataSakuseiNengappi = lblUpdate.Text.Replace("/", String.Empty)
            .HiHokenshaSousuu = txtAssuredTotal.Text.Replace(",", String.Empty)
            .HiHokenshaMaisuu = txtAssuredPage.Text.Replace(",", String.Empty)
            .KanyuushaSousuu = txtSubscriberTotal.Text.Replace(",", String.Empty)
            .KanyuushaMaisuu = txtSubscriberPage.Text.Replace(",", String.Empty)
            .DattaishaSousuu = txtSecederTotal.Text.Replace(",", String.Empty)
            .DattaishaMaisuu = txtSecederPage.Text.Replace(",", String.Empty)
            Select Case True
                Case radStatus_1.Checked
                    .IkkatuTyousaSakuseiUmu = "1"
                Case radStatus_2.Checked
                    .IkkatuTyousaSakuseiUmu = "2"
            End Select
        End With
    End Function
    ''' <summary>
    ''' `Select Case True` takes only the first matching case, so one problem is reported at a time.
    ''' The order is: insured total empty or "0", page count empty or "0", then no radio button
    ''' chosen. Focus moves to that control, and the result is True only when nothing was found.
    ''' </summary>
    Private Function checkRequiredItem() As Boolean
        Dim errName As String = String.Empty
        Dim msgId As String = String.Empty
        Dim errObj As New Control

        Select Case True
            '　必須チェック 被保険者総数
            Case String.IsNullOrEmpty(txtAssuredTotal.Text)
                msgId = "M02002"
                errName = "被保険者総数"
                errObj = txtAssuredTotal
                '　空白だった場合の対応
            Case Trim(txtAssuredTotal.Text) = "0"
                msgId = "M02002"
                errName = "被保険者総数"
                errObj = txtAssuredTotal
                '　　必須チェック　調査票枚数
            Case String.IsNullOrEmpty(txtAssuredPage.Text)
                msgId = "M02002"
                errName = "調査票枚数"
                errObj = txtAssuredPage
                '空白だった場合の対応
            Case Trim(txtAssuredPage.Text) = "0"
                msgId = "M02002"
                errName = "調査票枚数"
                errObj = txtAssuredPage
                '　　一括調査　未入力かチェックして無い場合 
            Case radStatus_1.Checked = radStatus_2.Checked
                msgId = "M02003"
                errName = "一括調査有無"
                errObj = radStatus_1
        End Select
        If Not String.IsNullOrEmpty(msgId) Then
            _msgOut.gl_DispMsgbox("1", "2", msgId, _strErr, errName, String.Empty, String.Empty)
            errObj.Select()
        End If
        Return String.IsNullOrEmpty(msgId)
    End Function
    Private Sub setErrorType2Control(ByVal ctlObj As System.Windows.Forms.Control, ByVal Code As String)
        ctlObj.ForeColor = clsMyColor.getErrorTypeForeColor(Code)
        ctlObj.BackColor = clsMyColor.getErrorTypeBackColor(Code)
    End Sub
    Private Sub setBackColor(ByVal strTarget() As String, ByVal Code As String)
        For cnt = strTarget.GetLowerBound(0) To strTarget.GetUpperBound(0)
            '　エラー項目の背景色を設定
            setBackColorControl(Me, strTarget(cnt), getErrorTypeBackColor(Code))
        Next
    End Sub
    ''' <summary>
    ''' Colours each key with its own stored type. The overload above it applies one type to all the
    ''' keys it is given.
    ''' </summary>
    Private Sub setBackColor(ByVal Target As Hashtable)
        For Each strKey As String In Target.Keys
            setBackColorControl(Me, strKey, getErrorTypeBackColor(CType(Target(strKey), String)))
        Next
    End Sub
    ''' <summary>
    ''' Walks the whole control tree. A control is coloured when its `Tag` text occurs anywhere
    ''' inside the key string (a substring match), not only when the two are equal.
    ''' </summary>
    Private Sub setBackColorControl(ByVal ctlObj As System.Windows.Forms.Control, _
                                    ByVal strTarget As String, _
                                    ByVal bkcolor As System.Drawing.Color)
        For Each tmpObj As System.Windows.Forms.Control In ctlObj.Controls

            If strTarget.IndexOf(tmpObj.Tag) >= 0 Then
                tmpObj.BackColor = bkcolor
            End If

            '再帰的に呼出
            setBackColorControl(tmpObj, strTarget, bkcolor)
        Next
    End Sub
    ''' <summary>
    ''' Resets only controls with a non-empty `Tag`, the inputs that error keys can refer to. Labels
    ''' and containers keep their colours.
    ''' </summary>
    Private Sub setBackColorControl(ByVal ctlObj As System.Windows.Forms.Control, _
ByVal bkcolor As System.Drawing.Color)
        For Each tmpObj As System.Windows.Forms.Control In ctlObj.Controls
            If Not String.IsNullOrEmpty(tmpObj.Tag) Then
                tmpObj.BackColor = bkcolor
            End If
            '再帰的に呼出
            setBackColorControl(tmpObj, bkcolor)
        Next
    End Sub
    ''' <summary>
    ''' Two records count as equal when their CSV serialisations match exactly. A failure counts as
    ''' "different", so the close prompt is shown.
    ''' </summary>
    Private Function compareData(ByVal arg1 As Tenpuhyou, ByVal arg2 As Tenpuhyou) As Boolean
        Try
            Dim csv As New OuPutFileWriter
            Dim tart1, tart2 As String
            tart1 = csv.getTenpuhyouCSV(arg1)
            tart2 = csv.getTenpuhyouCSV(arg2)
            Return tart1.Equals(tart2)
        Catch
            Return False

        End Try
    End Function
    Private Function getPageSettingsForAttach() As PageSettings
        Dim myPageSetting As New PageSettings
        If getA4PageSize() IsNot Nothing Then myPageSetting.PaperSize = getA4PageSize()
        myPageSetting.Margins = New Margins(100, 100, 50, 100)
        myPageSetting.Landscape = False
        Return myPageSetting
    End Function
    ''' <summary>
    ''' Returns the first A4 entry the selected printer offers. `Nothing` leaves the printer's
    ''' default paper in the page settings.
    ''' </summary>
    Private Function getA4PageSize() As PaperSize

        For Each pd As PaperSize In prdDialog.PrinterSettings.PaperSizes
            If pd.Kind = PaperKind.A4 Then
                Return pd
            End If
        Next
        Return Nothing
    End Function
#End Region
End Class
