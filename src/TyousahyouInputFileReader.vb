' Reads a fixed-width Shift_JIS survey input file and returns its records as an ArrayList under
' "Tyousahyou". read turns each line into one Tyousahyou through getTyousahyou. That method cuts
' fields at fixed 1-based positions with MidB: a 50-position header, a 58-position survey block
' from position 51, then 16 dependant slots. The positions match the widths
' TyousahyouInputFileWriter produces, so a written file reads back field for field.
Imports hj_KumiaiMenu.mdlUtility

Public Class TyousahyouInputFileReader
    Implements FileReader
    Public Function read(ByVal path As String) As Hashtable Implements FileReader.read
        Dim cSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim HH_tbl As New Hashtable
        Dim tyousahyouList As New ArrayList

        Dim arrLine() As String
        ' No existence check is made, so a missing path raises the exception of File.ReadAllLines;
        ' an empty file gives an empty list.
        arrLine = System.IO.File.ReadAllLines(path, cSJIS)
        Dim datTyousahyou As Tyousahyou = Nothing
        For Each line As String In arrLine
            datTyousahyou = getTyousahyou(line)
            tyousahyouList.Add(datTyousahyou)
        Next

        HH_tbl.Add("Tyousahyou", tyousahyouList)

        Return HH_tbl
    End Function

    Private Function getTyousahyou(ByVal str As String) As Tyousahyou
        '検索用
        Dim adrCount As Integer
        Dim HH_adr As Integer
        ' The header takes positions 1 to 50: year 1–4, serial 5–14, date 15–22, four one-position
        ' flags 23–26, spare 27–35, delete flag 36, date 37–44 and time 45–50.
        Dim tyousaFromIndex As Integer = 51

        Dim wk_hyou As New Tyousahyou

        With wk_hyou
            .TyousaNendo = MidB(str, 1, 4).Trim
            .RecoerdTuuban = MidB(str, 5, 10).Trim
            .SakuseiNenagppi1 = MidB(str, 15, 8).Trim
            .SakuseiKubun = MidB(str, 23, 1).Trim

            .ErrorKubun = MidB(str, 24, 1).Trim
            .HenkyakuUmu = MidB(str, 25, 1).Trim
            .SaiPantiFlg = MidB(str, 26, 1).Trim
            .Yobi = MidB(str, 27, 9).Trim
            .SakujoFlg = MidB(str, 36, 1).Trim
            .SakuseiNenagppi2 = MidB(str, 37, 8).Trim
            .SakuseiJikan = MidB(str, 45, 6).Trim


            ' Offsets below are relative to position 51; for example HiHokenshaBangou at 51+15
            ' covers 66 to 72, and HiHuyoushaSuu at 51+56 ends at 108.
            .DataFlg = MidB(str, tyousaFromIndex, 1).Trim
            .KumiaiTodoufukenBangou = MidB(str, tyousaFromIndex + 1, 2).Trim
            .KumiaiKumiaiCode = MidB(str, tyousaFromIndex + 3, 5).Trim
            .KumiaiShibuCode = MidB(str, tyousaFromIndex + 8, 2).Trim '事業所記号
            .HiHokenshaKigou = MidB(str, tyousaFromIndex + 10, 5).Trim '被保険者記号
            .HiHokenshaBangou = MidB(str, tyousaFromIndex + 15, 7).Trim '被保険者番号
            .TekiyouKubun = MidB(str, tyousaFromIndex + 22, 1).Trim
            .JigyoushoTodoufukenBangou = MidB(str, tyousaFromIndex + 23, 2).Trim
            .JigyoushoGyoutaiBangou = MidB(str, tyousaFromIndex + 25, 2).Trim
            .JigyoushoHiHokenshaSuu = MidB(str, tyousaFromIndex + 27, 6).Trim
            .HiHokenshaSeibetu = MidB(str, tyousaFromIndex + 33, 1).Trim
            .HiHokenshaSeinengetuNengou = MidB(str, tyousaFromIndex + 34, 1).Trim
            .HiHokenshaSeinengetuNen = MidB(str, tyousaFromIndex + 35, 2).Trim
            .HiHokenshaSeinengetuTuki = MidB(str, tyousaFromIndex + 37, 2).Trim
            ' This field and HiHokenshaKaigoHoken are not trimmed, so they keep whatever MidB
            ' returns, blanks included.
            .HiHokenshaKubun = MidB(str, tyousaFromIndex + 39, 1)
            .HiHokenshaPartKubun = MidB(str, tyousaFromIndex + 40, 1).Trim
            .HiHokenshaShikakuShutokuJiki = MidB(str, tyousaFromIndex + 41, 1).Trim
            .HiHokenshaHyoujunHoushuGetugaku = MidB(str, tyousaFromIndex + 42, 4).Trim
            .HiHokenshaHyoujunShouyogaku = MidB(str, tyousaFromIndex + 46, 5).Trim
            .HiHokenshaKaigoHoken = MidB(str, tyousaFromIndex + 51, 1)
            .HiHokenshaTekiyouJogaiSentakujiCode = MidB(str, tyousaFromIndex + 52, 1).Trim
            .HiHokenshaKijunShuunyugakuTekiyouSinsei = MidB(str, tyousaFromIndex + 53, 1).Trim
            .HiHokenshaKanyusha = MidB(str, tyousaFromIndex + 54, 1).Trim
            .HiHokenshaDattaisha = MidB(str, tyousaFromIndex + 55, 1).Trim
            .HiHuyoushaSuu = MidB(str, tyousaFromIndex + 56, 2).Trim

            ' Dependant slots start at 51+58=109. There are 16 slots of 10 positions each,
            ' covering 109–268.
            HH_adr = tyousaFromIndex + 58
            ' Each pass reads one slot and then moves HH_adr on by 10; the second slot starts at
            ' 119, with its year at 121–122.
            For adrCount = 1 To 16
                Dim tmp As New TyousahyouHiHuyousha

                tmp.HiHuyoushaSeibetu = MidB(str, HH_adr, 1).Trim
                tmp.HiHuyoushaSeinengetuNengou = MidB(str, HH_adr + 1, 1).Trim
                tmp.HiHuyoushaSeinengetuNen = MidB(str, HH_adr + 2, 2).Trim
                tmp.HiHuyoushaSeinengetuTuki = MidB(str, HH_adr + 4, 2).Trim
                tmp.HiHuyoushaZokugara = MidB(str, HH_adr + 6, 1).Trim
                tmp.HiHuyoushaFuyouKaishiJiki = MidB(str, HH_adr + 7, 1).Trim
                tmp.HiHuyoushaKaigoHoken = MidB(str, HH_adr + 8, 1).Trim
                tmp.HiHuyoushaTekiyouJogaiSentakujiCode = MidB(str, HH_adr + 9, 1).Trim

                wk_hyou.HiHuyoushaList.Add(tmp)

                HH_adr += 10
            Next

            ' Every record read here gets DataSakuseiFlg "0", whatever the line holds.
            .DataSakuseiFlg = "0"

        End With
        Return wk_hyou


    End Function


End Class
