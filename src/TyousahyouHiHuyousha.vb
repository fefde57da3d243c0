''' <summary>
''' 調査票データ
''' </summary>
''' <remarks></remarks>
Public Class TyousahyouHiHuyousha
#Region "プロパティ定義"
    ''２．２．№．１　被扶養者性別
    Public Property HiHuyoushaSeibetu() As String
    ''２．２．№．２　被扶養者生年月日-年号
    Public Property HiHuyoushaSeinengetuNengou() As String
    ''２．２．№．３　被扶養者生年月日-年
    Public Property HiHuyoushaSeinengetuNen() As String
    ''２．２．№．４　被扶養者生年月日-月
    Public Property HiHuyoushaSeinengetuTuki() As String
    ''２．２．№．５　被扶養者続柄
    Public Property HiHuyoushaZokugara() As String
    ''２．２．№．６　被扶養者扶養開始時
    Public Property HiHuyoushaFuyouKaishiJiki() As String
    ''２．２．№．７　被扶養者印「介護保険」
    Public Property HiHuyoushaKaigoHoken() As String
    ''２．２．№．８　被扶養適用除外・選択時コード
    Public Property HiHuyoushaTekiyouJogaiSentakujiCode() As String

#End Region

End Class
