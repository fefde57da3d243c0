''' <summary>
''' Works out the error category and the error message list for a cover sheet (Tenpuhyou) or a
''' survey sheet (Tyousahyou). Each method turns the sheet into a CSV line with OuPutFileWriter and
''' gives it to cls_Hj_Datacheck, along with the year from clsMyIni. It then looks up every error
''' number that the check reports in a clsErrTable, which reads its tables from the TABLE and
''' ERR_MSG folders beside the application folder. The two setters store the lowest leading digit of
''' the error types in ErrorKubun. getErrorMessageList returns one entry per reported error.
''' </summary>
Public Class ErrorValuesSetter

    ''' <summary>
    ''' 帳票に付与されているエラーコードを取得してセット
    ''' </summary>
    ''' <param name="_tenpuyou">附票</param>
    Public Sub setErrorCodeForTenpuhyou(ByRef _tenpuyou As Tenpuhyou)
        ' Function code "1" goes to getErrInf with each error number; the survey sheet methods
        ' below pass "2" instead.
        Dim strFuncCode As String = "1"                                             '機能コード

        Dim cls_hj_DataCheck As New cls_Hj_Datacheck                                'データチェック

        Dim strERRORFLG As String = "0"

        Dim cls_ErrTable As clsErrTable

        cls_ErrTable = New clsErrTable(Application.StartupPath & "\..\TABLE\", _
                                       Application.StartupPath & "\..\ERR_MSG\")


        cls_hj_DataCheck.CheckYear = clsMyIni.Nendo

        Dim fWriter As New OuPutFileWriter
        ' The check sees the same text that write puts on the first line of the output file, since
        ' both use getTenpuhyouCSV.
        cls_hj_DataCheck.RecordData = fWriter.getTenpuhyouCSV(_tenpuyou)

        'データチェック
        If cls_hj_DataCheck.errCheck = False Then
            ' When errCheck returns False, the category is "0" and no error table lookup takes
            ' place.
            _tenpuyou.ErrorKubun = strERRORFLG
            Exit Sub
        End If

        ' ErrorKubun keeps the smallest first digit found among the error types, starting from 3.
        ' If the types start with "2" and "1", the result is 1. If ErrAllNum is 0, it stays 3.
        Dim ErrorKubun As Integer = 3

        'エラーコードの取得
        For lCount As Integer = 0 To cls_hj_DataCheck.ErrAllNum - 1
            cls_ErrTable.getErrInf(cls_hj_DataCheck.ErrNo(lCount), strFuncCode)

            ' Substring(0, 1) throws on an empty strErrType, and Integer.Parse throws when the
            ' first character is not a digit. In either case the exception leaves the method and
            ' ErrorKubun is not set.
            If ErrorKubun > Integer.Parse(cls_ErrTable.Errinf.strErrType.Substring(0, 1)) Then
                ErrorKubun = Integer.Parse(cls_ErrTable.Errinf.strErrType.Substring(0, 1))
            End If
        Next

        _tenpuyou.ErrorKubun = CStr(ErrorKubun)


    End Sub

    ''' <summary>
    ''' 調査票に付与されているエラーコードを取得しセット
    ''' </summary>
    ''' <param name="_tyousahyou">調査票</param>
    Public Sub setErrorCodeForTyousahyou(ByRef _tyousahyou As Tyousahyou)
        Dim strFuncCode As String = "2"                                             '機能コード

        Dim cls_hj_DataCheck As New cls_Hj_Datacheck                                'データチェック

        Dim strERRORFLG As String = "0"

        Dim cls_ErrTable As clsErrTable

        cls_ErrTable = New clsErrTable(Application.StartupPath & "\..\TABLE\", _
                                       Application.StartupPath & "\..\ERR_MSG\")


        cls_hj_DataCheck.CheckYear = clsMyIni.Nendo

        Dim fWriter As New OuPutFileWriter
        ' The record goes through getTyousahyouCSV, so empty symbol, number, staff count and bonus
        ' fields have already been turned into "0".
        cls_hj_DataCheck.RecordData = fWriter.getTyousahyouCSV(_tyousahyou)

        'データチェック
        If cls_hj_DataCheck.errCheck = False Then
            _tyousahyou.ErrorKubun = strERRORFLG
            Exit Sub
        End If

        Dim ErrorKubun As Integer = 3

        'エラーコードの取得
        For lCount As Integer = 0 To cls_hj_DataCheck.ErrAllNum - 1
            cls_ErrTable.getErrInf(cls_hj_DataCheck.ErrNo(lCount), strFuncCode)

            If ErrorKubun > Integer.Parse(cls_ErrTable.Errinf.strErrType.Substring(0, 1)) Then
                ErrorKubun = Integer.Parse(cls_ErrTable.Errinf.strErrType.Substring(0, 1))
            End If
        Next

        ' The result is one of "0" to "3" only when every error type starts with a digit from 0 to
        ' 3; a larger digit never lowers the starting value of 3.
        _tyousahyou.ErrorKubun = CStr(ErrorKubun)


    End Sub

    ''' <summary>
    ''' 調査票に付与されておるエラーメッセージを取得しリストで返す。
    ''' </summary>
    ''' <param name="_tyousahyou">調査票</param>
    ''' <returns>エラーメッセージリスト（ArrayList）</returns>
    Public Function getErrorMessageList(ByRef _tyousahyou As Tyousahyou) As ArrayList

        Dim strFuncCode As String = "2"   '機能コード

        Dim cls_hj_DataCheck As New cls_Hj_Datacheck     'データチェック

        'エラー情報クラス
        Dim cls_ErrTable As clsErrTable

        'エラーメッセージリスト
        Dim lstErrMsg As New ArrayList
        Dim errmsg As String = ""
        cls_ErrTable = New clsErrTable(Application.StartupPath & "\..\TABLE\", _
                                       Application.StartupPath & "\..\ERR_MSG\")


        cls_hj_DataCheck.CheckYear = clsMyIni.Nendo

        Dim fWriter As New OuPutFileWriter
        cls_hj_DataCheck.RecordData = fWriter.getTyousahyouCSV(_tyousahyou)

        'データチェック
        If cls_hj_DataCheck.errCheck = False Then
            ' Callers get Nothing rather than an empty list when errCheck returns False, so they
            ' must test for Nothing before using the result.
            getErrorMessageList = Nothing
            Exit Function
        End If

        'エラーコードの取得

        For lCount As Integer = 0 To cls_hj_DataCheck.ErrAllNum - 1
            cls_ErrTable.getErrInf(cls_hj_DataCheck.ErrNo(lCount), strFuncCode)

            'エラー種別は何かの判定
            If cls_ErrTable.Errinf.strErrType.Substring(0, 1) = "1" Then
                'エラー
                errmsg = "！"
            Else
                '警告
                errmsg = ""
            End If

            ' Each entry is a three-element String array: the mark ("！" for types starting with
            ' "1", otherwise empty), the error number and the message text.
            lstErrMsg.Add(New String() {errmsg, cls_ErrTable.Errinf.strErrNo, cls_ErrTable.Errinf.strErrMsg})
        Next

        getErrorMessageList = lstErrMsg

    End Function

End Class
