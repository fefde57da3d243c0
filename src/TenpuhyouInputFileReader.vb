Imports hj_KumiaiMenu.mdlUtility

''' <summary>
''' Parses the attachment file into one Tenpuhyou record, returned through the FileReader table
''' under the key "Tenpuhyou".
''' </summary>
Public Class TenpuhyouInputFileReader
    Implements FileReader
    '------------------------------------------------------------------------------------------------------
    ' 　機能　：貼付表インプットファイル(その3)読込処理
    '　戻り値　：HashTable    :　貼付表データ
    '------------------------------------------------------------------------------------------------------
    Public Function read(ByVal path As String) As Hashtable Implements FileReader.read


        Dim cSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim HH_tbl As New Hashtable
        Dim arrLine() As String
        arrLine = System.IO.File.ReadAllLines(path, cSJIS)
        ' Only the first line is parsed; any later lines in the file are ignored.
        HH_tbl.Add("Tenpuhyou", getTenpuhyou(arrLine(0)))
        Return HH_tbl

    End Function

    ''' <summary>
    ''' Fixed layout using 1-based start positions and lengths. The last field ends at position
    ''' 42, which matches the widths TenpuhyouInputFileWriter writes.
    ''' </summary>
    Private Function getTenpuhyou(ByVal str As String) As Tenpuhyou
        Dim wk_hyou As New Tenpuhyou
        With wk_hyou
            ' Each field starts where the previous one ends, e.g. the date spans 2–9, so the next
            ' starts at 10 (2+8); Trim turns an all-blank field into an empty string.
            .DataFlg = MidB(str, 1, 1).Trim
            .DataSakuseiNengappi = MidB(str, 2, 8).Trim
            .HiHokenshaSousuu = MidB(str, 10, 6).Trim
            .HiHokenshaMaisuu = MidB(str, 16, 5).Trim
            .KanyuushaSousuu = MidB(str, 21, 5).Trim
            .KanyuushaMaisuu = MidB(str, 26, 5).Trim
            .DattaishaSousuu = MidB(str, 31, 5).Trim
            .DattaishaMaisuu = MidB(str, 36, 5).Trim

            ' The last count field ends at 40 (36+5-1), so the two single-position flags take 41
            ' and 42.
            .IkkatuTyousaSakuseiUmu = MidB(str, 41, 1).Trim
            .ErrorKubun = MidB(str, 42, 1).Trim
        End With

        Return wk_hyou

    End Function
End Class
