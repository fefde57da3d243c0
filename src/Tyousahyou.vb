''' <summary>
''' 調査票データ
''' </summary>
''' <remarks></remarks>
Public Class Tyousahyou
#Region "プロパティ定義"

    ''２．１．№．１ データフラグ
    Public Property DataFlg() As String

    ''２．１．№．２  組合都道府県番号　　　　　　　　　
    Public Property KumiaiTodoufukenBangou() As String
    ''２．１．№．３　組合コード　　　　　　　　　　　　　
    Public Property KumiaiKumiaiCode() As String
    ''２．１．№．４　支部コード　　　　　　　　　　　　　
    Public Property KumiaiShibuCode() As String
    ''２．１．№．５　被保険者記号
    Public Property HiHokenshaKigou() As String
    ''２．１．№．６　被保険者番号
    Public Property HiHokenshaBangou() As String
    ''２．１．№．７　適用区分　　　　　　　　　　　　　
    Public Property TekiyouKubun() As String
    ''２．１．№．８　事業所都道府県番号
    Public Property JigyoushoTodoufukenBangou() As String
    ''２．１．№．９　事業所業態番号　　　　　　　　　　　　
    Public Property JigyoushoGyoutaiBangou() As String
    ''２．１．№．１０　事業所被保険者数　　　　　　　　　　
    Public Property JigyoushoHiHokenshaSuu() As String
    ''２．１．№．１１　被保険者性別
    Public Property HiHokenshaSeibetu() As String
    ''２．１．№．１２　被保険者生年月日-年号
    Public Property HiHokenshaSeinengetuNengou() As String
    ''２．１．№．１３　被保険者生年月日-年
    Public Property HiHokenshaSeinengetuNen() As String
    ''２．１．№．１４　被保険者生年月日-月
    Public Property HiHokenshaSeinengetuTuki() As String
    ''２．１．№．１５　被保険者区分　　　　　　　　　　
    Public Property HiHokenshaKubun() As String
    ''２．１．№．１６　被保険者資格取得時 (初めて医療の給付を受けた日)
    Public Property HiHokenshaShikakuShutokuJiki() As String
    ''２．１．№．１７　被保険者標準報酬月額（標準給与月額）
    Public Property HiHokenshaHyoujunHoushuGetugaku() As String
    ''２．１．№．１８　被保険者標準賞与額　　　　　　　　
    Public Property HiHokenshaHyoujunShouyogaku() As String
    ''２．１．№．１９　被保険者印「介護保険」　　　　　　
    Public Property HiHokenshaKaigoHoken() As String
    ''２．１．№．２０　被保険者適用除外・選択時コード　　
    Public Property HiHokenshaTekiyouJogaiSentakujiCode() As String
    ''２．１．№．２１　被保険者基準収入額適用申請　　　　
    Public Property HiHokenshaKijunShuunyugakuTekiyouSinsei() As String
    ''２．１．№．２２　加入者， ２．１．№．２３　脱退者
    Public Property HiHokenshaKanyusha() As String
    ''' <summary>
    ''' Holds the withdrawn-person item that shares the comment above with HiHokenshaKanyusha, items
    ''' 22 and 23 of the layout.
    ''' </summary>
    Public Property HiHokenshaDattaisha() As String
    ''２．１．№．２４　被扶養者数　　　　　　　　　　　
    Public Property HiHuyoushaSuu() As String
    ''' <summary>
    ''' The list is created with the object, so it is never Nothing on a new instance. Because it is
    ''' an untyped ArrayList, the compiler does not limit what kind of object goes into it.
    ''' HiHuyoushaSuu is a separate String, and nothing here keeps it equal to the list's Count.
    ''' </summary>
    Public Property HiHuyoushaList() As New ArrayList
    ''' <summary>
    ''' The fields from here on carry no layout item numbers. Like the rest, they are plain strings
    ''' with no validation.
    ''' </summary>
    Public Property DataSakuseiFlg() As String
    Public Property TyousaNendo() As String
    Public Property RecoerdTuuban() As String
    ''' <summary>
    ''' There are two creation-date fields, this one and SakuseiNenagppi2, plus a separate
    ''' SakuseiJikan time field. The class does not relate them to each other.
    ''' </summary>
    Public Property SakuseiNenagppi1() As String
    Public Property SakuseiKubun() As String
    Public Property ErrorKubun() As String
    Public Property HenkyakuUmu() As String
    Public Property SaiPantiFlg() As String
    Public Property Yobi() As String
    Public Property SakujoFlg() As String
    Public Property SakuseiNenagppi2() As String
    Public Property SakuseiJikan() As String
#Region "付加情報"
    ''' <summary>
    ''' This property sits in a region nested inside the property region, apart from the numbered
    ''' record items.
    ''' </summary>
    Public Property HiHokenshaPartKubun() As String
#End Region
#End Region

End Class
