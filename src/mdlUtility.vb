' Helpers for a Shift_JIS byte-based substring, sorting dictionary entries by value, formatting
' numeric text, checking and repairing the settings read from the ini file, checking the survey
' year against today, building the attachment record from the input file plus settings, and
' providing a culture for date display. Several helpers read the shared dtCalender and dsCode
' tables and the clsMyIni settings, so those must be loaded before the helpers run.
Imports System.Text
Imports System.Globalization

Module mdlUtility

#Region "文字列操作関連"
    ''' <summary>
    ''' バイト単位で文字列を取得する
    ''' </summary>
    ''' <param name="stTarget">解析文字列</param>
    ''' <param name="iStart">開始文字位置</param>
    ''' <param name="iByteSize">文字列バイト長</param>
    ''' <returns>編集済み文字列</returns>
    ''' <remarks></remarks>
    Public Function MidB(ByVal stTarget As String _
                          , ByVal iStart As Integer _
                          , Optional iByteSize As Integer = -1) As String

        ' Positions and lengths count Shift_JIS bytes and are 1-based. For example, "あいう" is 6
        ' bytes, so MidB(s, 3, 2) returns "い", and MidB(s, 5, 10) is clamped to 6 - 5 + 1 = 2
        ' bytes, giving "う".
        Dim retStr As String              '返り値
        Dim targetEncoding As Encoding    '解析対象の文字列のエンコーディング
        Dim byteTarget() As Byte          '解析対象のバイト配列
        Dim byteCount As Integer = 0      '取り出すバイト数

        '解析対象の文字列をシフトJISに変換
        targetEncoding = Encoding.GetEncoding("Shift_JIS")
        byteTarget = targetEncoding.GetBytes(stTarget)

        '取り出すバイト数の初期値は、「解析対象のバイト数」とする
        If (iByteSize = -1) Then
            iByteSize = targetEncoding.GetByteCount(stTarget)
        End If

        '引数のチェック
        If iStart < 1 Then
            ' A start below 1 or beyond the byte count, a non-positive length or empty input gives
            ' an empty string instead of an exception.
            retStr = ""
        ElseIf iByteSize < 1 Then
            retStr = ""
        ElseIf iStart > targetEncoding.GetByteCount(stTarget) Then
            retStr = ""
        ElseIf stTarget = "" Then
            retStr = ""

            '取り出すバイト数が、残りのバイト数を超えている場合は、
            '取れる分だけ取り出すバイト数とする
        Else

            If ((iStart - 1 + iByteSize) <= targetEncoding.GetByteCount(stTarget)) Then
                byteCount = iByteSize
            Else
                byteCount = targetEncoding.GetByteCount(stTarget) - iStart + 1
            End If

            '解析文字列を取得する
            retStr = targetEncoding.GetString(byteTarget, iStart - 1, byteCount)
        End If

        '返り値を返す
        Return retStr

    End Function

#End Region '文字列操作関連

#Region "辞書ソート関連"
    ''' <summary>
    ''' Dictionaryを値によってソートする
    ''' </summary>
    ''' <param name="dict">ソートする連想配列</param>
    ''' <returns>ソートされた連想配列</returns>
    ''' <remarks></remarks>
    Public Function sortByValue(ByVal dict As Dictionary(Of String, Integer)) As List(Of KeyValuePair(Of String, Integer))

        '値の順にソートするリストを作成する
        Dim srtList As New List(Of KeyValuePair(Of String, Integer))(dict)
        '降順にソートする
        srtList.Sort(AddressOf compareDesc)

        ' A copy of the entries is sorted, which leaves dict unchanged. List.Sort is not stable,
        ' so entries with equal values may come out in any order.
        Return srtList
    End Function

    ''' <summary>
    ''' Comparing kvp2 with kvp1 reverses the usual order: for values 3 and 5, 5.CompareTo(3) is
    ''' positive, so the entry with 3 is placed after the entry with 5.
    ''' </summary>
    Private Function compareDesc(ByVal kvp1 As KeyValuePair(Of String, Integer), ByVal kvp2 As KeyValuePair(Of String, Integer)) As Integer
        '降順にソートする
        Return kvp2.Value.CompareTo(kvp1.Value)
    End Function
#End Region '辞書ソート関連要素

#Region "数値TextBox操作関連"

    ''' <summary>
    ''' 指定した文字列を数値にキャストしてフォーマットをかける
    ''' </summary>
    ''' <param name="value">変換元文字列</param>
    ''' <param name="format">フォーマット文字列</param>
    ''' <returns>フォーマット結果</returns>
    ''' <remarks>数値以外の場合は空文字を返す</remarks>
    Public Function formatNumber(ByVal value As String, ByVal format As String) As String
        Dim rtnValue As Double

        ' TryParse uses the current culture. In a culture that groups digits with commas, "1234"
        ' with format "#,0" gives "1,234". Any non-numeric text, including empty text, gives an
        ' empty string.
        If Double.TryParse(value, rtnValue) Then
            Return rtnValue.ToString(format)
        End If

        Return String.Empty
    End Function

#End Region '数値TextBox操作関連

#Region "プロジェクト操作関連"
    ''' <summary>
    ''' iniファイルのデータをバリデートする
    ''' </summary>
    ''' <param name="ini">iniファイル格納クラスのインスタンス</param>
    ''' <remarks></remarks>
    Sub validateIni(ByVal ini As clsKumiaiIni)
        Dim intValue As Integer

        '# 年号
        If dtCalender.Rows.Find(ini.Nengo) Is Nothing Then
            ' An era missing from the calendar is replaced by column 2 of the table's last row,
            ' instead of being cleared like the other fields.
            ini.Nengo = dtCalender.Rows(dtCalender.Rows.Count - 1).Item(2)
        End If

        '# 年度
        If Integer.TryParse(ini.Nendo, intValue) Then
            ' The year must parse as an integer from 1 to 100 inclusive; anything else, including
            ' blank text, is cleared.
            If intValue < 1 Or 100 < intValue Then
                ini.Nendo = String.Empty
            End If
        Else
            ini.Nendo = String.Empty
        End If

        '# 都道府県
        If dsCode.Tables(TBL_PREFECTURE).Rows.Find(ini.PrefectureNo) Is Nothing Then
            ini.PrefectureNo = String.Empty
        End If

        '# 組合番号
        If ini.AssocNo.Length = 5 Then
            ' The union number must be exactly five characters long and must parse as an Integer.
            If Not Integer.TryParse(ini.AssocNo, intValue) Then
                ini.AssocNo = String.Empty
            End If
        Else
            ini.AssocNo = String.Empty
        End If

        '# 組合名
        If ini.AssocName.Length <= 25 Then
            ' Every character must take two bytes in Shift_JIS. "組合" has 4 bytes for 2 characters
            ' and is kept, while "A組" has 3 bytes for 2 characters and is cleared.
            If Not Encoding.GetEncoding("Shift_JIS").GetByteCount(ini.AssocName) = Len(ini.AssocName) * 2 Then
                ini.AssocName = String.Empty
            End If
        Else
            ini.AssocName = String.Empty
        End If

        '# 支部コード
        If ini.LodgeNo.Length <= 2 Then
            ' The lodge code allows up to two characters that parse as an Integer, and an empty
            ' value fails TryParse and stays empty.
            If Not Integer.TryParse(ini.LodgeNo, intValue) Then
                ini.LodgeNo = String.Empty
            End If
        Else
            ini.LodgeNo = String.Empty
        End If

        '# 支部名
        If ini.LodgeName.Length <= 25 Then
            If Not Encoding.GetEncoding("Shift_JIS").GetByteCount(ini.LodgeName) = Len(ini.LodgeName) * 2 Then
                ini.LodgeName = String.Empty
            End If
        Else
            ini.LodgeName = String.Empty
        End If

        '# データ作成フラグ
        If dsCode.Tables(TBL_USEDIVISION).Rows.Find(ini.UseDivision) Is Nothing Then
            ini.UseDivision = String.Empty
        End If

        '# 作成日
        Dim dtTmp As DateTime
        If DateTime.TryParse(ini.MakeDate, dtTmp) Then
            ' The text must equal its own yyyy/MM/dd rendering, so a date written without a
            ' zero-padded month or day parses but is still replaced by STRHIFUN.
            If Not ini.MakeDate = dtTmp.ToString("yyyy/MM/dd", getMyCulture) Then
                ini.MakeDate = STRHIFUN
            End If
        Else
            ini.MakeDate = STRHIFUN
        End If

    End Sub

    ''' <summary>
    ''' 調査対象年の整合性チェックを行う
    ''' </summary>
    ''' <param name="era">調査対象年号</param>
    ''' <param name="year">調査対象年度</param>
    ''' <returns>対象年(年号からの何年目の調査か)が現在の年と同一であればTrue、それ以外の場合はFalse</returns>
    ''' <remarks>調査年の形式が不正な場合もFalseを返す</remarks>
    Function checkYear(ByVal era As String, ByVal year As String) As Boolean
        Dim intYear As Integer

        Try
            ' Adds column 7 of the era's calendar row to the year. An unknown era makes Find
            ' return Nothing and the indexing throw, and a non-numeric year makes CInt throw; both
            ' cases end in False.
            intYear = CInt(dtCalender.Rows.Find(era)(7)) + CInt(year)
            If intYear = DateTime.Now.Year Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False

        End Try
    End Function

    ''' <summary>
    ''' TenpuhyouオブジェクトにiniファイルとTxt入力ファイルの内容を代入し返す
    ''' </summary>
    ''' <returns>読み込み結果を代入したtenpuhyouオブジェクト</returns>
    ''' <remarks></remarks>
    Function getTenpuhyouByFileAndIni() As Tenpuhyou
        Dim tenpuhyou As Tenpuhyou

        ' The reader returns a Hashtable, and only its "Tenpuhyou" entry is used, so the reader
        ' must store the record under that key.
        tenpuhyou = CType( _
            SurveyFilesAccessersFactory.getTenpuhyouInputFileReader() _
                .read(Application.StartupPath & PATH_DATA & FileNameMaker.getTenpuhyouInputFileName())("Tenpuhyou"), _
            Tenpuhyou _
        )

        'ここでコピー
        '(事後処理でこれらの項目が変ってしまうので。。)
        tenpuhyou.TyousaNendoGengou = clsMyIni.Nengo
        tenpuhyou.TyousaNendoNen = clsMyIni.Nendo
        tenpuhyou.TodoufukenBangou = clsMyIni.PrefectureNo
        tenpuhyou.KumiaiCode = clsMyIni.AssocNo
        tenpuhyou.KenkouHokenKumiaiMei = clsMyIni.AssocName
        tenpuhyou.ShibuCode = clsMyIni.LodgeNo
        tenpuhyou.ShibuMei = clsMyIni.LodgeName
        tenpuhyou.DataSakuseiFlg = clsMyIni.UseDivision

        '都道府県名
        If dsCode.Tables(TBL_PREFECTURE).Rows.Find(clsMyIni.PrefectureNo) IsNot Nothing Then
            tenpuhyou.TodoufukenMei = CStr(dsCode.Tables(TBL_PREFECTURE).Rows.Find(clsMyIni.PrefectureNo)(2))
        End If

        '調査年号
        If dtCalender.Rows.Find(clsMyIni.Nengo) IsNot Nothing Then
            tenpuhyou.TyousaNendoGengouWamei = CStr(dtCalender.Rows.Find(clsMyIni.Nengo)(3))
        End If

        Return tenpuhyou
    End Function
#End Region

#Region "日付操作関連"
    ''' <summary>
    ''' 日付表示用カルチャー情報を取得
    ''' </summary>
    ''' <returns>日付表示形式を設定したカルチャー情報</returns>
    ''' <remarks></remarks>
    Function getMyCulture() As CultureInfo
        Dim gcCgTmp As New GregorianCalendar

        '日付関連表示形式を取得する
        Dim cltTmp As CultureInfo = _
            CType(System.Windows.Forms.Application.CurrentCulture.Clone(), CultureInfo)
        gcCgTmp.CalendarType = GregorianCalendarTypes.Localized
        cltTmp.DateTimeFormat.Calendar = gcCgTmp

        Return cltTmp
    End Function
#End Region
End Module
