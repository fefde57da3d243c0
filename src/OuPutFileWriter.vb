''' <summary>
''' Writes the cover sheet and the undeleted survey sheets to one Shift_JIS file named by
''' FileNameMaker. While writing, it swaps each survey line's insured symbol and number for
''' generated office and survey numbers. The first line that can be converted gets random starting
''' values from rndmStart. Later lines get values from convNext, which counts up and reuses the same
''' office number for a symbol it has already seen, through dicKigou. Each swap is also recorded in
''' side list files made by stwCreateList, with a new list started every MAX_LIST rows.
''' strOutputFileName must be set before conversion starts, because the list file names are built
''' from it.
''' </summary>
Public Class OuPutFileWriter
    Implements FileWriter

    Private shift_jis As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

    '書き込みファイル名
    Private strOutputFileName As String = ""

    ''' <summary>
    ''' Digit widths used for zero padding, and the limits on input length, of the office number (5)
    ''' and the survey number (7).
    ''' </summary>
    Private Const KETA_KIGOU As Integer = 5
    Private Const KETA_BANGOU As Integer = 7
    ''' <summary>
    ''' Rows per list file; the count of lines written decides when a new list file is opened.
    ''' </summary>
    Private Const MAX_LIST As Integer = 1000000

    '記号の一覧
    Dim dicKigou As New Dictionary(Of String, String)

    ''' <summary>
    ''' Upper bounds of the generated numbers; on passing them, convNext wraps back to 1.
    ''' </summary>
    Private Const MAX_KIGOU As Integer = 99999
    Private Const MAX_BANGOU As Integer = 9999999

    Public Sub write(ByVal _table As Hashtable, ByVal path As String) Implements FileWriter.write
        Dim tenpu As Tenpuhyou = _table.Item("Tenpuhyou") '附票

        Dim tyousahyouList As ArrayList = _table.Item("Tyousahyou") '調査票リスト

        Dim intCnt As Integer = 1

        ' The upper bound is Count, giving Count + 1 slots. Index 0 holds the cover sheet, then
        ' only records with SakujoFlg "0" are packed from 1, and the unused slots are cut off.
        Dim fComp As String() = New String(tyousahyouList.Count) {}

        '1.附票
        fComp(0) = getTenpuhyouCSV(tenpu)

        '2.調査票
        For Each tyousa As Tyousahyou In tyousahyouList
            If tyousa.SakujoFlg = "0" Then
                fComp(intCnt) = getTyousahyouCSV(tyousa)
                intCnt += 1
            End If
        Next
        ' Trims the array to the filled slots. With 5 records of which 3 have SakujoFlg "0",
        ' intCnt ends at 4 and fComp keeps indices 0 to 3.
        ReDim Preserve fComp(intCnt - 1)

        ' This must come before strConvText, because stwCreateList builds each list file name from
        ' strOutputFileName.
        strOutputFileName = path & FileNameMaker.getOutputFileName
        fComp = strConvText(fComp)

        System.IO.File.WriteAllLines(strOutputFileName, fComp, shift_jis)
    End Sub

    ''' <summary>
    ''' 入力書式に記号、番号を入力
    ''' </summary>
    ''' <param name="convText"></param>
    Private Function strConvText(ByVal convText() As String) As String()

        'Return値
        Dim retrunStr() As String = New String(convText.Length - 1) {}

        ' A survey line from getTyousahyouCSV has 26 + 8 × (entries in HiHuyoushaList) fields, so
        ' the 154-field test below only accepts lines with 16 entries. In such a line, field 4 is
        ' the symbol, field 5 the number and field 14 HiHokenshaKubun.
        Dim sprCsv(153) As String
        Dim intBangou As Integer = 0
        Dim intKigou As Integer = 0
        Dim strZigyou As String = ""
        Dim strTyousa As String = ""
        Dim d_List As System.IO.StreamWriter = Nothing

        ' bolChk stays True until one line has been converted. A first line with non-numeric
        ' values is left as it is, and the next line is tried as the first again.
        Dim bolChk As Boolean = True
        Dim strOutput As String = ""
        Dim intcntLine As Integer = 0

        ' An exception in the loop closes the open list and is passed on to the caller.
        Try
            For i As Integer = 0 To convText.Length - 1 Step 1
                Dim cnt As Integer = Split(convText(i), ",").Length
                If convText(i).StartsWith("2") = False Or cnt <> 154 Then
                    retrunStr(i) = convText(i)
                Else
                    'カンマをスプリット
                    sprCsv = Split(convText(i), ",")

                    '被保険者証記号、被保険者証番号、が数値かどうかチェックする
                    Dim strKigou As String = sprCsv(4)
                    ' This padded form is the dictionary key. For example, "123" becomes "00123",
                    ' so "123" and "00123" map to the same office number.
                    Dim strKigouPad As String = strKigou.PadLeft(KETA_KIGOU, "0")
                    Dim strBangou As String = sprCsv(5)

                    ' Values too wide for their padded width are left unconverted and are not
                    ' counted in any list.
                    If strKigou.Length > KETA_KIGOU Or strBangou.Length > KETA_BANGOU Then
                        retrunStr(i) = convText(i)
                    Else
                        If bolChk = True Then
                            If IsNumeric(strKigou) = False Or IsNumeric(strBangou) = False Then
                                retrunStr(i) = convText(i)
                            Else
                                '計算開始
                                rndmStart(strKigou, strBangou, intKigou, intBangou)

                                strZigyou = intKigou.ToString.PadLeft(KETA_KIGOU, "0")
                                strTyousa = intBangou.ToString.PadLeft(KETA_BANGOU, "0")

                                'ファイル作成
                                d_List = stwCreateList(1, strZigyou, strTyousa)

                                intcntLine += 1

                                '出力行を作成
                                strOutput = strCreateLine(1, strKigou, strBangou, sprCsv(14), strZigyou, strTyousa)

                                '出力
                                d_List.WriteLine(strOutput)

                                d_List.Flush()

                                ' Records the first symbol's mapping so that later lines with the
                                ' same symbol reuse this office number. The dictionary is a field,
                                ' so its entries persist across calls on the same instance.
                                dicKigou.Add(sprCsv(4).PadLeft(KETA_KIGOU, "0"), strZigyou)

                                sprCsv(4) = strZigyou
                                sprCsv(5) = strTyousa

                                retrunStr(i) = Join(sprCsv, ",")

                                bolChk = False
                            End If
                        Else
                            '計算２回目以降
                            convNext(strKigouPad, strZigyou, strTyousa, intKigou, intBangou)
                            ' After exactly MAX_LIST rows, the current list is closed and the next
                            ' one opened. For example, at intcntLine 1000000 this opens list
                            ' 1000000 / 1000000 + 1 = 2, named with the office and survey numbers
                            ' of the row about to be written.
                            If (intcntLine Mod MAX_LIST) = 0 Then
                                d_List.Close()
                                d_List = stwCreateList(intcntLine / MAX_LIST + 1, strZigyou, strTyousa)
                            End If
                            ' The counter is raised after the rollover test, so the test sees the
                            ' number of rows already written to the current list.
                            intcntLine += 1

                            '出力行を作成
                            strOutput = strCreateLine(intcntLine Mod MAX_LIST, sprCsv(4), sprCsv(5), sprCsv(14), strZigyou, strTyousa)

                            '出力
                            d_List.WriteLine(strOutput)

                            d_List.Flush()
                            sprCsv(4) = strZigyou
                            sprCsv(5) = strTyousa

                            retrunStr(i) = Join(sprCsv, ",")
                        End If
                    End If
                End If
            Next
            ' d_List is open only if at least one row was written, so it is closed only then.
            If intcntLine > 0 Then
                d_List.Close()
            End If
        Catch ex As Exception
            If d_List IsNot Nothing Then d_List.Close()
            Throw
        End Try

        Return retrunStr

    End Function

    ''' <summary>
    ''' 最初の事業所番号、調査客体番号を生成
    ''' </summary>
    ''' <param name="strKigou">被保険者証記号</param>
    ''' <param name="strBangou">被保険者証番号</param>
    ''' <param name="intZigyou">事業所番号</param>
    ''' <param name="intTyousa">調査客体番号</param>
    Private Sub rndmStart(ByVal strKigou As String, _
                          ByVal strBangou As String, _
                          ByRef intZigyou As Integer, _
                          ByRef intTyousa As Integer)

        ' A new Random is made on each call; it is used only for the first converted line.
        Dim rndm As New Random

        Dim intCalZigyou As Integer
        Dim intCalTyousa As Integer
        Dim intkigouS As Integer = 0
        Dim intKigouE As Integer = 0
        Try
            ' CInt rounds non-integer numeric text, and Math.Abs turns a negative value positive.
            ' Any exception is swallowed below, leaving the ByRef outputs as they were.
            intCalZigyou = Math.Abs(CInt(strKigou))
            intCalTyousa = Math.Abs(CInt(strBangou))

            ' Random.Next excludes its upper bound. Symbol 123 gives Next(124, 100000), so the
            ' office number is greater than the symbol, up to 99999. A symbol of 99999 or more
            ' gives 1 to 99998.
            If intCalZigyou >= MAX_KIGOU Then
                intkigouS = 1
                intKigouE = MAX_KIGOU
            Else
                intkigouS = intCalZigyou + 1
                intKigouE = MAX_KIGOU + 1
            End If

            intZigyou = rndm.Next(intkigouS, intKigouE)

            ' Same rule for the survey number. Number 456 gives a value from 457 to 9999999.
            If intCalTyousa >= MAX_BANGOU Then
                intkigouS = 1
                intKigouE = MAX_BANGOU
            Else
                intkigouS = intCalTyousa + 1
                intKigouE = MAX_BANGOU + 1
            End If

            intTyousa = rndm.Next(intkigouS, intKigouE)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 次の事業所番号、調査客体番号を生成
    ''' </summary>
    ''' <param name="strKigou">被保険者証記号</param>
    ''' <param name="strZigyou">事業所番号</param>
    ''' <param name="strTyousa">調査客体番号</param>
    ''' <param name="intZigyou">事業所番号</param>
    ''' <param name="intTyousa">調査客体番号</param>
    Private Sub convNext(ByVal strKigou As String, _
                          ByRef strZigyou As String, _
                          ByRef strTyousa As String, _
                          ByRef intZigyou As Integer, _
                          ByRef intTyousa As Integer)

        Try

            ' A known symbol reuses its office number and leaves intZigyou unchanged, so the
            ' counter advances only for new symbols.
            If dicKigou.ContainsKey(strKigou) Then

                strZigyou = dicKigou.Item(strKigou)

            Else

                ' The office counter wraps at 99999: 99999 becomes 1, written as "00001".
                If intZigyou >= MAX_KIGOU Then
                    intZigyou = 1
                Else
                    intZigyou += 1
                End If

                strZigyou = intZigyou.ToString.PadLeft(KETA_KIGOU, "0")
                dicKigou.Add(strKigou, strZigyou)
            End If

            ' The survey number advances on every call, whether or not the symbol was known.
            ' 9999999 wraps to 1, written as "0000001".
            If intTyousa >= MAX_BANGOU Then
                intTyousa = 1
            Else
                intTyousa += 1
            End If

            strTyousa = intTyousa.ToString.PadLeft(KETA_BANGOU, "0")

        Catch ex As Exception

        End Try

    End Sub
    Private Function stwCreateList(ByVal intCntList As Integer, ByVal strZigyou As String, ByVal strTyousa As String) As System.IO.StreamWriter

        Dim d_List As System.IO.StreamWriter = Nothing


        Dim strHeader As String = "No.,被保険者証記号,被保険者証番号,被保険者区分,事業所番号（提出用）,調査客体番号（提出用）"

        Try
            ' Replace changes every ".csv" in the path. For example, "out.csv" with list 1, office
            ' "00124" and survey "0000456" becomes "out_1_00124_0000456.csv".
            Dim strChgFilename As String = strOutputFileName.Replace(".csv", "_" & intCntList.ToString & "_" & strZigyou & "_" & strTyousa & ".csv")

            ' False means an existing file of that name is overwritten, and the header is written
            ' before any row.
            d_List = New System.IO.StreamWriter(strChgFilename, False, shift_jis)
            d_List.WriteLine(strHeader)
            d_List.Flush()

        Catch ex As Exception
            Throw
        End Try

        Return d_List

    End Function
    Private Function strCreateLine(ByVal intCntNo As Integer, ByVal strKigou As String, ByVal strBangou As String, ByVal strKubun As String, ByVal strZigyou As String, ByVal strTyousa As String) As String
        ' Callers pass intcntLine Mod MAX_LIST, which is 0 on the last row of a full list, so this
        ' maps it back to 1000000. Row numbers in each list run from 00000001 to 01000000.
        If intCntNo = 0 Then
            intCntNo = MAX_LIST
        End If
        Return String.Join(",", New String() {intCntNo.ToString.PadLeft(8, "0"), strKigou, strBangou, strKubun, strZigyou, strTyousa})

    End Function

    ''' <summary>
    ''' 附票をCSV形式で取得
    ''' </summary>
    ''' <param name="_tenpuhyou">附票</param>
    ''' <returns>CSV形式PH(String)</returns>
    Public Function getTenpuhyouCSV(ByVal _tenpuhyou As Tenpuhyou) As String

        ' Joins 17 fields with commas, unquoted, so a comma inside a value would add a field.
        ' ErrorValuesSetter checks this same text.
        getTenpuhyouCSV = _
                _tenpuhyou.DataFlg & "," & _
                _tenpuhyou.TyousaNendoGengou & "," & _
                _tenpuhyou.TyousaNendoNen & "," & _
                _tenpuhyou.DataSakuseiNengappi & "," & _
                _tenpuhyou.TodoufukenBangou & "," & _
                _tenpuhyou.KumiaiCode & "," & _
                _tenpuhyou.ShibuCode & "," & _
                _tenpuhyou.KenkouHokenKumiaiMei & "," & _
                _tenpuhyou.ShibuMei & "," & _
                _tenpuhyou.HiHokenshaSousuu & "," & _
                _tenpuhyou.HiHokenshaMaisuu & "," & _
                _tenpuhyou.KanyuushaSousuu & "," & _
                _tenpuhyou.KanyuushaMaisuu & "," & _
                _tenpuhyou.DattaishaSousuu & "," & _
                _tenpuhyou.DattaishaMaisuu & "," & _
                _tenpuhyou.IkkatuTyousaSakuseiUmu & "," & _
                _tenpuhyou.DataSakuseiFlg
    End Function


    ''' <summary>
    ''' 調査票をCSV形式で取得
    ''' </summary>
    ''' <param name="_tyousahyou">調査票</param>
    ''' <returns>CSV形式PH(String)</returns>
    Public Function getTyousahyouCSV(ByVal _tyousahyou As Tyousahyou) As String

        Const ZERO As String = "0"

        getTyousahyouCSV = ""

        Dim cntHihuyousha As Integer = 0
        Dim cntLoop As Integer = 0

        ' Fields 0 to 24 are the record and insured-person data. Field 24 is HiHuyoushaSuu,
        ' followed by 8 fields per HiHuyoushaList entry and then DataSakuseiFlg last.
        getTyousahyouCSV = _tyousahyou.DataFlg
        getTyousahyouCSV &= "," & _tyousahyou.KumiaiTodoufukenBangou
        getTyousahyouCSV &= "," & _tyousahyou.KumiaiKumiaiCode
        getTyousahyouCSV &= "," & _tyousahyou.KumiaiShibuCode
        ' Symbol and number are tested against "" without Trim. Only truly empty values become
        ' "0"; blank strings pass through.
        If _tyousahyou.HiHokenshaKigou = "" Then
            getTyousahyouCSV &= "," & ZERO
        Else
            getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaKigou
        End If
        If _tyousahyou.HiHokenshaBangou = "" Then
            getTyousahyouCSV &= "," & ZERO
        Else
            getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaBangou
        End If
        getTyousahyouCSV &= "," & _tyousahyou.TekiyouKubun
        getTyousahyouCSV &= "," & _tyousahyou.JigyoushoTodoufukenBangou
        getTyousahyouCSV &= "," & _tyousahyou.JigyoushoGyoutaiBangou
        If Not _tyousahyou.JigyoushoHiHokenshaSuu.Trim = "" Then
            getTyousahyouCSV &= "," & _tyousahyou.JigyoushoHiHokenshaSuu
        Else
            getTyousahyouCSV &= "," & ZERO
        End If
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaSeibetu
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaSeinengetuNengou
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaSeinengetuNen
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaSeinengetuTuki
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaKubun
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaPartKubun
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaShikakuShutokuJiki
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaHyoujunHoushuGetugaku
        If Not _tyousahyou.HiHokenshaHyoujunShouyogaku.Trim = "" Then
            getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaHyoujunShouyogaku
        Else
            getTyousahyouCSV &= "," & ZERO
        End If
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaKaigoHoken
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaKanyusha
        getTyousahyouCSV &= "," & _tyousahyou.HiHokenshaDattaisha
        getTyousahyouCSV &= "," & _tyousahyou.HiHuyoushaSuu

        '被扶養者数を超える被扶養者情報は空欄で出力する
        For Each hihuyousha As TyousahyouHiHuyousha In _tyousahyou.HiHuyoushaList
            cntHihuyousha += 1
            ' Integer.Parse throws if HiHuyoushaSuu is not an integer; this runs only when the
            ' list has entries. With HiHuyoushaSuu "2" and three entries, the third is written as
            ' eight empty fields.
            If cntHihuyousha <= Integer.Parse(_tyousahyou.HiHuyoushaSuu) Then
                getTyousahyouCSV &= _
                                  "," & hihuyousha.HiHuyoushaSeibetu _
                                & "," & hihuyousha.HiHuyoushaSeinengetuNengou _
                                & "," & hihuyousha.HiHuyoushaSeinengetuNen _
                                & "," & hihuyousha.HiHuyoushaSeinengetuTuki _
                                & "," & hihuyousha.HiHuyoushaZokugara _
                                & "," & hihuyousha.HiHuyoushaFuyouKaishiJiki _
                                & "," & hihuyousha.HiHuyoushaKaigoHoken _
                                & "," & hihuyousha.HiHuyoushaTekiyouJogaiSentakujiCode
            Else
                ' Eight commas keep the field count the same as a filled entry, so strConvText's
                ' field count depends only on the list length.
                For cntLoop = 1 To 8
                    getTyousahyouCSV &= ","
                Next
            End If
        Next

        getTyousahyouCSV &= "," & _tyousahyou.DataSakuseiFlg

    End Function
End Class
