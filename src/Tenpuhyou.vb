''' <summary>
''' データ作成指示添付票
''' </summary>
''' <remarks></remarks>
Public Class Tenpuhyou
#Region "プロパティ定義"
    ''' <summary>
    ''' Every field of the attachment sheet is held as a String, including the counts below, so
    ''' callers must parse any value they compute with.
    ''' </summary>
    Public Property DataFlg() As String
    Public Property TyousaNendoGengou() As String
    ''' <summary>
    ''' The survey year is kept as an era field and a year field, separately from its display form
    ''' in TyousaNendoGengouWamei.
    ''' </summary>
    Public Property TyousaNendoNen() As String
    Public Property DataSakuseiNengappi() As String
    Public Property TodoufukenBangou() As String
    Public Property KumiaiCode() As String
    Public Property ShibuCode() As String
    Public Property KenkouHokenKumiaiMei() As String
    Public Property ShibuMei() As String
    ''　被保険者数
    Public Property HiHokenshaSousuu() As String
    Public Property HiHokenshaMaisuu() As String
    ''　加入者数
    Public Property KanyuushaSousuu() As String
    Public Property KanyuushaMaisuu() As String
    ''　脱退者数
    Public Property DattaishaSousuu() As String
    Public Property DattaishaMaisuu() As String
    '' 一括調査票作成有無
    Public Property IkkatuTyousaSakuseiUmu() As String
    Public Property DataSakuseiFlg() As String
    Public Property ErrorKubun() As String
    Public Property TodoufukenMei() As String
    ''' <summary>
    ''' Nothing in this class keeps this display form in step with TyousaNendoGengou; whoever fills
    ''' the object sets both.
    ''' </summary>
    Public Property TyousaNendoGengouWamei() As String
#End Region
End Class
