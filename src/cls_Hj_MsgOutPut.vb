'************************************************************************************************
'Description    :メッセージ出力クラス
'************************************************************************************************

Public Class cls_Hj_MsgOutPut
    '------------------------------------------------------------------------------------------------
    'メンバー定数の定義
    '------------------------------------------------------------------------------------------------
    Private Const strMsgType01 As String = "01" '確認（はい・いいえ）
    ''' <summary>
    ''' These codes, together with strMsgType01, are compared with the second and third characters
    ''' of a message ID, so "M03005" selects "03", the error style.
    ''' </summary>
    Private Const strMsgType02 As String = "02" '警告
    Private Const strMsgType03 As String = "03" 'エラー
    Private Const strMsgType04 As String = "04" '情報
    Private Const strMsgType05 As String = "05" 'アイコンなし
    Private Const strSystemTitle As String = "健康保険被保険者実態調査　調査票等作成支援システム" 'メッセージBOXタイトル
    ''' <summary>
    ''' Resource message texts may contain these markers, and gl_DispMsgbox replaces each one with
    ''' the matching optional argument only when that argument is not blank.
    ''' </summary>
    Private Const strSETXXXX As String = "XXXX"                                                 '置換文字XXXX
    Private Const strSETYYYY As String = "YYYY"                                                 '置換文字YYYY
    Private Const strSETZZZZ As String = "ZZZZ"                                                 '置換文字ZZZZ
    'ログ出力時タイトル
    Private Const strHedderTitle1 As String = "   ====================================================== "
    Private Const strHedderTitle2 As String = "    健康保険被保険者実態調査　調査票等作成支援システム  "
    ''' <summary>
    ''' This is not Const, unlike the other title parts, because New appends the era text and year
    ''' to it and setMemTile later replaces XXXX with the log kind.
    ''' </summary>
    Private strHedderTitle3 As String = "   ◆◇◆ XXXX ログ ◆◇◆ "
    Private Const strHedderTitle4 As String = "   ■ 実行日   :"
    Private Const strHedderTitle5 As String = "   ■ 実行時間 :"
    '------------------------------------------------------------------------------------------------
    'メンバー変数の定義（グローバル）
    '------------------------------------------------------------------------------------------------
    Private strMemLog As String 'ログ              （クラス内作成時に初期化）
    ''' <summary>
    ''' strMemLog collects each logged message text followed by a line break until gl_setMemInit
    ''' clears it. strMemLogTitle is rebuilt by setMemTile each time gl_DispMem opens a log window.
    ''' </summary>
    Private strMemLogTitle As String 'ログタイトル      （クラス内作成時に初期化）
    '------------------------------------------------------------------------------------------------
    'メソッドの定義（パブリック）
    '------------------------------------------------------------------------------------------------

    '--------------------------------------
    'メソッド名：クラス「New()」処理 
    '機能：各変数の初期化を行う
    '戻り値：　無し
    '--------------------------------------
    Public Sub New()
        ' The suffix is added only when both shared objects exist, both ini values are non-empty
        ' and the calendar has a row for the era. Otherwise the title keeps no year part. Column 3
        ' of that row supplies the text placed before the year.
        If Not clsMyIni Is Nothing And Not dtCalender Is Nothing Then
            If clsMyIni.Nengo <> "" And clsMyIni.Nendo <> "" And dtCalender.Rows.Find(clsMyIni.Nengo) IsNot Nothing Then
                strHedderTitle3 = "   ◆◇◆ XXXX ログ ◆◇◆ （" & dtCalender.Rows.Find(clsMyIni.Nengo).Item(3) & clsMyIni.Nendo & "年度版）"
            End If
        End If
    End Sub
    '--------------------------------------
    'メソッド名：「gl_DispMsgbox」処理
    '機能:メッセージIDを基にメッセージの取得、
    '    「メッセージIDの種類」を判定してメッセージタイプを取得
    '    その後、メッセージが出るようにフラグを設定
    'i_strErrCd As String：出力メッセージID
    '戻り値：　メッセージボックスの戻り値
    '--------------------------------------
    Public Function gl_DispMsgbox(i_strMsgboxFlg As String, _
                                  i_strLogFlg As String, _
                                  i_strErrCd As String, _
                                  ByRef o_strOutMsg As String, _
                                  Optional i_strMsgX As String = "", _
                                  Optional i_strMsgY As String = "", _
                                  Optional i_strMsgZ As String = "") As Integer
        ' Both style variables start at 0, which equals MsgBoxStyle.OkOnly with no icon, and type
        ' "05" sets neither, so it shows a plain OK box.
        Dim intButtonStyle As Integer, intIconStyle As Integer
        Dim blnUnknownType As Boolean = False         '変数定義 
        Dim strMsgType As String = "" '変数定義
        Dim strMsgStr As String = ""  '変数定義
        ' 3 is the value of MsgBoxResult.Abort, which neither a YesNo box nor an OkOnly box
        ' returns. The function returns it when the type is unknown, when the text is missing and
        ' when any exception occurs.
        Dim intMsgboxValue As Integer = 3
        Try
            'メッセージIDの種類を判定
            strMsgType = i_strErrCd.Substring(1, 2)
            ' An ID shorter than three characters makes Substring throw, and the Catch below then
            ' shows the M03005 box and returns 3.
            Select Case strMsgType
                Case strMsgType01 '確認（はい・いいえ）をセット
                    intButtonStyle = MsgBoxStyle.YesNo  'はい・いいえボタン
                    intIconStyle = MsgBoxStyle.Question '問い合わせアイコン
                Case strMsgType02 '警告アイコンをセット
                    intButtonStyle = MsgBoxStyle.OkOnly 'OKボタン
                    intIconStyle = MsgBoxStyle.Exclamation '警告アイコン
                Case strMsgType03 'エラーアイコンをセット
                    intButtonStyle = MsgBoxStyle.OkOnly 'OKボタン
                    intIconStyle = MsgBoxStyle.Critical 'エラーアイコン
                Case strMsgType04 '情報アイコンをセット
                    intButtonStyle = MsgBoxStyle.OkOnly 'OKボタン
                    intIconStyle = MsgBoxStyle.Information '情報アイコン
                Case strMsgType05
                Case Else 'その他は出力しない
                    blnUnknownType = True
            End Select
            'メッセージ出力
            If blnUnknownType = False Then

                ' GetString returns Nothing for an ID with no resource. VB treats Nothing as equal
                ' to "", so the check below sends that case to the branch that returns 3 without
                ' showing a box.
                strMsgStr = My.Resources.resMessage.ResourceManager.GetString(i_strErrCd)
                If strMsgStr <> "" Then

                    '変数が渡されていた場合、変数を代入。
                    If Trim(i_strMsgX) <> "" Then
                        strMsgStr = strMsgStr.Replace(strSETXXXX, i_strMsgX)
                    End If
                    '変数が渡されていた場合、変数を代入。
                    If Trim(i_strMsgY) <> "" Then
                        strMsgStr = strMsgStr.Replace(strSETYYYY, i_strMsgY)
                    End If
                    '変数が渡されていた場合、変数を代入。
                    If Trim(i_strMsgZ) <> "" Then
                        strMsgStr = strMsgStr.Replace(strSETZZZZ, i_strMsgZ)
                    End If

                    ' When the box flag is anything other than "1", no box appears, but the text
                    ' can still be logged and returned. The result is Ok even for a YesNo type.
                    If i_strMsgboxFlg = "1" Then
                        'メッセージ出力
                        intMsgboxValue = MsgBox(strMsgStr, intButtonStyle Or intIconStyle, strSystemTitle)
                    Else
                        intMsgboxValue = MsgBoxResult.Ok
                    End If

                    ' Logging does not depend on the box flag. Entries are shown only later by
                    ' gl_DispMem and remain until gl_setMemInit clears them.
                    If i_strLogFlg = "1" Then
                        '表示されたエラーメッセージをログ保存用変数に設定する。
                        strMemLog &= strMsgStr & vbCrLf
                    End If

                    '返却用変数に出すメッセージ値を返す。
                    o_strOutMsg = strMsgStr

                Else
                    ' o_strOutMsg is left unchanged on this path, when the type is unknown and
                    ' when an exception occurs; it is set only when the resource text was found.
                    intMsgboxValue = 3
                End If
            End If
        Catch ex As Exception
            'メッセージ出力
            MsgBox(My.Resources.resMessage.M03005, MsgBoxStyle.Critical, strSystemTitle)
            ' The fallback box reads resource M03005 directly instead of calling gl_DispMsgbox
            ' again, so a failure in this method does not recurse.
            intMsgboxValue = 3
        End Try
        Return intMsgboxValue


    End Function

    '--------------------------------------
    'メソッド名：「gl_DispMsgbox」処理
    '機能:メッセージIDを基にメッセージの取得、
    '    「メッセージIDの種類」を判定してメッセージタイプを取得
    '    その後、例外の発生箇所を付けてメッセージを表示
    'i_strErrCd As String：出力メッセージID
    '戻り値：　メッセージボックスの戻り値
    '--------------------------------------
    Public Function gl_DispMsgbox(i_strErrCd As String, ByRef i_ex As Exception, Optional i_strMsgX As String = "", Optional i_strMsgY As String = "", Optional i_strMsgZ As String = "") As Integer
        ' This overload always shows the box when the text is found, never logs and has no output
        ' text. It appends the file and line of one exception frame to the message.
        Dim intButtonStyle As Integer, intIconStyle As Integer
        Dim blnUnknownType As Boolean = False         '変数定義 
        Dim strMsgType As String = "" '変数定義
        Dim strMsgStr As String = ""  '変数定義
        Dim intMsgboxValue As Integer = 3
        Try
            'メッセージIDの種類を判定
            strMsgType = i_strErrCd.Substring(1, 2)
            Select Case strMsgType
                Case strMsgType01 '確認（はい・いいえ）をセット
                    intButtonStyle = MsgBoxStyle.YesNo  'はい・いいえボタン
                    intIconStyle = MsgBoxStyle.Question '問い合わせアイコン
                Case strMsgType02 '警告アイコンをセット
                    intButtonStyle = MsgBoxStyle.OkOnly 'OKボタン
                    intIconStyle = MsgBoxStyle.Exclamation '警告アイコン
                Case strMsgType03 'エラーアイコンをセット
                    intButtonStyle = MsgBoxStyle.OkOnly 'OKボタン
                    intIconStyle = MsgBoxStyle.Critical 'エラーアイコン
                Case strMsgType04 '情報アイコンをセット
                    intButtonStyle = MsgBoxStyle.OkOnly 'OKボタン
                    intIconStyle = MsgBoxStyle.Information '情報アイコン
                Case strMsgType05
                Case Else 'その他は出力しない
                    blnUnknownType = True
            End Select
            'メッセージ出力
            If blnUnknownType = False Then

                ' As in the other overload, an ID without resource text shows no box and returns
                ' 3.
                strMsgStr = My.Resources.resMessage.ResourceManager.GetString(i_strErrCd)
                If strMsgStr <> "" Then

                    '変数が渡されていた場合、変数を代入。
                    If Trim(i_strMsgX) <> "" Then
                        strMsgStr = strMsgStr.Replace(strSETXXXX, i_strMsgX)
                    End If
                    '変数が渡されていた場合、変数を代入。
                    If Trim(i_strMsgY) <> "" Then
                        strMsgStr = strMsgStr.Replace(strSETYYYY, i_strMsgY)
                    End If
                    '変数が渡されていた場合、変数を代入。
                    If Trim(i_strMsgZ) <> "" Then
                        strMsgStr = strMsgStr.Replace(strSETZZZZ, i_strMsgZ)
                    End If

                    ' Passing True asks for file names and line numbers, which frames carry only
                    ' when symbol files are available. Without symbols the message is shown with
                    ' no location.
                    Dim st As New System.Diagnostics.StackTrace(i_ex, True)
                    Dim i As Integer
                    ' Walks from the outermost frame toward the throw site and stops at the first
                    ' frame that has no file name. Frame i + 1 is the next frame with a file. If
                    ' every frame has a file, i ends at -1 and frame 0, the throw site, is used.
                    ' If the outermost frame has none, or there is no frame, no file and line are
                    ' added.
                    For i = st.FrameCount - 1 To 0 Step -1
                        If st.GetFrame(i).GetFileName() = Nothing Then
                            Exit For
                        End If
                    Next
                    ' Example with four frames: if only frame 3 lacks a file, the loop stops at i
                    ' = 3, and i + 1 = 4 is not below FrameCount, so nothing is added; if only
                    ' frame 1 lacks a file, frame 2 is reported.
                    If i + 1 < st.FrameCount Then
                        strMsgStr = strMsgStr & _
                        vbCrLf & "[File:" & System.IO.Path.GetFileName(st.GetFrame(i + 1).GetFileName()) & "] " & _
                                 "[Line:" & st.GetFrame(i + 1).GetFileLineNumber() & "]"
                    End If
                    'メッセージ出力
                    intMsgboxValue = MsgBox(strMsgStr, intButtonStyle Or intIconStyle, strSystemTitle)

                Else
                    intMsgboxValue = 3
                End If
            End If
        Catch ex As Exception
            'メッセージ出力
            MsgBox(My.Resources.resMessage.M03005, MsgBoxStyle.Critical, strSystemTitle)
            intMsgboxValue = 3
        End Try
        Return intMsgboxValue


    End Function

    ' --------------------------------------
    ' メソッド名：「gl_DispMem」処理
    ' 機能:ログを表示する画面を開く
    ' 引数：ログ種別、実行時間
    ' 戻り値：無し
    ' --------------------------------------
    Public Function gl_DispMem(i_memType As String, i_executionTime As String) As Boolean
        ' Only log types "1" and "2" open the window. The result is never assigned, so the
        ' function returns False; an error is shown in a box.
        Dim strMemDisp As String = "" ' メッセージデータ

        Try
            '初期処理
            If i_memType = "1" Or i_memType = "2" Then
                '各履歴の場合
                'メモリタイトルをセット
                setMemTile(i_memType, i_executionTime)

                ' The title built by setMemTile comes first, followed by every message logged
                ' since the last gl_setMemInit.
                strMemDisp = strMemLogTitle + vbCrLf + strMemLog
                ' The form is shown modally, so this call returns only after the user closes it,
                ' and Dispose then releases the form.
                Dim MemFrm As New frmMemoryOut
                With MemFrm
                    .SetData = strMemDisp
                    .ShowDialog()
                    .Dispose()
                End With
            End If

        Catch ex As Exception
            ' The exception message is substituted for XXXX in message M03002, and the exception
            ' overload adds the source file and line when they are known.
            gl_DispMsgbox("M03002", ex, ex.Message)
        End Try

    End Function


    '--------------------------------------
    'メソッド名：「setMemTile」処理
    '機能:タイトル用の変数に文字を追加する
    'i_memType As String：ログ種別
    'i_executionTime As String：実行時間
    '戻り値：　無し
    '--------------------------------------
    Private Sub setMemTile(i_memType As String, i_executionTime As String)
        ' getMyCulture supplies a Gregorian calendar in its localized form, so "ddd" gives the
        ' abbreviated weekday name of the application's culture.
        Dim nowStr As String = Now.ToString("yyyy年MM月dd日（ddd）", getMyCulture)
        Dim StrHeader3 As String = ""

        ' Only types 1 and 2 set the third header, and any other type would leave it empty;
        ' gl_DispMem calls this method only for those two types.
        If i_memType = "1" Then
            'データ受付用
            StrHeader3 = strHedderTitle3.Replace(strSETXXXX, "データ受付処理")
        ElseIf i_memType = "2" Then
            '調査票印刷
            StrHeader3 = strHedderTitle3.Replace(strSETXXXX, "調査票   印刷")

        End If

        'タイトル側の設定
        strMemLogTitle = strHedderTitle1 + vbCrLf
        ' The title is laid out as a rule line, the system name, a rule line and a blank line,
        ' then the log heading, then the run date and the caller's execution time, with a blank
        ' line after each block.
        strMemLogTitle += strHedderTitle2 + vbCrLf
        strMemLogTitle += strHedderTitle1 + vbCrLf + vbCrLf
        strMemLogTitle += StrHeader3 + vbCrLf + vbCrLf
        strMemLogTitle += strHedderTitle4 & nowStr + vbCrLf
        strMemLogTitle += strHedderTitle5 & i_executionTime + vbCrLf + vbCrLf

    End Sub

    ''' <summary>
    ''' Clears the collected log and its title. gl_DispMsgbox only appends, so call this before a
    ''' run whose messages should start a fresh log.
    ''' </summary>
    Public Sub gl_setMemInit()
        strMemLog = ""
        strMemLogTitle = ""
    End Sub
End Class
