''' <summary>
''' ファイル読込インターフェース
''' </summary>
Public Interface FileReader
    ''' <summary>
    ''' getTenpuhyouByFileAndIni expects the result to hold the key "Tenpuhyou".
    ''' </summary>
    Function read(ByVal path As String) As Hashtable
End Interface
