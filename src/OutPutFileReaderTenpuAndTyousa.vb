''' <summary>
''' Reads a Shift-JIS text file of comma-separated rows and turns it into a Tenpuhyou header object
''' plus a list of Tyousahyou records, checking both as it goes. Only the first row is read as the
''' 17-field header; every later row must have 154 fields. read drives the flow: each row is split,
''' passed to a set* function that maps fields by position and pads some codes, then to a check*
''' function that compares values with settings in mdlDefine.clsMyIni and tests numeric form and
''' length. Problems are gathered as two-element string arrays {message code, row number or ""}
''' under "ErrorList". A missing file or a wrong field count ends reading at once and returns only
''' that key.
''' </summary>
Public Class OutPutFileReaderTenpuAndTyousa
    Implements FileReader

    ''' <summary>
    ''' Returns a Hashtable whose keys depend on the path taken. The early exits carry only
    ''' "ErrorList". A normal finish also carries "Tenpuhyou" (the header, or Nothing if the file
    ''' had no rows) and "Tyousahyou" (an ArrayList of records). Most problems are recorded without
    ''' stopping, so callers must inspect ErrorList rather than rely on the presence of records.
    ''' </summary>
    Public Overridable Function read(ByVal path As String) As System.Collections.Hashtable Implements FileReader.read
        '2008/08/05 add start
        Dim newData As Boolean = True
        ' The same Shift-JIS encoding is assumed by isValidLengthTenpuhyou when it counts name
        ' bytes.
        Dim encFilesd As System.Text.Encoding = System.Text.Encoding.GetEncoding _
                                                    ("shift_jis")
        'return value setting
        Dim retHash As New System.Collections.Hashtable
        'Tyousahyou list
        Dim lstTyousahyou As New System.Collections.ArrayList
        'Result of check
        Dim lstErrorAndResult As New System.Collections.ArrayList
        ' Stays Nothing when the file has no rows, and is then stored as Nothing under
        ' "Tenpuhyou".
        Dim tenpuhyou As Tenpuhyou = Nothing
        Dim tyousahyou As Tyousahyou = Nothing
        'tenpuhyou 17,tyousahyou 154
        Dim tenpuLngth As Integer = 17
        Dim tyousaLngth As Integer = 154
        ' get the row number of csv data 2008/11/18 add
        Dim rowNum As Integer = 0
        '2008/08/05 add end

        '要素のクリア
        retHash.Clear()
        lstTyousahyou.Clear()

        ' A missing file gives M05001 with an empty row value and no Tenpuhyou or Tyousahyou keys.
        If System.IO.File.Exists(path) = False Then
            lstErrorAndResult.Add(New String() {"M05001", ""})
            retHash.Add("ErrorList", lstErrorAndResult)
            Return retHash
        End If

        ' The whole file is loaded at once. An empty file skips the loop and ends with M05006 and
        ' a Nothing header.
        For Each line As String In System.IO.File.ReadAllLines(path, _
                                                         encFilesd)
            '2008/08/05 add start
            rowNum += 1
            ' Split does not treat quotes specially, so a comma inside a value adds a field and
            ' fails the count check. A blank line splits into one empty field.
            Dim fileArray() As String = Split(line, ",")

            '読取開始日行の場合は
            If newData = True Then

                ' A wrong count stops reading at once. Errors found on earlier rows are kept in
                ' the returned ErrorList, but no parsed data is returned.
                If fileArray.Length <> tenpuLngth Then
                    lstErrorAndResult.Add(New String() {"M05002", rowNum.ToString})
                    retHash.Add("ErrorList", lstErrorAndResult)
                    Return retHash
                End If

                newData = False
                '添付用紙情報行の場合は
                tenpuhyou = setTenpuhyou(fileArray)
                ' A header flag other than "1" is reported without a row number, and reading
                ' continues.
                If tenpuhyou.DataFlg <> "1" Then
                    lstErrorAndResult.Add(New String() {"M05003", ""})
                End If

                'set zero in tenpuhyou
                setZeroInTenpuhyou(tenpuhyou)

                ' The checks run after the empty counts were set to "0", so blank count fields
                ' pass the numeric and length tests.
                For Each phrase As String() _
                    In checkTenpuhyou(tenpuhyou, rowNum)
                    lstErrorAndResult.Add(phrase)
                Next
            Else

                ' Detail rows need all 154 positions that setTyousahyou reads, up to index 153.
                If fileArray.Length <> tyousaLngth Then
                    lstErrorAndResult.Add(New String() {"M05002", rowNum.ToString})
                    retHash.Add("ErrorList", lstErrorAndResult)
                    Return retHash
                End If

                '被保険者情報または被扶養者情報の場合は
                tyousahyou = setTyousahyou(fileArray)
                ' "2" is the only flag that adds no error here. "1" adds M05004 with no row
                ' number, and any other value, such as "3" or "", adds M05021 with the row.
                If tyousahyou.DataFlg <> "1" And tyousahyou.DataFlg <> "2" Then
                    lstErrorAndResult.Add(New String() {"M05021", rowNum.ToString})
                ElseIf tyousahyou.DataFlg = "1" Then
                    lstErrorAndResult.Add(New String() {"M05004", ""})
                End If

                ' Field checks run on the values as parsed, before the dependant count below is
                ' adjusted.
                For Each phrase As String() In _
                    checkTyousahyou(tyousahyou, rowNum)
                    lstErrorAndResult.Add(phrase)
                Next

                'check the record identified by hihokenshakigou
                '                                and hihokenshabango
                For Each compTyousahyou As Tyousahyou _
                    In lstTyousahyou
                    '2008/08/22 add start
                    If tyousahyou.HiHokenshaKigou = compTyousahyou.HiHokenshaKigou _
                        And tyousahyou.HiHokenshaBangou = compTyousahyou.HiHokenshaBangou _
                        And tyousahyou.HiHokenshaKubun = compTyousahyou.HiHokenshaKubun Then
                        ' Each earlier record with the same three keys adds one M05005 for this
                        ' row. A third copy therefore adds two entries, because both earlier
                        ' copies were kept in the list.
                        lstErrorAndResult.Add(New String() {"M05005", rowNum.ToString})
                    End If
                    '2008/08/22 add end
                Next

                '被扶用者数の数があっていない場合
                If IsNumeric(tyousahyou.HiHuyoushaSuu) Then
                    ' A numeric count above 16 is replaced by the number of filled dependant
                    ' slots. For example, "20" with three filled slots becomes 3. Non-numeric or
                    ' smaller values are left as read.
                    If CDbl(tyousahyou.HiHuyoushaSuu) > 16 Then
                        tyousahyou.HiHuyoushaSuu = getNotNullHiHuyoushaNum(tyousahyou)
                    End If
                End If

                ' Records are kept even when they produced errors, so later duplicate checks also
                ' compare against them.
                lstTyousahyou.Add(tyousahyou)
            End If
        Next

        ' A header with no detail rows is reported without a row number.
        If lstTyousahyou.Count = 0 Then
            lstErrorAndResult.Add(New String() {"M05006", ""})
        End If

        retHash.Add("ErrorList", lstErrorAndResult)
        ' May be Nothing only when the file had no rows.
        retHash.Add("Tenpuhyou", tenpuhyou)
        retHash.Add("Tyousahyou", lstTyousahyou)

        Return retHash

    End Function

    ''' <summary>
    ''' Maps header fields by their position in the row. Codes of one character get a leading zero,
    ''' for example "7" becomes "07". Count fields are trimmed, and the other fields are kept
    ''' exactly as read.
    ''' </summary>
    Private Function setTenpuhyou(ByVal parts() _
                              As String) As Tenpuhyou

        Dim tenpuhyou As New Tenpuhyou

        '0で埋める
        Dim zeroDummy As Char = "0"
        '半角スペースで埋める
        Dim spaceDummy As Char = " "

        tenpuhyou.DataFlg = parts(0)
        tenpuhyou.TyousaNendoGengou = parts(1)
        tenpuhyou.TyousaNendoNen = parts(2)
        tenpuhyou.DataSakuseiNengappi = parts(3)
        '後に０で埋める
        If parts(4).Length = 0 Then
            ' An empty prefecture number becomes two spaces, not "00". checkTenpuhyou then
            ' compares those spaces with the setting as they are.
            tenpuhyou.TodoufukenBangou = parts(4).PadLeft(2, spaceDummy)
        ElseIf parts(4).Length = 1 Then
            tenpuhyou.TodoufukenBangou = parts(4).PadLeft(2, zeroDummy)
        Else
            tenpuhyou.TodoufukenBangou = parts(4)
        End If

        tenpuhyou.KumiaiCode = parts(5)
        '後に０で埋める
        If parts(6).Length = 0 Then
            ' Unlike the prefecture number, an empty branch code is filled with zeros, giving
            ' "00".
            tenpuhyou.ShibuCode = parts(6).PadLeft(2, zeroDummy)
        ElseIf parts(6).Length = 1 Then
            tenpuhyou.ShibuCode = parts(6).PadLeft(2, zeroDummy)
        Else
            tenpuhyou.ShibuCode = parts(6)
        End If

        tenpuhyou.KenkouHokenKumiaiMei = parts(7)
        tenpuhyou.ShibuMei = parts(8)
        ' Trimming means a count of only spaces becomes "" and is then turned into "0" by
        ' setZeroInTenpuhyou.
        tenpuhyou.HiHokenshaSousuu = parts(9).Trim
        tenpuhyou.HiHokenshaMaisuu = parts(10).Trim
        tenpuhyou.KanyuushaSousuu = parts(11).Trim
        tenpuhyou.KanyuushaMaisuu = parts(12).Trim
        tenpuhyou.DattaishaSousuu = parts(13).Trim
        tenpuhyou.DattaishaMaisuu = parts(14).Trim
        tenpuhyou.IkkatuTyousaSakuseiUmu = parts(15)
        ' An empty flag becomes "0", which keeps it within the one-character length limit.
        If parts(16).Length = 0 Then
            tenpuhyou.DataSakuseiFlg = zeroDummy
        Else
            tenpuhyou.DataSakuseiFlg = parts(16)
        End If


        Return tenpuhyou

    End Function

    ''' <summary>
    ''' Changes the fields of the object passed in; ByRef is not needed for this. Only exact ""
    ''' values are replaced, and whitespace has already been trimmed by setTenpuhyou.
    ''' </summary>
    Private Sub setZeroInTenpuhyou(ByRef _tenpuhyou As Tenpuhyou)
        If _tenpuhyou.HiHokenshaSousuu = "" Then
            _tenpuhyou.HiHokenshaSousuu = "0"
        End If
        If _tenpuhyou.HiHokenshaMaisuu = "" Then
            _tenpuhyou.HiHokenshaMaisuu = "0"
        End If
        If _tenpuhyou.KanyuushaSousuu = "" Then
            _tenpuhyou.KanyuushaSousuu = "0"
        End If
        If _tenpuhyou.KanyuushaMaisuu = "" Then
            _tenpuhyou.KanyuushaMaisuu = "0"
        End If
        If _tenpuhyou.DattaishaSousuu = "" Then
            _tenpuhyou.DattaishaSousuu = "0"
        End If
        If _tenpuhyou.DattaishaMaisuu = "" Then
            _tenpuhyou.DattaishaMaisuu = "0"
        End If
    End Sub


    ''' <summary>
    ''' Each setting mismatch gives its own row-numbered code. The numeric, length and date tests
    ''' all share the single code M05012.
    ''' </summary>
    Private Function checkTenpuhyou(ByVal _tenpuhyou _
                            As Tenpuhyou, ByVal rowNum As Integer) _
                            As System.Collections.ArrayList

        Dim lstErrorAndResult As New System.Collections.ArrayList

        '調査年度元号
        If _tenpuhyou.TyousaNendoGengou <> mdlDefine.clsMyIni.Nengo Then
            ' Exact string comparison, so the value must match the setting character for
            ' character.
            lstErrorAndResult.Add(New String() {"M05007", rowNum.ToString})
        End If

        '調査年度年
        If _tenpuhyou.TyousaNendoNen <> mdlDefine.clsMyIni.Nendo Then
            lstErrorAndResult.Add(New String() {"M05008", rowNum.ToString})
        End If

        '都道府県番号
        If _tenpuhyou.TodoufukenBangou <> mdlDefine.clsMyIni.PrefectureNo Then
            lstErrorAndResult.Add(New String() {"M05009", rowNum.ToString})
        End If

        '組合コード
        If _tenpuhyou.KumiaiCode <> mdlDefine.clsMyIni.AssocNo Then
            lstErrorAndResult.Add(New String() {"M05010", rowNum.ToString})
        End If

        '支部コード
        If Trim(_tenpuhyou.ShibuCode) <> Trim(mdlDefine.clsMyIni.LodgeNo) Then
            ' Only the branch code is trimmed on both sides before comparing. This lets a padded
            ' or spaced value match a setting that differs only in surrounding spaces.
            lstErrorAndResult.Add(New String() {"M05011", rowNum.ToString})
        End If


        '数字のチェック
        '文字列の長さのチェック
        '日付のチェック
        If Not isNumericTenpuhyou(_tenpuhyou) _
            Or Not isValidLengthTenpuhyou(_tenpuhyou) _
            Or Not isValidDate(_tenpuhyou) Then

            ' Or does not short-circuit, so all three tests run even after one fails. isValidDate
            ' catches its own parse failure.
            lstErrorAndResult.Add(New String() {"M05012", rowNum.ToString})

        End If

        Return lstErrorAndResult

    End Function

    ''' <summary>
    ''' The creation date and the six counts must pass IsNumeric. IsNumeric also accepts forms such
    ''' as "-1" or "1.5", so this is not a digits-only test. The bulk-survey field may be empty, but
    ''' if it is filled it must be numeric.
    ''' </summary>
    Private Function isNumericTenpuhyou(ByVal _tenpuhyou As Tenpuhyou) As Boolean

        '2008/08/19 add start
        If IsNumeric(_tenpuhyou.DataSakuseiNengappi) And _
           IsNumeric(_tenpuhyou.HiHokenshaSousuu) And _
           IsNumeric(_tenpuhyou.HiHokenshaMaisuu) And _
           IsNumeric(_tenpuhyou.KanyuushaSousuu) And _
           IsNumeric(_tenpuhyou.KanyuushaMaisuu) And _
           IsNumeric(_tenpuhyou.DattaishaSousuu) And _
           IsNumeric(_tenpuhyou.DattaishaMaisuu) Then
            If _tenpuhyou.IkkatuTyousaSakuseiUmu <> "" Then
                If IsNumeric(_tenpuhyou.IkkatuTyousaSakuseiUmu) = False Then
                    Return False
                End If
            End If
            Return True
        Else
            Return False
        End If

        '2008/08/19 add end

    End Function

    ''' <summary>
    ''' Each maxLng entry matches the field at the same position in the header row. The date at
    ''' index 3 must be exactly 8 characters, and the others are upper limits.
    ''' </summary>
    Private Function isValidLengthTenpuhyou(ByVal _tenpuhyou As Tenpuhyou) As Boolean

        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding _
                                                    ("shift_jis")

        Dim maxLng() As Integer = {1, 1, 2, 8, 2, 5, 2, 50, 50, 6, 5, 5, 5, 5, _
                                5, 1, 1}

        Select Case True
            ' Select Case True runs the first case whose condition is True. Any field over its
            ' limit therefore returns False before the byte checks are reached.
            Case _tenpuhyou.DataFlg.Length > maxLng(0) Or _
                 _tenpuhyou.TyousaNendoGengou.Length > maxLng(1) Or _
                 _tenpuhyou.TyousaNendoNen.Length > maxLng(2) Or _
                 _tenpuhyou.DataSakuseiNengappi.Length <> maxLng(3) Or _
                 _tenpuhyou.TodoufukenBangou.Length > maxLng(4) Or _
                 _tenpuhyou.KumiaiCode.Length > maxLng(5) Or _
                 _tenpuhyou.ShibuCode.Length > maxLng(6) Or _
                 _tenpuhyou.HiHokenshaSousuu.Length > maxLng(9) Or _
                 _tenpuhyou.HiHokenshaMaisuu.Length > maxLng(10) Or _
                 _tenpuhyou.KanyuushaSousuu.Length > maxLng(11) Or _
                 _tenpuhyou.KanyuushaMaisuu.Length > maxLng(12) Or _
                 _tenpuhyou.DattaishaSousuu.Length > maxLng(13) Or _
                 _tenpuhyou.DattaishaMaisuu.Length > maxLng(14) Or _
                 _tenpuhyou.IkkatuTyousaSakuseiUmu.Length > maxLng(15) Or _
                 _tenpuhyou.DataSakuseiFlg.Length > maxLng(16)
                Return False

            ' The two name fields are measured in Shift-JIS bytes rather than characters, so 50
            ' bytes holds 25 full-width characters or 50 half-width ones.
            Case enc.GetByteCount(_tenpuhyou.KenkouHokenKumiaiMei) > maxLng(7) Or _
                 enc.GetByteCount(_tenpuhyou.ShibuMei) > maxLng(8)
                Return False
        End Select

        Return True

    End Function

    ''' <summary>
    ''' Returns False when the creation date is not a real calendar date in yyyyMMdd form. For
    ''' example, "20080230" fails to parse.
    ''' </summary>
    Private Function isValidDate(ByVal _tenpuhyou As Tenpuhyou) As Boolean

        Try
            ' The culture comes from mdlUtility.getMyCulture, and the parsed value is discarded;
            ' only whether parsing succeeds matters.
            Date.ParseExact(_tenpuhyou.DataSakuseiNengappi, "yyyyMMdd", mdlUtility.getMyCulture)
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Protected, so derived readers can reuse the same layout. Positions 0 to 24 are the insured
    ''' person's fields, 25 to 152 hold 16 blocks of 8 dependant fields, and 153 is the creation
    ''' flag.
    ''' </summary>
    Protected Function setTyousahyou(ByVal parts() _
                              As String) As Tyousahyou

        Dim tyousahyou As New Tyousahyou

        Dim tmpNum As Integer = 0
        Dim RowCount As Integer = 0

        '0で埋める
        Dim zeroDummy As Char = "0"
        '半角スペースで埋める
        Dim spaceDummy As Char = " "

        tyousahyou.DataFlg = parts(0)
        '後に０で埋める
        If parts(1).Length = 0 Then
            ' As in the header, an empty prefecture number becomes two spaces and one character is
            ' padded with a zero.
            tyousahyou.KumiaiTodoufukenBangou = parts(1).PadLeft(2, spaceDummy)
        ElseIf parts(1).Length = 1 Then
            tyousahyou.KumiaiTodoufukenBangou = parts(1).PadLeft(2, zeroDummy)
        Else
            tyousahyou.KumiaiTodoufukenBangou = parts(1)
        End If

        tyousahyou.KumiaiKumiaiCode = parts(2)
        '後に０で埋める
        If parts(3).Length = 0 Then
            ' An empty branch code becomes "00", matching the header's treatment of its branch
            ' code.
            tyousahyou.KumiaiShibuCode = parts(3).PadLeft(2, zeroDummy)
        ElseIf parts(3).Length = 1 Then
            tyousahyou.KumiaiShibuCode = parts(3).PadLeft(2, zeroDummy)
        Else
            tyousahyou.KumiaiShibuCode = parts(3)
        End If

        tyousahyou.HiHokenshaKigou = parts(4)
        tyousahyou.HiHokenshaBangou = parts(5)
        tyousahyou.TekiyouKubun = parts(6)
        '後に０で埋める
        If parts(7).Length = 0 Then
            ' The two-space value produced here for an empty field is what isNumericTyousahyou
            ' lets through without a numeric test.
            tyousahyou.JigyoushoTodoufukenBangou = parts(7).PadLeft(2, spaceDummy)
        ElseIf parts(7).Length = 1 Then
            tyousahyou.JigyoushoTodoufukenBangou = parts(7).PadLeft(2, zeroDummy)
        Else
            tyousahyou.JigyoushoTodoufukenBangou = parts(7)
        End If

        '後に０で埋める
        If parts(8).Length = 0 Then
            tyousahyou.JigyoushoGyoutaiBangou = parts(8).PadLeft(2, spaceDummy)
        ElseIf parts(8).Length = 1 Then
            tyousahyou.JigyoushoGyoutaiBangou = parts(8).PadLeft(2, zeroDummy)
        Else
            tyousahyou.JigyoushoGyoutaiBangou = parts(8)
        End If

        tyousahyou.JigyoushoHiHokenshaSuu = parts(9).Trim
        tyousahyou.HiHokenshaSeibetu = parts(10)
        tyousahyou.HiHokenshaSeinengetuNengou = parts(11)
        tyousahyou.HiHokenshaSeinengetuNen = parts(12).Trim
        tyousahyou.HiHokenshaSeinengetuTuki = parts(13).Trim
        tyousahyou.HiHokenshaKubun = parts(14)
        tyousahyou.HiHokenshaPartKubun = parts(15)
        tyousahyou.HiHokenshaShikakuShutokuJiki = parts(16)
        tyousahyou.HiHokenshaHyoujunHoushuGetugaku = parts(17).Trim
        tyousahyou.HiHokenshaHyoujunShouyogaku = parts(18).Trim
        tyousahyou.HiHokenshaKaigoHoken = parts(19)
        '後に０で埋める
        If parts(20).Length = 0 Then
            ' An empty value becomes "0", which passes both the numeric and length checks.
            tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode = zeroDummy
        Else
            tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode = parts(20)
        End If

        '後に０で埋める
        If parts(21).Length = 0 Then
            tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei = zeroDummy
        Else
            tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei = parts(21)
        End If

        tyousahyou.HiHokenshaKanyusha = parts(22)
        tyousahyou.HiHokenshaDattaisha = parts(23)

        '後に０で埋める
        If parts(24).Length = 0 Then
            ' An empty dependant count becomes "0". Otherwise it is trimmed, which read relies on
            ' before calling IsNumeric.
            tyousahyou.HiHuyoushaSuu = zeroDummy
        Else
            tyousahyou.HiHuyoushaSuu = parts(24).Trim
        End If

        ' Start position of the first dependant block.
        tmpNum = 25
        ' Always adds 16 entries, including blank ones. The blank entries are later recognised by
        ' isNullHiHuyousha.
        For RowCount = 1 To 16

            Dim hiHuyousha As New TyousahyouHiHuyousha

            '被扶養者情報
            hiHuyousha.HiHuyoushaSeibetu = parts(tmpNum).Trim
            ' All dependant fields are trimmed, so a slot holding only spaces counts as empty.
            hiHuyousha.HiHuyoushaSeinengetuNengou = parts(tmpNum + 1).Trim
            hiHuyousha.HiHuyoushaSeinengetuNen = parts(tmpNum + 2).Trim
            hiHuyousha.HiHuyoushaSeinengetuTuki = parts(tmpNum + 3).Trim
            hiHuyousha.HiHuyoushaZokugara = parts(tmpNum + 4).Trim
            hiHuyousha.HiHuyoushaFuyouKaishiJiki = parts(tmpNum + 5).Trim
            hiHuyousha.HiHuyoushaKaigoHoken = parts(tmpNum + 6).Trim
            hiHuyousha.HiHuyoushaTekiyouJogaiSentakujiCode = parts(tmpNum + 7).Trim
            ' Block k starts at 25 + 8 × (k − 1). For example, the third dependant uses positions
            ' 41 to 48, and the sixteenth uses 145 to 152.
            tyousahyou.HiHuyoushaList.Add(hiHuyousha)

            ' move to the next set of data
            tmpNum = tmpNum + 8

        Next

        ' The last position, 153, is stored untrimmed.
        tyousahyou.DataSakuseiFlg = parts(153)
        Return tyousahyou

    End Function



    ''' <summary>
    ''' Protected and parallel to checkTenpuhyou. Setting mismatches give M05013 to M05015, and any
    ''' numeric or length failure gives one M05012 for the row.
    ''' </summary>
    Protected Function checkTyousahyou(ByVal _tyousahyou _
                            As Tyousahyou, ByVal rowNum As Integer) _
                            As System.Collections.ArrayList

        Dim lstErrorAndResult As New System.Collections.ArrayList

        '都道府県番号
        If _tyousahyou.KumiaiTodoufukenBangou <> _
                        mdlDefine.clsMyIni.PrefectureNo Then

            lstErrorAndResult.Add(New String() {"M05013", rowNum.ToString})

        End If

        '組合コード
        If _tyousahyou.KumiaiKumiaiCode <> _
                         mdlDefine.clsMyIni.AssocNo Then

            lstErrorAndResult.Add(New String() {"M05014", rowNum.ToString})

        End If

        '支部コード
        If Trim(_tyousahyou.KumiaiShibuCode) <> Trim(mdlDefine.clsMyIni.LodgeNo) Then
            ' Trimmed on both sides like the header branch code. The prefecture and association
            ' comparisons above are exact.
            lstErrorAndResult.Add(New String() {"M05015", rowNum.ToString})
        End If

        '数字のチェック
        '文字列の長さのチェック
        If Not isNumericTyousahyou(_tyousahyou) Or _
            Not isValidLengthTyousahyou(_tyousahyou) Then

            lstErrorAndResult.Add(New String() {"M05012", rowNum.ToString})

        End If

        Return lstErrorAndResult

    End Function

    ''' <summary>
    ''' Returns False if any filled field is not numeric. Empty fields are allowed, and for the two
    ''' office code fields the two-space fill from setTyousahyou is also allowed.
    ''' </summary>
    Private Function isNumericTyousahyou(ByVal _tyousahyou As Tyousahyou) As Boolean


        Select Case True
            ' Each comma-separated expression is a separate match. Any one that is True selects
            ' this branch.
            Case _tyousahyou.HiHuyoushaSuu <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHuyoushaSuu) = False, _
                 _tyousahyou.HiHokenshaKigou <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaKigou) = False, _
                 _tyousahyou.HiHokenshaBangou <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaBangou) = False, _
                 _tyousahyou.JigyoushoTodoufukenBangou <> "" And _
                    _tyousahyou.JigyoushoTodoufukenBangou <> "  " AndAlso _
                                  IsNumeric(_tyousahyou.JigyoushoTodoufukenBangou) = False, _
                 _tyousahyou.TekiyouKubun <> "" AndAlso _
                                  IsNumeric(_tyousahyou.TekiyouKubun) = False, _
                 _tyousahyou.JigyoushoGyoutaiBangou <> "" And _
                    _tyousahyou.JigyoushoGyoutaiBangou <> "  " AndAlso _
                                  IsNumeric(_tyousahyou.JigyoushoGyoutaiBangou) = False, _
                 _tyousahyou.JigyoushoHiHokenshaSuu <> "" AndAlso _
                                  IsNumeric(_tyousahyou.JigyoushoHiHokenshaSuu) = False, _
                 _tyousahyou.HiHokenshaSeibetu <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaSeibetu) = False, _
                 _tyousahyou.HiHokenshaSeinengetuNengou <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaSeinengetuNengou) = False, _
                 _tyousahyou.HiHokenshaSeinengetuNen <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaSeinengetuNen) = False, _
                 _tyousahyou.HiHokenshaSeinengetuTuki <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaSeinengetuTuki) = False, _
                 _tyousahyou.HiHokenshaKubun <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaKubun) = False, _
                 _tyousahyou.HiHokenshaPartKubun <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaPartKubun) = False, _
                 _tyousahyou.HiHokenshaShikakuShutokuJiki <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaShikakuShutokuJiki) = False, _
                 _tyousahyou.HiHokenshaHyoujunHoushuGetugaku <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaHyoujunHoushuGetugaku) = False, _
                 _tyousahyou.HiHokenshaKaigoHoken <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaKaigoHoken) = False, _
                 _tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode) = False, _
                 _tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei) = False, _
                 _tyousahyou.HiHokenshaKanyusha <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaKanyusha) = False, _
                 _tyousahyou.HiHokenshaDattaisha <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaDattaisha) = False, _
                 _tyousahyou.HiHokenshaHyoujunShouyogaku <> "" AndAlso _
                                  IsNumeric(_tyousahyou.HiHokenshaHyoujunShouyogaku) = False
                Return False
            Case Else

                ' Checked only when every main field passed. Blank dependant slots are skipped,
                ' and the first filled slot with a non-numeric field fails the record.
                For Each hiHuyousha As _
                                    TyousahyouHiHuyousha In _
                                    _tyousahyou.HiHuyoushaList

                    ' And evaluates both sides. This is harmless here because isNumericHiHuyosha
                    ' reads only the dependant's fields.
                    If Not isNullHiHuyousha(hiHuyousha) And _
                                    Not isNumericHiHuyosha(hiHuyousha) Then
                        Return False
                    End If

                Next

        End Select

        Return True

    End Function

    ''' <summary>
    ''' Applies the same rule to one dependant block: a filled field must pass IsNumeric, and an
    ''' empty one is accepted.
    ''' </summary>
    Private Function isNumericHiHuyosha(ByVal _hiHuyousha As _
                                     TyousahyouHiHuyousha) As Boolean
        Select Case True

            Case _hiHuyousha.HiHuyoushaSeibetu <> "" AndAlso _
                                  IsNumeric(_hiHuyousha.HiHuyoushaSeibetu) = False, _
                 _hiHuyousha.HiHuyoushaSeinengetuNengou <> "" AndAlso _
                                  IsNumeric( _
                                _hiHuyousha.HiHuyoushaSeinengetuNengou) = False, _
                 _hiHuyousha.HiHuyoushaSeinengetuNen <> "" AndAlso _
                                  IsNumeric(_hiHuyousha.HiHuyoushaSeinengetuNen) = False, _
                 _hiHuyousha.HiHuyoushaSeinengetuTuki <> "" AndAlso _
                                  IsNumeric(_hiHuyousha.HiHuyoushaSeinengetuTuki) = False, _
                 _hiHuyousha.HiHuyoushaZokugara <> "" AndAlso _
                                  IsNumeric(_hiHuyousha.HiHuyoushaZokugara) = False, _
                 _hiHuyousha.HiHuyoushaFuyouKaishiJiki <> "" AndAlso _
                                  IsNumeric( _
                                _hiHuyousha.HiHuyoushaFuyouKaishiJiki) = False, _
                 _hiHuyousha.HiHuyoushaKaigoHoken <> "" AndAlso _
                                  IsNumeric(_hiHuyousha.HiHuyoushaKaigoHoken) = False, _
                 _hiHuyousha.HiHuyoushaTekiyouJogaiSentakujiCode <> "" AndAlso _
                                  IsNumeric( _
                                _hiHuyousha.HiHuyoushaTekiyouJogaiSentakujiCode) = False
                Return False

            Case Else
                Return True
        End Select

    End Function

    ''' <summary>
    ''' maxLng is indexed by the row position of each main field (0 to 24), the same order
    ''' setTyousahyou reads them. For example, index 5, the insured number, allows up to 7
    ''' characters.
    ''' </summary>
    Private Function isValidLengthTyousahyou(ByVal _tyousahyou As Tyousahyou) _
                                As Boolean

        Dim maxLng() As Integer = {1, 2, 5, 2, 5, 7, 1, 2, 2, 6, 1, 1, 2, 2, _
                                    1, 1, 1, 4, 5, 1, 1, 1, 1, 1, 2}

        Select Case True
            ' Lengths are measured in characters after padding and trimming. The padded
            ' two-character codes fit their limit of 2.
            Case _tyousahyou.DataFlg.Length > maxLng(0) Or _
                 _tyousahyou.KumiaiTodoufukenBangou.Length > maxLng(1) Or _
                 _tyousahyou.KumiaiKumiaiCode.Length > maxLng(2) Or _
                 _tyousahyou.KumiaiShibuCode.Length > maxLng(3) Or _
                 _tyousahyou.HiHokenshaKigou.Length > maxLng(4) Or _
                 _tyousahyou.HiHokenshaBangou.Length > maxLng(5) Or _
                 _tyousahyou.TekiyouKubun.Length > maxLng(6) Or _
                 _tyousahyou.JigyoushoTodoufukenBangou.Length > maxLng(7) Or _
                 _tyousahyou.JigyoushoGyoutaiBangou.Length > maxLng(8) Or _
                 _tyousahyou.JigyoushoHiHokenshaSuu.Length > maxLng(9) Or _
                 _tyousahyou.HiHokenshaSeibetu.Length > maxLng(10) Or _
                 _tyousahyou.HiHokenshaSeinengetuNengou.Length > maxLng(11) Or _
                 _tyousahyou.HiHokenshaSeinengetuNen.Length > maxLng(12) Or _
                 _tyousahyou.HiHokenshaSeinengetuTuki.Length > maxLng(13) Or _
                 _tyousahyou.HiHokenshaKubun.Length > maxLng(14) Or _
                 _tyousahyou.HiHokenshaPartKubun.Length > maxLng(15) Or _
                 _tyousahyou.HiHokenshaShikakuShutokuJiki.Length > maxLng(16) Or _
                 _tyousahyou.HiHokenshaHyoujunHoushuGetugaku.Length > maxLng(17) Or _
                 _tyousahyou.HiHokenshaHyoujunShouyogaku.Length > maxLng(18) Or _
                 _tyousahyou.HiHokenshaKaigoHoken.Length > maxLng(19) Or _
                 _tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode.Length > maxLng(20) Or _
                 _tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei.Length > maxLng(21) Or _
                 _tyousahyou.HiHokenshaKanyusha.Length > maxLng(22) Or _
                 _tyousahyou.HiHokenshaDattaisha.Length > maxLng(23) Or _
                 _tyousahyou.HiHuyoushaSuu.Length > maxLng(24)

                Return False
            Case Else

                ' Blank dependant slots are skipped, so only filled slots are held to the limits
                ' in isValidLengthHihuyousha.
                For Each hiHuyousha As _
                                TyousahyouHiHuyousha In _
                                _tyousahyou.HiHuyoushaList
                    If Not isNullHiHuyousha(hiHuyousha) And _
                        Not isValidLengthHihuyousha(hiHuyousha) Then
                        Return False
                    End If
                Next

        End Select

        Return True

    End Function

    ''' <summary>
    ''' 被扶養者が全部なし、すなわち、被扶養者がないの場合はTrueを返す
    ''' </summary>
    ''' <returns>被扶養者がないの場合はTrue、あるの場合はFalseを返す
    ''' </returns>
    Private Function isNullHiHuyousha(ByVal _huyousha _
                                                  As TyousahyouHiHuyousha) As Boolean

        ' A Nothing entry counts as empty. Because setTyousahyou trims every dependant field, a
        ' slot of spaces also counts as empty here.
        If _huyousha Is Nothing Then
            Return True
        ElseIf _huyousha.HiHuyoushaSeibetu = "" And _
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

    End Function

    ''' <summary>
    ''' Limits follow the order of the eight fields within a dependant block. The birth-year and
    ''' birth-month fields allow 2 characters, and the others allow 1.
    ''' </summary>
    Private Function isValidLengthHihuyousha(ByVal _hiHuyousha _
                                            As TyousahyouHiHuyousha) As Boolean

        Dim maxLng() As Integer = {1, 1, 2, 2, 1, 1, 1, 1}

        Select Case True

            Case _hiHuyousha.HiHuyoushaSeibetu.Length > maxLng(0) Or _
                 _hiHuyousha.HiHuyoushaSeinengetuNengou.Length > maxLng(1) Or _
                 _hiHuyousha.HiHuyoushaSeinengetuNen.Length > maxLng(2) Or _
                 _hiHuyousha.HiHuyoushaSeinengetuTuki.Length > maxLng(3) Or _
                 _hiHuyousha.HiHuyoushaZokugara.Length > maxLng(4) Or _
                 _hiHuyousha.HiHuyoushaFuyouKaishiJiki.Length > maxLng(5) Or _
                 _hiHuyousha.HiHuyoushaKaigoHoken.Length > maxLng(6) Or _
                 _hiHuyousha.HiHuyoushaTekiyouJogaiSentakujiCode.Length > maxLng(7)
                Return False

            Case Else
                Return True

        End Select

    End Function

    ''' <summary>
    ''' Counts the filled slots among the 16 dependant entries. A blank slot between filled ones is
    ''' skipped rather than ending the count, so filled slots 1, 2 and 5 give 3. read uses this to
    ''' replace a stated count above 16.
    ''' </summary>
    Public Function getNotNullHiHuyoushaNum(ByVal _tyousahyou As Tyousahyou) As Integer

        Dim num As Integer = 0
        For Each huyousha As TyousahyouHiHuyousha In _tyousahyou.HiHuyoushaList

            If Not isNullHiHuyousha(huyousha) Then
                num += 1
            End If

        Next

        Return num

    End Function

End Class
