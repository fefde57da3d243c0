' Event handlers and mode properties for a survey entry form. The caller sets RecordNumber and
' EditMode, and Load then reads the stored fields. Load builds the lists and the header, loads the
' error tables, takes the survey data from the owner form, branches on the mode, and finally
' records the loaded form state. FormClosing asks for confirmation when ConfirmChangeData reports
' a difference. The other handlers reset the background colour of the card textboxes and recompute
' the age label whenever the era, year or month of the birth date changes.
Partial Public Class frmSurvey
    Inherits System.Windows.Forms.Form

#Region "プロパティ"

    ''' <summary>
    ''' レコードナンバー
    ''' </summary>
    Public Property RecordNumber() As String
        Get            'プロパティ取得用
            ' Must be set before the form is shown, because Load passes it to Convert in the
            ' update and delete modes.
            RecordNumber = m_strRecordNumber
        End Get
        Set(ByVal Value As String)  'プロパティ格納用
            ' Only stored here; nothing is validated until Load uses the value.
            m_strRecordNumber = Value
        End Set
    End Property


    ''' <summary>
    ''' 点検モード
    ''' </summary>
    Public Property EditMode() As Integer
        Get            'プロパティ取得用
            ' Must be set before Load runs. Any value other than Update or Delete is handled
            ' as a new record.
            EditMode = m_intEditMode
        End Get
        Set(ByVal Value As Integer)  'プロパティ格納用
            ' Load also passes this value to the operation label and colour helpers, so it affects
            ' the display as well as the branch.
            m_intEditMode = Value
        End Set
    End Property

#End Region

#Region "イベント"

    ''' <summary>
    ''' 「frmSurvey」のLoadイベント
    ''' </summary>
    Private Sub frmSurvey_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The owner must be a frmSearchData, because the CType below fails for any other owner and
        ' the exception is rethrown from this handler.
        Try
            'コンボボックスデータリスト設定
            SetComboBoxList()
            'フォーム画面初期化
            InitializeForm()
            '被扶養者履歴情報初期化
            InitializeHistory()

            '基本情報の表示
            lblBaseInfo.Text = "【" _
                                & dtCalender.Rows.Find((clsMyIni.Nengo()))(3) _
                                & clsMyIni.Nendo _
                                & "年度  " _
                                & clsMyIni.PrefectureNo _
                                & "：" _
                                & dsCode.Tables("prefecture_cd").Rows.Find(clsMyIni.PrefectureNo())(2) _
                                & "  " _
                                & clsMyIni.AssocNo _
                                & "：" _
                                & clsMyIni.AssocName _
                                & "  " _
                                & clsMyIni.LodgeNo _
                                & "：" _
                                & clsMyIni.LodgeName _
                                & "】"

            'エラーデータのロード(最初にロードしないとエラー参照できない！)
            m_objErrTable = New clsErrTable(Application.StartupPath & "\..\TABLE\", Application.StartupPath & "\..\ERR_MSG\")
            '一時記憶データクラスのインスタンス生成
            m_objSurveyData = CType(Me.Owner, frmSearchData).SurveyData

            '状態ラベル編集
            With lblOperation
                ' The label text and its background colour both come from the same mode value, so
                ' they always match.
                .Text = clsMyWording.getOperationLabel(m_intEditMode)
                .BackColor = clsMyColor.getOperationBackColor(m_intEditMode)
            End With

            'モード別の各種操作
            Select Case m_intEditMode

                ' This case differs from Delete only in that it skips LockSurveyItem.
                Case clsMyVariable.OperationId.Update      '新規処理は以下の処理は行わない

                    '表示用構造体の再設定(レコード,要素毎)
                    Dim objSurveyBase As Tyousahyou = m_objSurveyData.Convert(m_strRecordNumber)
                    'データ復元(基本情報・被扶養者情報)
                    Call ShowFormData(objSurveyBase)
                    ' In update mode the error display runs directly after the data is restored,
                    ' because no locking step comes in between.
                    Call ShowErrorData(True)
                    ' The operation buttons are set after the data and errors are shown in every
                    ' branch, so their state reflects the restored record.
                    Call ControlOperatioButton()

                Case clsMyVariable.OperationId.Delete      '基本情報(上段)の編集を行い、ここでは以下の操作は行わない

                    '表示用構造体の再設定(レコード,要素毎)
                    Dim objSurveyBase As Tyousahyou = m_objSurveyData.Convert(m_strRecordNumber)
                    'データ復元(基本情報・被扶養者情報)
                    Call ShowFormData(objSurveyBase)
                    'ロックなどの処理
                    Call LockSurveyItem()
                    '該当するエラー項目の編集解除をエラー表示で行うため、最後の処理に
                    Call ShowErrorData(True)
                    Call ControlOperatioButton()

                ' Every value not matched above, not only Insert, falls through to here.
                Case Else                    'clsMyVariable.OperationId.Insert

                    '組合・事業所・番号を初期フォーカス項目に初期表示
                    txtNowPrefectureNumber.Text = clsMyIni.PrefectureNo()
                    ' A new record starts with the prefecture, association and lodge numbers taken
                    ' from the ini settings.
                    txtNowAssoc.Text = clsMyIni.AssocNo()
                    txtNowLodge.Text = clsMyIni.LodgeNo()
                    Call ControlOperatioButton()
                    '初期表示枠の登録のみ行わせる(フォーカス移動時の修正フラグでデータ蓄積されてしまうための回避処理)
                    dgvDependentList.Rows(0).ReadOnly = False

            End Select

            ' This runs for every mode, after the branch has filled or prefilled the fields.
            Call ShowBaseInformation()

            ' Called last so the snapshot in m_LoadFormData holds every value Load has set,
            ' including the ini defaults for a new record.
            Call GetFormData(m_LoadFormData)

        Catch ex As Exception
            ' The exception is rethrown unchanged, so Load shows no message box of its own, unlike
            ' the other handlers here.
            Throw
        End Try

    End Sub


    Private Sub frmSurvey_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Any exception, including one from the message box, is swallowed so that closing
        ' continues.
        Try
            '同じデータであれば、問題ない
            If ConfirmChangeData() = True Then
            Else
                'Noであればキャンセルする
                m_intMsgReturn = m_objMessage.gl_DispMsgbox("1", "2", "M01102",
                            m_strMessage, "", "", "")
                ' Only a No answer cancels the close; any other result lets the form close and
                ' discards the changes.
                If m_intMsgReturn = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                End If

            End If


        Catch ex As Exception
            'アプリケーション終了時は、処理を継続する
        End Try

    End Sub

    ''' <summary>
    ''' 被扶養者証記号枝番 TEXTBOX Enabled Changedイベント
    ''' </summary>
    ''' <remarks>
    ''' 入力不要エリアに青色がつくため、OSのデフォルト色である水色に変更する
    ''' </remarks>
    Private Sub txtInsuranceCard_Code_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsuranceCard_Code.EnabledChanged

        Try

            ' This runs on both enabling and disabling, so the textbox always gets the normal
            ' error-type colour whatever its new state.
            CType(sender, TextBox).BackColor = clsMyColor.getErrorTypeBackColor(ERRTYPE_NORMAL)

        Catch ex As Exception

            ' Any failure while setting the colour is reported with message M03001 and the
            ' exception text.
            Call m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")

        End Try

    End Sub

    ''' <summary>
    ''' 被扶養者証番号 TEXTBOX Enabled Changedイベント
    ''' </summary>
    ''' <remarks>
    ''' 入力不要エリアに青色がつくため、OSのデフォルト色である水色に変更する
    ''' </remarks>
    Private Sub txtInsuranceCard_Number_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsuranceCard_Number.EnabledChanged

        Try

            ' Same colour rule as the card code textbox.
            CType(sender, TextBox).BackColor = clsMyColor.getErrorTypeBackColor(ERRTYPE_NORMAL)

        Catch ex As Exception

            Call m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")

        End Try

    End Sub


    ''' <summary>
    ''' 生年月_元号 COMBOBOX 入力イベント
    ''' </summary>
    ''' <remarks>
    ''' 指定年月の時点での年齢を計算して表示する
    ''' </remarks>
    Private Sub cmbBirthDate_Era_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBirthDate_Era.SelectedIndexChanged

        Try

            With CType(sender, ComboBox)

                ' The age is recalculated only when SelectedValue is a String; when it is Nothing
                ' or another object type, the label is left unchanged.
                If TypeOf .SelectedValue Is String Then

                    ' The era comes from the combo itself, while the year and month are read from
                    ' their textboxes as they stand.
                    Me.lblBirthDate_Age.Text = GetBirthDateAge(CType(.SelectedValue, String), txtBirthDate_Year.Text, txtBirthDate_Month.Text)

                End If

            End With

        Catch ex As Exception

            Call m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")

        End Try

    End Sub

    ''' <summary>
    ''' 生年月_年 TextBox Lost Focus イベント
    ''' </summary>
    ''' <remarks>
    ''' 指定年月の時点での年齢を計算して表示する
    ''' </remarks>
    Private Sub txtBirthDate_Year_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBirthDate_Year.LostFocus

        Try
            With Me
                ' There is no type check here: a non-String era value makes the CType throw, and
                ' the error is reported below. Nothing is passed through as Nothing.
                Me.lblBirthDate_Age.Text = GetBirthDateAge(CType(.cmbBirthDate_Era.SelectedValue, String), .txtBirthDate_Year.Text, .txtBirthDate_Month.Text)

            End With

        Catch ex As Exception

            Call m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")

        End Try

    End Sub

    ''' <summary>
    ''' 生年月_月 TextBox Lost Focus イベント
    ''' </summary>
    ''' <remarks>
    ''' 指定年月の時点での年齢を計算して表示する
    ''' </remarks>
    Private Sub txtBirthDate_Month_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBirthDate_Month.LostFocus

        Try

            With Me
                ' This is the same call as in the year handler, so the age is refreshed whichever
                ' of the three birth-date inputs changes last.
                Me.lblBirthDate_Age.Text = GetBirthDateAge(CType(.cmbBirthDate_Era.SelectedValue, String), .txtBirthDate_Year.Text, .txtBirthDate_Month.Text)

            End With


        Catch ex As Exception

            ' Errors from the age calculation are shown to the user instead of being propagated.
            Call m_objMessage.gl_DispMsgbox("M03001", ex, ex.Message, "", "")

        End Try

    End Sub


#End Region


End Class
