''' <summary>
''' Main menu form that shows the configured association, the survey year, and counts of planned,
''' completed and erroneous survey records, and opens the other screens. On load, and after the
''' config or data-reception dialogs return OK, readAttach and readSurvey rebuild _attach and
''' _survey. SetDisp then recomputes every label and decides whether the output button is enabled.
''' The handlers share the global clsMyIni settings and the calendar table dtCalender, and SetDisp
''' must run after the reads so it sees the current objects. btnMakeFile_Click validates the live
''' records, hands both objects to a FileWriter, and then stamps the make date into the settings.
''' </summary>
Public Class frmMenu

    ''' <summary>
    ''' Rebuilt by readAttach. SetDisp reads its ErrorKubun and planned counts, and the output step
    ''' writes it under the key Tenpuhyou.
    ''' </summary>
    Private _attach As Tenpuhyou                    '不変項目（目代）クラス 
    ''' <summary>
    ''' Replaced wholesale by readSurvey. Its SurveyData table is filtered on Delete_Division='0'
    ''' wherever records are counted or exported.
    ''' </summary>
    Private _survey As clsSurveyData                '可変項目クラス
    Private _msgOut As New cls_Hj_MsgOutPut         '警告メッセージ処理クラス

    ''' <summary>
    ''' Passed with the message code to every gl_DispMsgbox call. _rtnMsg keeps the button the user
    ''' chose in the latest prompt.
    ''' </summary>
    Private _strErr As String                       'メッセージコントロール項目
    Private _rtnMsg As MsgBoxResult                 'メッセージコントロール項目

    ''' <summary>
    ''' readAttach overwrites the field behind this property, so a value set here lasts only until
    ''' the next reload.
    ''' </summary>
    Public Property AttachData() As Tenpuhyou
        Get
            Return _attach
        End Get
        Set(ByVal value As Tenpuhyou)
            _attach = value
        End Set
    End Property
    Public Property SurveyData() As clsSurveyData
        Get
            Return _survey
        End Get
        Set(ByVal value As clsSurveyData)
            _survey = value
        End Set
    End Property

    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '------------------------------------------------------------
        '機能：初期設定(フォーム)
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------

        Try
            Me.Text = Application.ProductName & " Ver" & Application.ProductVersion.ToString

            '出力ボタンを無効に設定
            btnMakeFile.Enabled = False

            '初期----
            '設定年度が2025年より前の場合は、nendoを空白にする

            If clsMyIni.Nendo <> String.Empty AndAlso CInt(dtCalender.Rows.Find(clsMyIni.Nengo)(7)) + CInt(clsMyIni.Nendo) < 2025 Then
                ' The year is built as column 7 of the era row plus the stored year. For example,
                ' 2018 plus "6" gives 2024, which is below 2025, so the stored year is cleared.
                clsMyIni.Nendo = String.Empty
            End If
            '初期----

            '画面表示
            SetDisp()

            '設定ファイルがなければ設定することを促す
            If clsMyIni.Check = False Then
                ' Without valid settings, the config dialog opens at once and loading stops here.
                ' The Finally still re-enables the form, and btnConfig_Click reloads data itself
                ' if the user confirms.
                btnConfig.PerformClick()
                Exit Sub
            End If

            ' The form is disabled with a wait cursor while files are read. Refresh forces the
            ' repaint before the blocking reads start.
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()

            '添付書と調査票データを読込
            readAttach()
            readSurvey()
            SetDisp()

            Me.Cursor = Cursors.Default
            Me.Enabled = True

            '年度確認
            If checkYear(clsMyIni.Nengo, clsMyIni.Nendo) = False Then
                ' The prompt shows the era name from calendar column 3 plus the year. Answering No
                ' sends the user to the config dialog to change it.
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01002", _strErr, dtCalender.Rows.Find(clsMyIni.Nengo)(3).ToString & clsMyIni.Nendo & "年度", "", "")
                If _rtnMsg = MsgBoxResult.No Then
                    btnConfig.PerformClick()
                End If
            End If

        Catch ex As Exception
            ' Any load failure is reported with M03002. The Finally restores the cursor and
            ' enabled state either way.
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        Finally
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        '------------------------------------------------------------
        '機能：基本情報設定画面表示処理
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------
        Try
            '基本情報設定画面起動
            Dim dlgConfig As New frmConfig
            Dim rtn As DialogResult = dlgConfig.ShowDialog(Me)
            ' The dialog is disposed before its result is acted on, since only the saved
            ' DialogResult is needed afterwards.
            dlgConfig.Dispose()

            ' Settings are re-read by constructing a new clsKumiaiIni. This replaces the global
            ' instance that every other handler and SetDisp use.
            clsMyIni = New clsKumiaiIni  'Mainフォームのiniを更新
            '基本情報チェック
            validateIni(clsMyIni)

            '設定ボタンが押下された場合のみ再読込を行う。
            If clsMyIni.Check = False Then Exit Sub
            ' Data is reloaded only when the settings pass validation and the dialog returned OK.
            ' In every path the Finally runs SetDisp, so the labels reflect the new settings even
            ' without a reload.
            If rtn = Windows.Forms.DialogResult.OK Then
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Me.Refresh()
                readAttach()
                readSurvey()

            End If
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        Finally
            SetDisp()
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        '------------------------------------------------------------
        '機能：終了処理(フォーム)
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------
        Application.Exit()
    End Sub
    Private Sub btnReceptData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceptData_C.Click, btnReceptData_B.Click
        '------------------------------------------------------------
        '機能：データ受付画面表示処理
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------
        Try
            'データ受付画面起動
            Dim frmrecept As New frmReceptData
            ' Both objects are rebuilt only on OK. On cancel, the Finally just redisplays the
            ' existing objects.
            Dim rtn As DialogResult = frmrecept.ShowDialog(Me)
            frmrecept.Dispose()

            '確定ボタンが押下された場合のみ再読込を行う。
            If rtn = Windows.Forms.DialogResult.OK Then
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Me.Refresh()
                readAttach()
                readSurvey()
            End If
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        Finally
            SetDisp()
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub
    Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach_C.Click, btnAttach_B.Click, btnAttach_A.Click
        '------------------------------------------------------------
        '機能：添付書作成画面表示処理
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------
        Try
            '添付書作成画面起動
            Dim dlgAttach As New frmAttach
            Dim rtn As DialogResult = dlgAttach.ShowDialog(Me)
            dlgAttach.Dispose()

            '確定ボタンが押下された場合
            If rtn = Windows.Forms.DialogResult.OK Then
                '2015/08/10 INSERT START 未作成と判断する為
                clsMyIni.MakeDate = STRHIFUN
                ' Saving right after assigning STRHIFUN persists a not-yet-made marker for the
                ' submission file, and SetDisp in the Finally shows it as the make date. _attach
                ' is not reread here.
                clsMyIni.Save()
                '2015/08/10 INSERT END
            End If

        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        Finally
            SetDisp()
        End Try
    End Sub
    Private Sub btnSurvey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurvey_C.Click, btnSurvey_B.Click, btnSurvey_A.Click
        '------------------------------------------------------------
        '機能：調査票作成画面表示処理
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------
        Try
            '調査票データ検索画面起動
            Dim frmsurvey As New frmSearchData
            ' The dialog result is ignored. SetDisp afterwards recounts from the current _survey
            ' table without rereading the data files.
            frmsurvey.ShowDialog(Me)
            frmsurvey.Dispose()
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        Finally
            SetDisp()
        End Try
    End Sub
    Private Sub btnSurveyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurveyList_A.Click, btnSurveyList_B.Click, btnSurveyList_C.Click
        '------------------------------------------------------------
        '機能：調査票作成一覧表示処理
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------
        Try
            '調査票作成一覧画面起動
            Dim dlgSurveyList As New frmSurveyList
            ' Reachable only while at least one live record exists, because SetDisp disables these
            ' buttons when the completed count is 0.
            dlgSurveyList.ShowDialog()
            dlgSurveyList.Dispose()
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        Finally
            SetDisp()
        End Try
    End Sub
    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        '------------------------------------------------------------
        '機能：提出ファイル作成処理処理
        '引数：なし
        '戻値：なし
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------
        Dim _outputFile As String = ""

        Try
            Dim dtSurvey As DataTable = _survey.SurveyData
            Dim tyousahyouList As ArrayList
            Dim drTmp As DataRow()
            Dim fbd As New FolderBrowserDialog
            Dim dirPath As String = fbd.SelectedPath
            Dim Dir_Separate As String = "\"

            ' Only rows with Delete_Division '0' are exported, matching the completed count that
            ' SetDisp shows.
            drTmp = dtSurvey.Select("Delete_Division='0'")
            tyousahyouList = getTyousahyouList(drTmp)

            ' Validation runs before the folder dialog, so bad data is reported without first
            ' asking for a location.
            If isValidSurveyForOutpu(tyousahyouList) = False Then Exit Sub

            fbd.ShowNewFolderButton = False
            If fbd.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If

            dirPath = fbd.SelectedPath

            ' A backslash is appended unless one is already there, so C:\Out becomes C:\Out\ while
            ' D:\ is left alone, and the file name can be concatenated directly.
            If Microsoft.VisualBasic.Right(dirPath, 1) <> Dir_Separate Then
                dirPath += Dir_Separate
            End If

            ' The full path shown for confirmation and checked for existence comes from
            ' FileNameMaker, while the writer below receives only the folder.
            _outputFile = dirPath + FileNameMaker.getOutputFileName
            _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01201", _strErr, _outputFile, "", "")
            If _rtnMsg <> MsgBoxResult.Yes Then Exit Sub

            ' An existing file triggers a second prompt, and any answer but Yes aborts before
            ' anything is written.
            If IO.File.Exists(_outputFile) Then
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01202", _strErr, "", "", "")
                If _rtnMsg <> MsgBoxResult.Yes Then Exit Sub
            End If


            ' The writer gets both datasets keyed by Tenpuhyou and Tyousahyou. The list is the
            ' same one already validated above.
            Dim filesForWriting As New Hashtable
            Dim outPutFileWriter As FileWriter = SurveyFilesAccessersFactory.getOutputFileWriter

            filesForWriting.Add("Tenpuhyou", _attach)
            filesForWriting.Add("Tyousahyou", tyousahyouList)

            outPutFileWriter.write(filesForWriting, dirPath)

            ' The make date is stamped only after write returns, formatted with getMyCulture, and
            ' saved so it survives restarts. SetDisp then displays it.
            clsMyIni.MakeDate = Now.ToString("yyyy/MM/dd", getMyCulture())
            clsMyIni.Save()


            '2015/08/10 INSERT START
            SetDisp()
            '2015/08/10 INSERT END

            _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M04201", _strErr, _outputFile, "", "")


        Catch ex As Exception
            ' On any failure the target path is deleted. Errors from the delete itself are
            ' swallowed, so the original exception is still reported with M03202.
            Try
                IO.File.Delete(_outputFile)
            Catch ex2 As Exception

            End Try
            _msgOut.gl_DispMsgbox("M03202", ex, ex.Message, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False at the first problem found, after showing its message. The first check catches
    ''' any record whose prefecture, association or lodge code differs from the settings (M02201).
    ''' The second catches any two records sharing HiHokenshaKigou, HiHokenshaBangou and
    ''' HiHokenshaKubun (M02202). An empty list passes.
    ''' </summary>
    Private Function isValidSurveyForOutpu(ByVal _tyousahyouList As ArrayList) As Boolean

        Dim surveyEachTyosahyou As Tyousahyou
        Dim codeMismatchFlg As Boolean = False
        Dim inputTyousahyouCnt As Integer = 0
        Dim errCnt As Integer = 0


        For Each _tyou As Tyousahyou In _tyousahyouList
            Const CHECKFAIL As Boolean = True
            If _tyou.KumiaiTodoufukenBangou <> clsMyIni.PrefectureNo Then
                codeMismatchFlg = CHECKFAIL
            End If

            If _tyou.KumiaiKumiaiCode <> clsMyIni.AssocNo Then
                codeMismatchFlg = CHECKFAIL
            End If

            If _tyou.KumiaiShibuCode <> clsMyIni.LodgeNo Then
                codeMismatchFlg = CHECKFAIL
            End If

            ' The flag is tested after each record, so the message fires on the first mismatching
            ' record without naming it.
            If codeMismatchFlg Then
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M02201", _strErr, "", "", "")
                Return False
            End If
        Next

        '重複チェック
        For Each _tySuveryCheck As Tyousahyou In _tyousahyouList

            ' Each outer record is compared with every record including itself, so a unique record
            ' counts exactly 1. For example, in list A, B, C where A and C share all three keys,
            ' the scan for A hits index 0 and index 2, errCnt reaches 2, and the check fails.
            For inputTyousahyouCnt = 0 To _tyousahyouList.Count() - 1
                surveyEachTyosahyou = _tyousahyouList(inputTyousahyouCnt)

                If _tySuveryCheck.HiHokenshaKigou = surveyEachTyosahyou.HiHokenshaKigou _
                  And _tySuveryCheck.HiHokenshaBangou = surveyEachTyosahyou.HiHokenshaBangou _
                  And _tySuveryCheck.HiHokenshaKubun = surveyEachTyosahyou.HiHokenshaKubun _
                  Then
                    errCnt = errCnt + 1
                End If
                If errCnt > 1 Then
                    _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M02202", _strErr, "", "", "")
                    Return False
                End If
            Next
            ' The counter is reset for each outer record so matches don't accumulate across
            ' records.
            errCnt = 0
        Next
        Return True

    End Function

    ''' <summary>
    ''' Converts column 1 of each row through _survey.Convert, keeping row order. A failing row
    ''' passes its exception up to btnMakeFile_Click.
    ''' </summary>
    Private Function getTyousahyouList(ByVal drTmp As DataRow()) As ArrayList
        Dim _tyousahyouList As New ArrayList

        Try

            Const DATA_COLUMN As Integer = 1

            For Each dr As DataRow In drTmp
                _tyousahyouList.Add(_survey.Convert(dr(DATA_COLUMN)))
            Next
            Return _tyousahyouList

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Draws two blue downward arrows 5 px wide at x=80, from y 25 to 50 and from 70 to 198,
    ''' leaving a gap between them. Any drawing error is swallowed.
    ''' </summary>
    Private Sub pnlUseDivisionAB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlUseDivisionA.Paint, pnlUseDivisionB.Paint
        '------------------------------------------------------------
        '機能：矢印（線＋矢印）描画メソッド
        '引数：sender As Object　イベントを起こしたCONTROLがパーセットされる。
        '戻値：
        '備考：
        '更新：YYYY/MM/DD 
        '-----------------------------------------------------------
        Try
            '描画用のオブジェクトの作成
            Const Width As Single = 5
            Const X1 As Integer = 80
            Const Y1 As Integer = 25
            Const X2 As Integer = 80
            Const Y2 As Integer = 50
            Const Y22 As Integer = 70
            Const Y3 As Integer = 198

            ' Graphics is created from the sender panel and disposed here together with the pen.
            Dim grp As Graphics = sender.CreateGraphics
            Dim p As New Pen(Color.Blue, Width)
            p.EndCap = Drawing2D.LineCap.ArrowAnchor
            '上から下への線
            grp.DrawLine(p, X1, Y1, X2, Y2)
            '上から下への線
            grp.DrawLine(p, X1, Y22, X2, Y3)

            p.Dispose()
            grp.Dispose()
        Catch ex As Exception
            '描画を行うpanelがセットできなかった場合
        End Try
    End Sub
    ''' <summary>
    ''' Same drawing as for panels A and B, but as one unbroken arrow from y 25 to 198.
    ''' </summary>
    Private Sub pnlUseDivisionC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlUseDivisionC.Paint
        '------------------------------------------------------------
        '機能：矢印（線＋矢印）描画メソッド
        '引数：sender As Object　イベントを起こしたCONTROLがパーセットされる。
        '戻値：
        '備考：
        '更新：YYYY/MM/DD 
        '-----------------------------------------------------------
        Try
            '描画用のオブジェクトの作成
            Const Width As Single = 5
            Const X1 As Integer = 80
            Const Y1 As Integer = 25
            Const X2 As Integer = 80
            Const Y3 As Integer = 198

            Dim grp As Graphics = sender.CreateGraphics
            Dim p As New Pen(Color.Blue, Width)
            p.EndCap = Drawing2D.LineCap.ArrowAnchor
            '上から下への線
            grp.DrawLine(p, X1, Y1, X2, Y3)

            p.Dispose()
            grp.Dispose()
        Catch ex As Exception
            '描画を行うpanelがセットできなかった場合
        End Try
    End Sub

    '---- private functions
    Private Function SetDisp() As Integer
        '------------------------------------------------------------
        '機能：調査票枚数情報の再表示
        '引数：なし
        '戻値：
        '備考：
        '更新：YYYY/MM/DD 
        '------------------------------------------------------------

        Try

            ' Called after every load and dialog to recompute all labels from clsMyIni, _attach
            ' and _survey. Any exception switches the screen to the reset state in Catch, with
            ' output disabled.
            Dim ini = clsMyIni
            ' Association and lodge names pass through MidB with lengths 40 and 20 before display.
            lblKihon.Text = MidB(ini.AssocName, 1, 40) & "  " & MidB(ini.LodgeName, 1, 20)

            ' At most one flow panel shows, chosen by UseDivision "1", "2" or "3". Any other value
            ' hides all three.
            pnlUseDivisionA.Visible = (ini.UseDivision = "1")
            pnlUseDivisionB.Visible = (ini.UseDivision = "2")
            pnlUseDivisionC.Visible = (ini.UseDivision = "3")

            lblUseDivision.Text = clsMyWording.getUseDivisionAbbr(ini.UseDivision)
            lblMakeDate.Text = checkNull(ini.MakeDate, STRHIFUN)
            '----------------------------------------------------------------------------

            lblYear.Text = dtCalender.Rows.Find(ini.Nengo)(3).ToString & ini.Nendo & "年度"

            ' Planned counts show only when ErrorKubun is "0" or "2", and blank counts parse as 0.
            ' The total is their sum, e.g. 1,000 + 200 + 50 gives 1,250. Other ErrorKubun values
            ' show STRHIFUN instead.
            Select Case _attach.ErrorKubun
                Case "0", "2"
                    lblAssuredPlan.Text = Integer.Parse(checkNull(_attach.HiHokenshaMaisuu, "0")).ToString("#,##0")
                    lblSubscriberPlan.Text = Integer.Parse(checkNull(_attach.KanyuushaMaisuu, "0")).ToString("#,##0")
                    lblSecederPlan.Text = Integer.Parse(checkNull(_attach.DattaishaMaisuu, "0")).ToString("#,###0")
                    lblTotalPlan.Text = (Integer.Parse(checkNull(_attach.HiHokenshaMaisuu, "0")) + _
                                         Integer.Parse(checkNull(_attach.KanyuushaMaisuu, "0")) + _
                                         Integer.Parse(checkNull(_attach.DattaishaMaisuu, "0"))).ToString("#,##0")
                Case Else
                    lblTotalPlan.Text = STRHIFUN
                    lblAssuredPlan.Text = STRHIFUN
                    lblSubscriberPlan.Text = STRHIFUN
                    lblSecederPlan.Text = STRHIFUN
            End Select

            Dim dtSurvey As DataTable = _survey.SurveyData
            Dim dr As DataRow()
            dr = dtSurvey.Select("Delete_Division='0'")
            ' Completed counts include only rows whose Delete_Division is '0'. The list buttons
            ' below stay disabled while this count is 0.
            lblTotalComp.Text = dr.Length.ToString("#,##0")

            btnSurveyList_A.Enabled = (lblTotalComp.Text <> "0")
            btnSurveyList_B.Enabled = (lblTotalComp.Text <> "0")
            btnSurveyList_C.Enabled = (lblTotalComp.Text <> "0")

            dr = dtSurvey.Select("Delete_Division='0' and Assured_Division='1'")
            lblAssuredComp.Text = dr.Length.ToString("#,##0")

            dr = dtSurvey.Select("Delete_Division='0' and Assured_Division='2'")
            lblSubscriberComp.Text = dr.Length.ToString("#,##0")

            dr = dtSurvey.Select("Delete_Division='0' and Assured_Division='3'")
            lblSecederComp.Text = dr.Length.ToString("#,##0")

            ' Error counts add the condition Error_Division '1'. Assured_Division 1, 2 and 3 feed
            ' the Assured, Subscriber and Seceder labels respectively.
            dr = dtSurvey.Select("Delete_Division='0' and Error_Division='1'")
            lblTotalError.Text = dr.Length.ToString("#,##0")

            dr = dtSurvey.Select("Delete_Division='0' and Assured_Division='1' and Error_Division='1'")
            lblAssuredError.Text = dr.Length.ToString("#,##0")

            dr = dtSurvey.Select("Delete_Division='0' and Assured_Division='2' and Error_Division='1'")
            lblSubscriberError.Text = dr.Length.ToString("#,##0")

            dr = dtSurvey.Select("Delete_Division='0' and Assured_Division='3' and Error_Division='1'")
            lblSecederError.Text = dr.Length.ToString("#,##0")


            '枚数とかエラー件数とか計算
            If lblTotalError.Text <> "0" OrElse _
               lblTotalPlan.Text <> lblTotalComp.Text OrElse _
               lblAssuredPlan.Text <> lblAssuredComp.Text OrElse _
               lblSubscriberPlan.Text <> lblSubscriberComp.Text OrElse _
               lblSecederPlan.Text <> lblSecederComp.Text Then
                ' Output needs zero errors and each planned label equal to its completed label.
                ' The comparison is on formatted text, so 1,250 planned matches 1,250 completed
                ' because both sides use thousands grouping.
                btnMakeFile.Enabled = False
            Else
                btnMakeFile.Enabled = True
            End If

        Catch ex As Exception
            ' On any failure, output is disabled, all flow panels are hidden, plans show STRHIFUN,
            ' and every count shows 0.
            btnMakeFile.Enabled = False
            pnlUseDivisionA.Visible = False
            pnlUseDivisionB.Visible = False
            pnlUseDivisionC.Visible = False

            lblTotalPlan.Text = STRHIFUN
            lblAssuredPlan.Text = STRHIFUN
            lblSubscriberPlan.Text = STRHIFUN
            lblSecederPlan.Text = STRHIFUN

            lblTotalComp.Text = "0"
            lblAssuredComp.Text = "0"
            lblSubscriberComp.Text = "0"
            lblSecederComp.Text = "0"

            lblTotalError.Text = "0"
            lblAssuredError.Text = "0"
            lblSubscriberError.Text = "0"
            lblSecederError.Text = "0"

        End Try
    End Function
    Private Sub readAttach()
        '------------------------------------------------------------
        '機能：添付書データ読込
        '引数：なし
        '戻値：なし
        '備考：
        '更新：2015/07/27
        '------------------------------------------------------------
        Try
            '納品書枚数を取得するため

            Dim filePath As String = Application.StartupPath & "\..\DATA\" & FileNameMaker.getTenpuhyouInputFileName
            ' The attachment file sits in the DATA folder under the startup folder's parent, named
            ' by FileNameMaker.
            Dim isAttachFileExists As Boolean = IO.File.Exists(filePath)

            If isAttachFileExists = False Then
                '添付書インスタンス生成
                _attach = New Tenpuhyou
                With _attach
                    ' Without a file, a fresh Tenpuhyou is filled from the settings. The
                    ' prefecture name comes from column 2 of prefecture_cd and the era name from
                    ' column 3 of dtCalender. A missing lookup row makes Find return Nothing, and
                    ' the indexing then throws, which is rethrown to the caller.
                    .DataFlg = "1"

                    .KumiaiCode = clsMyIni.AssocNo
                    .KenkouHokenKumiaiMei = clsMyIni.AssocName
                    .ShibuCode = clsMyIni.LodgeNo
                    .ShibuMei = clsMyIni.LodgeName
                    .TodoufukenBangou = clsMyIni.PrefectureNo
                    .TodoufukenMei = dsCode.Tables("prefecture_cd").Rows.Find(clsMyIni.PrefectureNo)(2)
                    .TyousaNendoNen = clsMyIni.Nendo
                    .TyousaNendoGengou = clsMyIni.Nengo

                    .DataSakuseiFlg = clsMyIni.UseDivision

                    .TyousaNendoGengouWamei = dtCalender.Rows.Find(_attach.TyousaNendoGengou)(3)
                End With
            Else
                _attach = getTenpuhyouByFileAndIni()
            End If

        Catch ex As Exception
            '再throw
            Throw
        End Try
    End Sub
    Private Sub readSurvey()
        '------------------------------------------------------------
        '機能：調査票データ読込
        '引数：なし
        '戻値：なし
        '備考：
        '更新：2015/07/30
        '------------------------------------------------------------
        Try
            '調査票データインスタンス生成
            _survey = New clsSurveyData
            ' _survey is replaced before Read, so a failing Read leaves the new instance in place
            ' and rethrows. The first argument is column 4 of the era row as text.
            _survey.Read(dtCalender.Rows.Find(clsMyIni.Nengo)(4).ToString, clsMyIni.Nendo)
        Catch ex As Exception
            '再throw
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Returns arg2 when arg1 is Nothing or empty, otherwise arg1. It defaults blank counts to "0"
    ''' and a blank make date to STRHIFUN.
    ''' </summary>
    Private Function checkNull(ByVal arg1 As String, ByVal arg2 As String) As String
        If String.IsNullOrEmpty(arg1) Then
            Return arg2
        Else
            Return arg1
        End If
    End Function
End Class
