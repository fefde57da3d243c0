Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  有効な型指定されたリソース文字列を検索するためのリソース。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class resMessage

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub

        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("hj_KumiaiMenu.resMessage", GetType(resMessage).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  このリソース型を使用して、すべての検索リソースに対し、
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;終了しますか？&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01001() As String
            Get
                Return ResourceManager.GetString("M01001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;戻りますか？&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01002() As String
            Get
                Return ResourceManager.GetString("M01002", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;処理はすでに行われています。&vbCrLf&gt;&Lt;processName&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01101() As String
            Get
                Return ResourceManager.GetString("M01101", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;処理はすでに行われていません。&vbCrLf&gt;&Lt;processName&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01102() As String
            Get
                Return ResourceManager.GetString("M01102", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;日付の順序が正しくありません。&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01103() As String
            Get
                Return ResourceManager.GetString("M01103", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;&Lt;@ITEMNAME&Lt;日付の大小&gt;&Lt;in&gt;&Lt;targetFile&gt;&gt;処理は不一致です。&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01104() As String
            Get
                Return ResourceManager.GetString("M01104", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;@ITEMNAME&Lt;受光日&gt;&Lt;bf&gt; は必須入力です。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01201() As String
            Get
                Return ResourceManager.GetString("M01201", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;@ITEMNAME&Lt;所属組合&gt;&Lt;bf&gt; は必須入力です に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01202() As String
            Get
                Return ResourceManager.GetString("M01202", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;@ITEMNAME&Lt;対象設問&gt;&Lt;bf&gt; は必須入力です。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01203() As String
            Get
                Return ResourceManager.GetString("M01203", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;@ITEMNAME&Lt;文書番号&gt;&Lt;bf&gt; は選択されていません。&vbCrLf&gt;行をクリックして選択してください。&lt;af&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01204() As String
            Get
                Return ResourceManager.GetString("M01204", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;処理をロックしたい場合は&lt;pasUser&gt;データの受付日は必須入力です。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01205() As String
            Get
                Return ResourceManager.GetString("M01205", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;警告&gt;@MESSAGE&Lt;&Lt;@ITEMNAME&Lt;受付日&gt;&Lt;bf&gt;には翌日以降は登録できません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M01206() As String
            Get
                Return ResourceManager.GetString("M01206", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;確認&gt;@MESSAGE&Lt;&vbCrLf&gt;&Lt;targetFile&gt;を&lt;type&gt;ます。&vbCrLf&gt;よろしいですか？ に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M02001() As String
            Get
                Return ResourceManager.GetString("M02001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;確認&gt;@MESSAGE&Lt;以下の情報を登録します。&Lt;kumiai&gt;&vbCrLf&gt;よろしいですか？ に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M02002() As String
            Get
                Return ResourceManager.GetString("M02002", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;確認&gt;@MESSAGE&Lt;@ITEMNAME&lt;文書番号&gt;&lt;bf&gt;は&lt;bfkumiai&gt;に&lt;bfStatus&gt;されています。&vbCrLf&gt;&vbCrLf&gt;このまま更新しますか？ に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M02003() As String
            Get
                Return ResourceManager.GetString("M02003", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;確認&gt;@MESSAGE&Lt;開始するとデータがすでにある場合は、上書いてしまいます。&vbCrLf&vbCrLf&gt;開始しますか？ に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M02004() As String
            Get
                Return ResourceManager.GetString("M02004", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;情報&gt;@MESSAGE&Lt;&vbCrLf&gt;&Lt;targetFile&gt;の&lt;type&gt;が終了しました。&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M02101() As String
            Get
                Return ResourceManager.GetString("M02101", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;情報&gt;@MESSAGE&Lt;全て違反が無いため、@LABEL&Lt;追加の却下理由&gt;&Lt;bf&gt;の検出を行っていません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M02201() As String
            Get
                Return ResourceManager.GetString("M02201", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;情報&gt;@MESSAGE&Lt;エラーファイルはありませんでした。&Lt;targetFile&gt;&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M02202() As String
            Get
                Return ResourceManager.GetString("M02202", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;予期せぬエラーが発生しました。&vbCrLf&vbCrLfエラー内容：&Lt;errorMessage&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03001() As String
            Get
                Return ResourceManager.GetString("M03001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;処理に失敗しました。&vbCrLf&gt;&Lt;processName&gt;&vbCrLf&vbCrLfエラー内容：&Lt;errorMessage&gt;&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03002() As String
            Get
                Return ResourceManager.GetString("M03002", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;&Lt;a&gt;&Lt;message&gt;&Lt;b&gt;&vbCrLf&gt;&Lt;processName&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03003() As String
            Get
                Return ResourceManager.GetString("M03003", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;ファイルの読み込みに失敗しました。&lt;targetFile&gt;&vbCrLf&gt;&vbCrLfエラー内容：&Lt;errorMessage&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03004() As String
            Get
                Return ResourceManager.GetString("M03004", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;ファイルの書き込みに失敗しました。&lt;targetFile&gt;&vbCrLfエラー内容：&Lt;errorMessage&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03005() As String
            Get
                Return ResourceManager.GetString("M03005", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;@ITEMNAME&Lt;日付フィールド&gt;&Lt;bf&gt;には日付以外の形式は登録できません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03101() As String
            Get
                Return ResourceManager.GetString("M03101", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;@ITEMNAME&Lt;数値フィールド&gt;&Lt;bf&gt;には数値以外の値は登録できません。&vbCrLf&gt;@ITEMNAME&Lt;&Lt;d&gt;数値以外の書式&gt;&Lt;bf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03102() As String
            Get
                Return ResourceManager.GetString("M03102", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;&Lt;color&gt;電話番号&gt;&Lt;bf&gt;の形式が正しくありません。&vbCrLf&gt;半角数字と、記号&vbCrLf&gt;ハイフン「-」のみ使用できます。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03103() As String
            Get
                Return ResourceManager.GetString("M03103", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;&Lt;color&gt;郵便番号&gt;&Lt;bf&gt;の形式が正しくありません。&vbCrLf&gt;半角数字のみ使用できます。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03104() As String
            Get
                Return ResourceManager.GetString("M03104", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;&Lt;color&gt;&Lt;itemName&gt;&Lt;bf&gt;は@ITEMNAME&Lt;&Lt;d&gt;&Lt;max&gt;&gt;&Lt;bf&gt;以内で入力してください。&vbCrLf&gt;@ITEMNAME&Lt;入力済の文字数&gt;&Lt;af&gt;&Lt;nowCount&gt;&Lt;bf&gt;文字&lt;af&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03105() As String
            Get
                Return ResourceManager.GetString("M03105", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;@ITEMNAME&Lt;&Lt;d&gt;半角数字と記号&lt;af&gt;&Lt;bf&gt;のみ使用できます。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03106() As String
            Get
                Return ResourceManager.GetString("M03106", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;@ITEMNAME&Lt;文書番号&gt;&Lt;bf&gt;が存在しません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03107() As String
            Get
                Return ResourceManager.GetString("M03107", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;添加文書が選択されています。&Lt;bf&gt;&vbCrLf&vbCrLf親文書を選択してから空行をクリックしてください。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03108() As String
            Get
                Return ResourceManager.GetString("M03108", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;処理がロックされているため、修正/削除ができません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03201() As String
            Get
                Return ResourceManager.GetString("M03201", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;エラー&gt;@MESSAGE&Lt;&Lt;@ITEMNAME&Lt;処理年月&gt;&Lt;bf&gt;は、表示時に設定された年月以降の登録ができません。&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M03202() As String
            Get
                Return ResourceManager.GetString("M03202", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;その他&gt;@MESSAGE&Lt;まもなく処理時間延長の手続きが取られます。&vbCrLf&vbCrLf&vbCrLfしばらくお待ちください（約2分）。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M04001() As String
            Get
                Return ResourceManager.GetString("M04001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;その他&gt;@MESSAGE&Lt;ただいまシステム上の仕様変更に伴い、次期システムへの移行を検討しているため、一般内容の初期視聴を停止させていただいております。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M04101() As String
            Get
                Return ResourceManager.GetString("M04101", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;その他&gt;@MESSAGE&Lt;ただいまシステム上の仕様変更に伴い、次期システムへの移行を検討しているため、検索件数、並び順、選択されたカラムの設定を再設定いたします。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M04102() As String
            Get
                Return ResourceManager.GetString("M04102", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;その他&gt;@MESSAGE&Lt;&lt;@ITEMNAME&Lt;行&gt;&lt;af&gt;&lt;rowNum&gt;&lt;@ITEMNAME&Lt;行&gt;&lt;bf&gt;タイトル名と非表示項目の一覧を更新しました&lt;af&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M04201() As String
            Get
                Return ResourceManager.GetString("M04201", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;Paramtersの個数が一致しません。&Lt;functionName&gt;&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05001() As String
            Get
                Return ResourceManager.GetString("M05001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;&Lt;targetFile&gt;に存在しないDispIdを指定しました&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05002() As String
            Get
                Return ResourceManager.GetString("M05002", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;予期しないErrorIdが指定されました。&Lt;targetFile&gt;&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05003() As String
            Get
                Return ResourceManager.GetString("M05003", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;ファイルサイズが大きすぎるため、メモリーに書き込みません。&vbCrLf&gt;&Lt;targetFile&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05004() As String
            Get
                Return ResourceManager.GetString("M05004", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;指定行が存在しません。&vbCrLf&gt;&Lt;targetFile&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05005() As String
            Get
                Return ResourceManager.GetString("M05005", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;ファイルが読み込まれていません。&vbCrLf&gt;&Lt;targetFile&gt; を確認してください。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05006() As String
            Get
                Return ResourceManager.GetString("M05006", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;&lt;currentClass&gt;でエラーが発生しました。&vbCrLf&gt;&Lt;functionName&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05007() As String
            Get
                Return ResourceManager.GetString("M05007", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;IPAddressが取得できません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05008() As String
            Get
                Return ResourceManager.GetString("M05008", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;指定サイトにアクセスできません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05009() As String
            Get
                Return ResourceManager.GetString("M05009", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;予期しないcolInfoValueが指定されました。&Lt;targetFile&gt;&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05010() As String
            Get
                Return ResourceManager.GetString("M05010", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;予期しない行数が返されました。&Lt;functionName&gt;&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05011() As String
            Get
                Return ResourceManager.GetString("M05011", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;添付画像がありません&vbCrLf&gt;&Lt;cntrId&gt;&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05012() As String
            Get
                Return ResourceManager.GetString("M05012", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;削除する行が指定されていません。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05013() As String
            Get
                Return ResourceManager.GetString("M05013", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;最大レコード数を超えたため、いくつかのデータを表示していません。&vbCrLf&vbCrLfデータ数が多い場合は他の検索条件を設定するなどして、登録された件数が最大レコード数を超えないように検索を行ってください。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05014() As String
            Get
                Return ResourceManager.GetString("M05014", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;ブラウザの表示上限を超えているため、表示が崩れている場合があります。&vbCrLf&vbCrLfデータを保存するには「エラーファイル」をダウンロードボタンを押してください。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05015() As String
            Get
                Return ResourceManager.GetString("M05015", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;選択ボタンが押された場合は必須選択項目を入力してください。&Lt;targetFile&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05016() As String
            Get
                Return ResourceManager.GetString("M05016", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;未込めの有効期限がINIにて指定されました。&Lt;targetFile&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05017() As String
            Get
                Return ResourceManager.GetString("M05017", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;更新ボタンが押された場合は必須入力項目を入力してください。&Lt;targetFile&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05018() As String
            Get
                Return ResourceManager.GetString("M05018", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;複数のindexが&lt;functionName&gt;で見つかりました。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05019() As String
            Get
                Return ResourceManager.GetString("M05019", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;&Lt;targetFile&gt;に指定された範囲にあるデータはありません。&vbCrLf&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05020() As String
            Get
                Return ResourceManager.GetString("M05020", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;内部処理エラー&gt;@MESSAGE&Lt;処理区分が不正です。 に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05021() As String
            Get
                Return ResourceManager.GetString("M05021", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  @CAPTION&Lt;デバックエラー&gt;@MESSAGE&Lt;デバックエラーだよ、&vbCrLf&lt;erro&gt; に類似した型指定ストリングを検索します。
        '''</summary>
        Friend Shared ReadOnly Property M05101() As String
            Get
                Return ResourceManager.GetString("M05101", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
