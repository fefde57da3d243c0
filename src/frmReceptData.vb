''' <summary>
''' Reads a received data file, logs every read error with its row, and only when the read finds no
''' error sets error codes on the records and replaces the data files. receptData chooses the reader
''' from the use division and collects all of its messages in _msgOut. btnOK_Click asks for
''' confirmation, runs the reception, then shows that log. It returns OK only when the files were
''' written, so the caller knows to reread them.
''' </summary>
Public Class frmReceptData

#Region "メンバー定義"
    'メッセージ処理クラス宣言（受付ログもこのインスタンスに溜まる）
    Private _msgOut As New cls_Hj_MsgOutPut()

    Private _strErr As String
    ''' <summary>
    ''' Holds the answer to the latest confirmation; any answer but Yes ends the click without
    ''' reading anything.
    ''' </summary>
    Private _rtnMsg As MsgBoxResult
#End Region

    '======================================
    'フォームLOAD時処理
    '======================================
    Private Sub frmReceptData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームタイトル
        Me.Text = Application.ProductName & " Ver" & Application.ProductVersion.ToString

        '利用方法（B:調査票データ受付版 / C:添付書・調査票データ受付版）
        lblUseDivisionName.Text = clsMyWording.getUseDivisionAbbr(clsMyIni.UseDivision)
    End Sub

#Region "イベント処理"
    '参照ボタン押下時処理
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        Try
            If ofdReceptData.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtFilePath.Text = ofdReceptData.FileName
            End If
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03002", ex, ex.Message, "", "")
        End Try
    End Sub

    '受付ボタン押下時処理
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Stays empty until both confirmations pass, so an empty value after the Try means nothing
        ' was received and no log is shown.
        Dim startTime As String = String.Empty
        Dim errorList As ArrayList = Nothing
        Try
            '必須チェック
            If String.IsNullOrEmpty(txtFilePath.Text) Then
                _msgOut.gl_DispMsgbox("1", "2", "M05016", _strErr, "", "", "")
                txtFilePath.Select()
                Exit Sub
            End If

            '受付確認
            _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01203", _strErr, "", "", "")
            If _rtnMsg <> MsgBoxResult.Yes Then Exit Sub

            ' The received surveys replace the survey file as a whole.
            If IO.File.Exists(Application.StartupPath & PATH_DATA & FileNameMaker.getTyousahyouInputFileName) Then
                ' Asked only when a survey file already exists, because the reception replaces it
                ' entirely.
                _rtnMsg = _msgOut.gl_DispMsgbox("1", "2", "M01204", _strErr, "", "", "")
                If _rtnMsg <> MsgBoxResult.Yes Then Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            ' Set before receptData, so a reception that throws still shows its log, and errorList
            ' stays Nothing, giving Cancel.
            startTime = Now.ToString("HH:mm:ss", getMyCulture())
            errorList = receptData(txtFilePath.Text)
        Catch ex As Exception
            _msgOut.gl_DispMsgbox("M03201", ex, ex.Message, "", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' Reached only when the reception ran: the log is shown, and only a reception that wrote
        ' the data returns OK so that the menu rereads it.
        If String.IsNullOrEmpty(startTime) Then Exit Sub
        _msgOut.gl_DispMem("1", startTime)
        ' An empty list comes back only after every write and the settings save succeeded.
        If errorList IsNot Nothing AndAlso errorList.Count = 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    '戻るボタン押下時処理
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'フォーム破棄
        Me.Close()
    End Sub
#End Region

#Region "メソッド"
    '========================================
    '名前：receptData()
    '機能：データ受付処理（読込・ログ出力・書込）
    '引数：filePath 受付ファイル
    '返値：ErrorList（String() {メッセージID, 行}）。空の場合のみ書込済み
    '備考：メッセージはログにのみ溜める。ログ画面は呼出側で表示する。
    '========================================
    Friend Function receptData(ByVal filePath As String) As ArrayList
        ' UseDivision "3" reads attachment and survey data together; any other value reads surveys
        ' only and leaves the attachment file alone.
        Dim isAttachRecept As Boolean = (clsMyIni.UseDivision = "3")
        Dim reader As FileReader
        Dim readData As Hashtable
        Dim errorList As ArrayList

        _msgOut.gl_setMemInit()

        'C:添付書＋調査票、B:調査票のみ
        If isAttachRecept Then
            reader = SurveyFilesAccessersFactory.getOutPutFileReaderTenpuAndTyousa
        Else
            reader = SurveyFilesAccessersFactory.getOutPutFileReaderTyousaOnly
        End If
        readData = reader.read(filePath)
        ' readData carries "ErrorList" (String() {message ID, row}), the "Tyousahyou" list and,
        ' for the combined reader, "Tenpuhyou".
        errorList = readData("ErrorList")

        'エラーは行番号付きでログへ
        For Each errInfo As String() In errorList
            _msgOut.gl_DispMsgbox("2", "1", errInfo(0), _strErr, errInfo(1), "", "")
        Next
        ' Any read error returns before writing, so the existing data files stay as they were;
        ' M05018 closes the log.
        If errorList.Count > 0 Then
            _msgOut.gl_DispMsgbox("2", "1", "M05018", _strErr, "", "", "")
            Return errorList
        End If

        Try
            'エラー区分を設定して書込
            Dim setter As New ErrorValuesSetter
            Dim dataPath As String = Application.StartupPath & PATH_DATA
            ' Error codes are set on every record before the writers run, so the written files
            ' carry them.
            For Each tyousa As Tyousahyou In CType(readData("Tyousahyou"), ArrayList)
                setter.setErrorCodeForTyousahyou(tyousa)
            Next
            If isAttachRecept Then
                Dim tenpu As Tenpuhyou = readData("Tenpuhyou")
                setter.setErrorCodeForTenpuhyou(tenpu)
                ' The attachment file is written before the survey file.
                SurveyFilesAccessersFactory.getTenpuhyouInputFileWriter.write(readData, dataPath)
            End If
            SurveyFilesAccessersFactory.getTyousahyouInputFileWriter.write(readData, dataPath)

            '提出ファイルは未作成扱い（添付書作成後と同じ）
            clsMyIni.MakeDate = STRHIFUN
            clsMyIni.Save()
        Catch
            ' Logged and rethrown, so btnOK_Click shows M03201, then the log, and returns Cancel.
            _msgOut.gl_DispMsgbox("2", "1", "M05020", _strErr, "", "", "")
            Throw
        End Try

        _msgOut.gl_DispMsgbox("2", "1", "M05019", _strErr, "", "", "")
        Return errorList
    End Function
#End Region

End Class
