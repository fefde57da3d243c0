' Writes the survey records held under "Tyousahyou" to a fixed-width Shift_JIS file, one line per
' record, in the layout TyousahyouInputFileReader reads. Records are handled in list order.
' setTyousahyouForDataRead first overwrites the header with the year, a serial number, creation
' marks and the current date and time. getStringTyousahyouInput then joins the header, the survey
' block and 16 dependant slots into one line. All lines are written at once under the name from
' FileNameMaker.
Imports hj_KumiaiMenu.mdlUtility

Public Class TyousahyouInputFileWriter
    Implements FileWriter
    Private shift_jis As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
    Public Sub write(ByVal _table As System.Collections.Hashtable, ByVal path As String) Implements FileWriter.write
        Dim tyousahyouList As ArrayList = _table("Tyousahyou")
        writeTyousahyou(tyousahyouList, path)
    End Sub

    Private Sub writeTyousahyou(ByVal _tyousahyouList As ArrayList, ByVal path As String)
        Dim str() As String = getStringTyousahyouInput(_tyousahyouList)
        ' The directory path is concatenated, so it must end with a separator; WriteAllLines ends
        ' every line, the last included, with a line break.
        System.IO.File.WriteAllLines(path + FileNameMaker.getTyousahyouInputFileName(), str, shift_jis)
    End Sub
    Private Function getStringTyousahyouInput(ByVal _tyousahyouList As ArrayList) As String()

        Dim cnt As Integer = 0
        ' For an empty list the upper bound is -1, giving a zero-length array and so an empty
        ' file.
        Dim tyousahyouStr() As String = New String(_tyousahyouList.Count() - 1) {}

        Dim wkTyousahyou As Tyousahyou
        Dim sTyousahyouStr As String = ""
        For cnt = 0 To _tyousahyouList.Count() - 1
            wkTyousahyou = _tyousahyouList(cnt)

            ' The header must be filled first, because getStringTyousahyouInput copies those
            ' fields without padding.
            setTyousahyouForDataRead(wkTyousahyou, cnt)

            sTyousahyouStr = getStringTyousahyouInput(wkTyousahyou)

            tyousahyouStr(cnt) = sTyousahyouStr
        Next

        Return tyousahyouStr
    End Function

    Private Sub setTyousahyouForDataRead(ByRef _tyousahyou As Tyousahyou, ByVal i As Integer)
        Dim sToday As String = Now.ToString("yyyyMMdd", getMyCulture())
        Dim cPad As Char = "0"c
        ' The year is the first four characters of item 5 of the dtCalender row keyed by
        ' clsMyIni.Nengo, plus Nendo, minus 1; "1000" with Nendo "5" gives 1004. Find returns
        ' Nothing for a missing key, which makes this line throw.
        Dim iNen As Integer = Integer.Parse(dtCalender.Rows.Find(clsMyIni.Nengo).Item(5).substring(0, 4)) + Integer.Parse(clsMyIni.Nendo) - 1
        _tyousahyou.TyousaNendo = iNen.ToString().PadLeft(4, cPad)
        ' Serials count from 1 in list order and are zero-padded to 10 places, so index 0 becomes
        ' "0000000001".
        _tyousahyou.RecoerdTuuban = (i + 1).ToString().PadLeft(10, cPad)
        _tyousahyou.SakuseiNenagppi1 = sToday
        _tyousahyou.SakuseiKubun = "3"
        ' ErrorKubun keeps the value the record already holds, so its one-position width depends
        ' on that value.
        _tyousahyou.ErrorKubun = _tyousahyou.ErrorKubun
        _tyousahyou.HenkyakuUmu = " "
        _tyousahyou.SaiPantiFlg = " "
        _tyousahyou.Yobi = "         "
        _tyousahyou.SakujoFlg = "0"
        _tyousahyou.SakuseiNenagppi2 = sToday
        _tyousahyou.SakuseiJikan = Now.ToString("HHmmss", getMyCulture())
    End Sub

    Private Function getStringTyousahyouInput(ByVal _tyousahyou As Tyousahyou) As String
        Dim str As String = ""

        Dim cPad0 As Char = "0"c
        Dim cPadS As Char = " "c

        Dim cnt As Integer = 0

        ' Header fields are appended as they stand, since setTyousahyouForDataRead has already
        ' given them their widths.
        str += _tyousahyou.TyousaNendo
        str += _tyousahyou.RecoerdTuuban
        str += _tyousahyou.SakuseiNenagppi1
        str += _tyousahyou.SakuseiKubun

        str += _tyousahyou.ErrorKubun
        str += _tyousahyou.HenkyakuUmu
        str += _tyousahyou.SaiPantiFlg
        str += _tyousahyou.Yobi
        str += _tyousahyou.SakujoFlg
        str += _tyousahyou.SakuseiNenagppi2
        str += _tyousahyou.SakuseiJikan


        ' Codes are padded with leading zeros, KumiaiShibuCode, HiHokenshaKigou and
        ' HiHokenshaBangou with trailing spaces, the rest with leading spaces. Padding never
        ' shortens, so an over-long value shifts every later field, and a Nothing field throws.
        str += _tyousahyou.DataFlg.PadLeft(1, cPadS)
        str += _tyousahyou.KumiaiTodoufukenBangou.PadLeft(2, cPad0)
        str += _tyousahyou.KumiaiKumiaiCode.PadLeft(5, cPad0)
        str += _tyousahyou.KumiaiShibuCode.PadRight(2, cPadS) '事業所記号
        str += _tyousahyou.HiHokenshaKigou.PadRight(5, cPadS)
        str += _tyousahyou.HiHokenshaBangou.PadRight(7, cPadS)
        str += _tyousahyou.TekiyouKubun.PadLeft(1, cPadS)
        str += _tyousahyou.JigyoushoTodoufukenBangou.PadLeft(2, cPad0)
        str += _tyousahyou.JigyoushoGyoutaiBangou.PadLeft(2, cPad0)
        str += _tyousahyou.JigyoushoHiHokenshaSuu.PadLeft(6, cPadS)
        str += _tyousahyou.HiHokenshaSeibetu.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaSeinengetuNengou.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaSeinengetuNen.PadLeft(2, cPadS)
        str += _tyousahyou.HiHokenshaSeinengetuTuki.PadLeft(2, cPadS)
        str += _tyousahyou.HiHokenshaKubun.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaPartKubun.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaShikakuShutokuJiki.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaHyoujunHoushuGetugaku.PadLeft(4, cPadS)
        str += _tyousahyou.HiHokenshaHyoujunShouyogaku.PadLeft(5, cPadS)
        str += _tyousahyou.HiHokenshaKaigoHoken.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaKanyusha.PadLeft(1, cPadS)
        str += _tyousahyou.HiHokenshaDattaisha.PadLeft(1, cPadS)
        str += _tyousahyou.HiHuyoushaSuu.PadLeft(2, cPadS)

        ' HiHuyoushaList must hold at least 16 entries, and only the first 16 are written at 10
        ' positions each. A line is therefore 268 characters when every field fits.
        For cnt = 0 To 15
            With CType(_tyousahyou.HiHuyoushaList(cnt), TyousahyouHiHuyousha)
                str += .HiHuyoushaSeibetu.PadLeft(1, cPadS)
                str += .HiHuyoushaSeinengetuNengou.PadLeft(1, cPadS)
                str += .HiHuyoushaSeinengetuNen.PadLeft(2, cPadS)
                str += .HiHuyoushaSeinengetuTuki.PadLeft(2, cPadS)
                str += .HiHuyoushaZokugara.PadLeft(1, cPadS)
                str += .HiHuyoushaFuyouKaishiJiki.PadLeft(1, cPadS)
                str += .HiHuyoushaKaigoHoken.PadLeft(1, cPadS)
                str += .HiHuyoushaTekiyouJogaiSentakujiCode.PadLeft(1, cPadS)
            End With
        Next
        Return str
    End Function
End Class
