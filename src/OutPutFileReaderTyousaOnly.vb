' Reads a comma-separated survey output file in Shift_JIS, one survey record per line, and returns
' a Hashtable whose "ErrorList" holds {message code, line number} pairs. Each line must split into
' exactly 154 fields. It is then turned into a record by the inherited setTyousahyou and checked
' for its data flag, by the inherited checkTyousahyou, and for a key already seen on an earlier
' line. A missing file or a line with the wrong field count ends reading at once with only
' "ErrorList" set. Otherwise "Tenpuhyou" and "Tyousahyou" are added too.
Option Strict Off
Option Explicit On

Public Class OutPutFileReaderTyousaOnly
    Inherits OutPutFileReaderTenpuAndTyousa

    Public Overrides Function read(ByVal path As String) As Hashtable
        Dim cSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        Dim HH_tbl As New Hashtable
        Dim listTyousa As New ArrayList

        Dim listError As New ArrayList 'エラーリスト

        Dim datTenpu As Tenpuhyou = Nothing    '貼付票データ
        Dim datTyousa As Tyousahyou = Nothing      '点検票データ

        Dim eCnt As Integer
        Const errCol As Integer = 154   '列数エラーチェック用

        '初期化
        HH_tbl.Clear()
        listTyousa.Clear()

        'ファイルが存在していない場合はエラー
        If Not System.IO.File.Exists(path) Then
            listError.Add(New String() {"M05001", ""})
            HH_tbl.Add("ErrorList", listError)
            read = HH_tbl
            Exit Function
        End If

        Dim arrIn() As String = System.IO.File.ReadAllLines(path, cSJIS)
        '読込ファイルデータ初期化
        For Each strLine As String In arrIn
            Dim str() As String '一時格納用配列
            eCnt += 1

            str = Split(strLine, ",")
            ' Split on an empty line yields one field, so a blank line also fails here; a third
            ' line with 153 fields gives {"M05002", "3"}. Returning at once also keeps "ErrorList"
            ' from being added twice below, which Hashtable.Add would reject.
            If str.Length <> errCol Then
                listError.Add(New String() {"M05002", eCnt.ToString()})
                HH_tbl.Add("ErrorList", listError)
                read = HH_tbl
                Exit Function
            End If

            datTyousa = setTyousahyou(str)

            'データフラグチェック
            If datTyousa.DataFlg <> "1" And datTyousa.DataFlg <> "2" Then
                ' A flag other than "1" or "2" is reported with its line, while a flag of "1" adds
                ' M05017 with no line number, once for each such line.
                listError.Add(New String() {"M05021", eCnt.ToString()})
            ElseIf datTyousa.DataFlg <> "2" Then
                'データフラグが2以外のものがあった場合
                listError.Add(New String() {"M05017", ""})
            End If

            '点検票エラーチェック
            For Each stemp As String() In checkTyousahyou(datTyousa, eCnt)
                listError.Add(stemp)
            Next

            '重複チェック
            For Each datTyousaExList As Tyousahyou In listTyousa
                ' Each earlier record with the same three key fields adds one M05005 for the
                ' current line, so one line can add several entries.
                If (datTyousa.HiHokenshaKigou = datTyousaExList.HiHokenshaKigou) And _
                    (datTyousa.HiHokenshaBangou = datTyousaExList.HiHokenshaBangou) And _
                    (datTyousa.HiHokenshaKubun = datTyousaExList.HiHokenshaKubun) Then
                    'キー重複
                    listError.Add(New String() {"M05005", eCnt.ToString()})
                End If
            Next

            '被保険者数が16より大きい場合はnull以外(H23.07.30)
            If IsNumeric(datTyousa.HiHuyoushaSuu) AndAlso Integer.Parse(datTyousa.HiHuyoushaSuu) > 16 Then
                datTyousa.HiHuyoushaSuu = getNotNullHiHuyoushaNum(datTyousa)
            End If


            listTyousa.Add(datTyousa)
        Next

        '点検票データがない場合
        If listTyousa.Count = 0 Then
            listError.Add(New String() {"M05006", ""})
        End If

        '戻り用Hashtable一括設定
        HH_tbl.Add("ErrorList", listError)
        ' datTenpu is never assigned in this method, so this key always holds Nothing.
        HH_tbl.Add("Tenpuhyou", datTenpu)
        HH_tbl.Add("Tyousahyou", listTyousa)

        read = HH_tbl
    End Function


End Class
