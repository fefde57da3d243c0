''' <summary>
''' ファイル書込インターフェース
''' </summary>
Public Interface FileWriter
    ''' <summary>
    ''' Counterpart of FileReader.read, taking a Hashtable and a file path.
    ''' </summary>
    Sub write(ByVal _table As Hashtable, ByVal path As String)
End Interface
