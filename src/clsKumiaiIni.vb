''' <summary>
''' Loads the BASEINFO section of an INI file beside the application into a hashtable, exposes each
''' entry as a string property, and writes the entries back or checks that none is blank. The
''' constructor reads every key in the key array through the base class's GetIni. The properties
''' then read and change the hashtable. Save pushes each value back through SetIni, and Check
''' reports whether every value is filled.
''' </summary>
Public Class clsKumiaiIni
    Inherits clsIni

    Private Const SECNAME As String = "BASEINFO"
    ''' <summary>
    ''' Each property reads and writes the entry at a fixed index in this array, so reordering the
    ''' array changes which INI key a property maps to.
    ''' </summary>
    Private _Keys() As String = {"ERA", "YEAR", "ASSEC_CODE", "ASSEC_NAME", "LODGE_NO", _
                                 "LODGE_NAME", "PREFECTURE_NO", "USEDIVISION", "MAKEDATE"}

    ''' <summary>
    ''' The table is Shared, so all instances see the same values, and a new instance reloads them
    ''' from the file.
    ''' </summary>
    Private Shared _Item As New Hashtable()
    Public Property Nengo() As String
        Get
            ' The value is "" rather than Nothing once the constructor has run, so ToString has a
            ' value to convert.
            Return _Item(_Keys(0)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(0)) = Value
        End Set
    End Property

    Public Property Nendo() As String
        Get
            Return _Item(_Keys(1)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(1)) = Value
        End Set
    End Property

    Public Property AssocNo() As String
        Get
            Return _Item(_Keys(2)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(2)) = Value
        End Set
    End Property

    Public Property AssocName() As String
        Get
            Return _Item(_Keys(3)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(3)) = Value
        End Set
    End Property

    Public Property LodgeNo() As String
        Get
            Return _Item(_Keys(4)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(4)) = Value
        End Set
    End Property

    Public Property LodgeName() As String
        Get
            Return _Item(_Keys(5)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(5)) = Value
        End Set
    End Property

    Public Property PrefectureNo() As String
        Get
            Return _Item(_Keys(6)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(6)) = Value
        End Set
    End Property

    Public Property UseDivision() As String
        Get
            Return _Item(_Keys(7)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(7)) = Value
        End Set
    End Property

    Public Property MakeDate() As String
        Get
            Return _Item(_Keys(8)).ToString()
        End Get
        Set(ByVal Value As String)
            _Item(_Keys(8)) = Value
        End Set
    End Property


    ' コンストラクタ
    Public Sub New()
        MyBase.New(Application.StartupPath + INIFILENAME)

        For Each keyword As String In _Keys
            ' A key absent from the file is stored as "", which Check later reports as missing.
            _Item(keyword) = GetIni(SECNAME, keyword, "")
        Next
    End Sub

    ' 設定内容を保存
    Public Sub Save()
        For Each keyword As String In _Keys
            ' Keys are written one by one, so keys before a failing one stay saved when the
            ' exception is thrown.
            If SetIni(SECNAME, keyword, _Item(keyword)) = False Then
                Throw New UnauthorizedAccessException
            End If
        Next
    End Sub

    ' 項目に欠落が無いかチェック
    Public Function Check() As Boolean
        For Each keyword As String In _Keys
            ' Returns False at the first empty entry, for example when a key was absent from the
            ' file.
            If String.IsNullOrEmpty(_Item(keyword)) Then Return False
        Next
        Return True
    End Function
End Class
