' Writes the cover record held under "Tenpuhyou" as one fixed-width Shift_JIS line. write takes
' the record from the table, getStringTenpuhyouInput lays its fields end to end, and
' writeTenpuhyou saves the text under the name from FileNameMaker.
Imports hj_KumiaiMenu.mdlUtility

Public Class TenpuhyouInputFileWriter
    Implements FileWriter
    Private shift_jis As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
    Public Sub write(ByVal _table As System.Collections.Hashtable, ByVal path As String) Implements FileWriter.write
        Dim datTenpuhyou As Tenpuhyou = _table("Tenpuhyou")
        writeTenpuhyou(datTenpuhyou, path)
    End Sub
    Private Sub writeTenpuhyou(ByVal _tenpuyou As Tenpuhyou, ByVal path As String)
        Dim str As String = getStringTenpuhyouInput(_tenpuyou)
        ' The directory path is joined by plain concatenation, so it must already end with a
        ' separator; WriteAllText adds no line break.
        System.IO.File.WriteAllText(path + FileNameMaker.getTenpuhyouInputFileName(), str, shift_jis)
    End Sub

    Private Function getStringTenpuhyouInput(ByVal _tenpuyou As Tenpuhyou) As String
        Dim str As String = ""
        ' PadLeft only widens short values and never cuts long ones, so the 42-character layout
        ' holds only while each field fits; a Nothing field throws.
        str += _tenpuyou.DataFlg.PadLeft(1)
        str += _tenpuyou.DataSakuseiNengappi.PadLeft(8)
        str += _tenpuyou.HiHokenshaSousuu.PadLeft(6)
        str += _tenpuyou.HiHokenshaMaisuu.PadLeft(5)
        str += _tenpuyou.KanyuushaSousuu.PadLeft(5)
        str += _tenpuyou.KanyuushaMaisuu.PadLeft(5)
        str += _tenpuyou.DattaishaSousuu.PadLeft(5)
        str += _tenpuyou.DattaishaMaisuu.PadLeft(5)
        str += _tenpuyou.IkkatuTyousaSakuseiUmu.PadLeft(1)
        str += _tenpuyou.ErrorKubun.PadLeft(1)

        Return str
    End Function
End Class
