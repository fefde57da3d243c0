' Loads two comma-separated error tables from TableFileDir when constructed and answers lookups by
' error number against one of them, chosen by a type code of "1" or "2". Each table is held as an
' array of errMsgStr records plus a parallel array of their error numbers, so an Array.IndexOf hit
' in the number array gives the record at the same position. Lookups run on copies made by
' setMsgTableAndIndexTable. They return the message text, the full record through Errinf, or the
' contents of a detail file read from ErrMSGFileDir, and setErrItem gathers the distinct kind
' codes of several errors into ErrItem.
Imports System.IO

Public Class clsErrTable
    '共有変数
    Structure errMsgStr
        ''' <summary>
        ''' Fields are filled in column order from one table line: columns 0 to 6 go to strErrNo
        ''' through strErrFileName, and column 7 goes to strErrKindNum.
        ''' </summary>
        Dim strErrNo As String
        Dim strErr1 As String
        Dim strErr2 As String
        Dim strErrType As String
        Dim strErr3 As String
        Dim strErrMsg As String
        Dim strErrFileName As String
        ''' <summary>
        ''' Count of the kind codes that follow column 7 on the line, kept as text and converted
        ''' when the loader loops over it; strErrKindNumber holds those codes joined with
        ''' semicolons.
        ''' </summary>
        Dim strErrKindNum As String
        Dim strErrKindNumber As String
    End Structure
    Private Const strDataType1 As String = "1"
    Private Const strDataType2 As String = "2"
    ''' <summary>
    ''' Record last found by getErrInf; it keeps its previous value when a lookup misses.
    ''' </summary>
    Private arrErrinf As errMsgStr
    ''' <summary>
    ''' Distinct kind codes collected by setErrItem, or Nothing when none were found.
    ''' </summary>
    Private iErrItem() As String
    Private iErrItemCnt As Int32
    Private strTableFileDir As String
    Private strErrMSGFileDir As String
    ''' <summary>
    ''' Records of the table chosen by type "1"; arrErrTempIndex(i) is the error number of
    ''' arrErrTemp(i), and arrErrData with arrErrDataIndex pair the same way for type "2".
    ''' </summary>
    Private arrErrTemp() As errMsgStr
    Private arrErrData() As errMsgStr
    Private arrErrTempIndex() As String
    Private arrErrDataIndex() As String

    Property Errinf() As errMsgStr
        Get
            Return arrErrinf
        End Get
        Set(ByVal value As errMsgStr)
            arrErrinf = value
        End Set
    End Property

    Property ErrItem() As String()
        Get
            Return iErrItem
        End Get
        Set(ByVal value As String())
            iErrItem = value
        End Set
    End Property

    Property TableFileDir() As String
        Get
            Return strTableFileDir
        End Get
        Set(ByVal value As String)
            strTableFileDir = value
        End Set
    End Property

    Property ErrMSGFileDir() As String
        Get
            Return strErrMSGFileDir
        End Get
        Set(ByVal value As String)
            strErrMSGFileDir = value
        End Set
    End Property

    ''' <summary>
    ''' Both directory strings are joined directly to file names, so each must end with a path
    ''' separator; the tables are read only here, and a missing table file makes the constructor
    ''' throw.
    ''' </summary>
    Public Sub New(ByVal strDir1 As String, ByVal strDir2 As String)
        strTableFileDir = strDir1
        strErrMSGFileDir = strDir2
        getErrTempFile()
        getErrDtataFile()
    End Sub


    Private Function getErrDtataFile() As Int32
        Return getErrFile(FILE_ERRSURVEY, arrErrData, arrErrDataIndex)
    End Function

    Private Function getErrTempFile() As Int32
        Return getErrFile(FILE_ERRATTACH, arrErrTemp, arrErrTempIndex)
    End Function

    Private Function getErrFile(ByVal strFileName As String, ByRef errMsg() As errMsgStr, ByRef arrErrIndex() As String) As Int32
        ' The file is decoded with the system default encoding and byte order marks are not
        ' detected, so the table must be saved in that encoding.
        Using sr As IO.StreamReader = New StreamReader(strTableFileDir & strFileName, System.Text.Encoding.Default, False)
            Dim str As String = String.Empty
            Dim i As Int32 = 0
            While sr.Peek() >= 0
                ' Both arrays grow by one before the line is checked, which keeps the record and
                ' number arrays the same length.
                ReDim Preserve errMsg(i)
                ReDim Preserve arrErrIndex(i)
                Dim wordDate() As String = sr.ReadLine.Split(",")
                ' A line with fewer than eight fields ends loading, so any lines after it are not
                ' read.
                If wordDate.Length < 8 Then Exit While
                errMsg(i).strErrNo = wordDate(0)
                errMsg(i).strErr1 = wordDate(1)
                errMsg(i).strErr2 = wordDate(2)
                errMsg(i).strErrType = wordDate(3)
                errMsg(i).strErr3 = wordDate(4)
                errMsg(i).strErrMsg = wordDate(5)
                errMsg(i).strErrFileName = wordDate(6)
                errMsg(i).strErrKindNum = wordDate(7)
                ' strErrKindNum is converted implicitly to a number for the loop bound; the line
                ' E1,a,b,c,d,msg,e1.txt,2,K1,K2 gives strErrKindNumber "K1;K2", while a count of 0
                ' leaves it Nothing, and a count larger than the remaining fields throws
                ' IndexOutOfRangeException.
                For j As Integer = 0 To errMsg(i).strErrKindNum - 1
                    If j = 0 Then
                        errMsg(i).strErrKindNumber = wordDate(8 + j)
                    Else
                        errMsg(i).strErrKindNumber &= ";" & wordDate(8 + j)
                    End If
                Next
                arrErrIndex(i) = errMsg(i).strErrNo
                i = i + 1
            End While
        End Using
        Return 0
    End Function

    '　エラーメッセージのつけて戻す
    Public Function getErrMsg(ByVal targetNo As String, ByVal targetType As String) As String
        Dim returnText As String = ""
        Dim errTable(0) As errMsgStr
        Dim errIndexTable(0) As String
        setMsgTableAndIndexTable(targetType, errTable, errIndexTable)
        ' Array.IndexOf returns the first match, so if an error number repeats in a table only its
        ' first record is found.
        Dim index = Array.IndexOf(errIndexTable, targetNo)
        If index <> -1 Then
            returnText = errTable(index).strErrMsg
        End If
        Return returnText
    End Function
    '　エラーの全情報を取得する
    Public Function getErrInf(ByVal targetNo As String, ByVal targetType As String) As Boolean
        ' The result is inverted: False means the number was found and Errinf now holds its
        ' record, True means it was not found.
        Dim returnText As Boolean = False
        Dim errTable(0) As errMsgStr
        Dim errIndexTable(0) As String
        setMsgTableAndIndexTable(targetType, errTable, errIndexTable)
        Dim index = Array.IndexOf(errIndexTable, targetNo)
        If index <> -1 Then
            arrErrinf = errTable(index)
        Else
            returnText = True
        End If
        Return returnText
    End Function

    '　外に情報すべてつける
    Public Function getErrDetailsMsg(ByVal targetNo As String, ByVal targetType As String) As String
        Dim returnText As String = ""
        Dim errTable(0) As errMsgStr
        Dim errIndexTable(0) As String
        setMsgTableAndIndexTable(targetType, errTable, errIndexTable)
        Dim index = Array.IndexOf(errIndexTable, targetNo)
        If index <> -1 Then
            ' Reads the whole detail file named in the record's file-name column; an unknown
            ' number returns an empty string without touching the file system.
            returnText = My.Computer.FileSystem.ReadAllText(strErrMSGFileDir & errTable(index).strErrFileName, System.Text.Encoding.Default)
        End If
        Return returnText
    End Function

    ''' <summary>
    ''' Returns the number of distinct kind codes over all the given error numbers, or -1 when none
    ''' of them yields a code.
    ''' </summary>
    Public Function getItemCount(ByVal arrErrNo() As String, ByVal targetType As String) As Integer
        setErrItem(arrErrNo, targetType)
        If Not iErrItem Is Nothing Then
            Return iErrItem.Length
        Else
            Return -1
        End If

    End Function

    Private Sub setErrItem(ByVal arrErrNo() As String, ByVal targetType As String)
        Dim errTable(0) As errMsgStr
        Dim errIndexTable(0) As String
        Dim errItems() As String
        setMsgTableAndIndexTable(targetType, errTable, errIndexTable)
        iErrItem = Nothing
        ' Each lookup goes through getErrInf, so Errinf is left holding the record of the last
        ' number that was found.
        For i = 0 To arrErrNo.Length - 1
            If Not getErrInf(arrErrNo(i), targetType) Then
                errItems = Split(arrErrinf.strErrKindNumber, ";")
                For wkAK = 0 To errItems.Length - 1
                    ' Empty pieces, such as the single empty piece Split gives for a record with
                    ' no codes, are skipped.
                    If errItems(wkAK) <> "" Then
                        If iErrItem Is Nothing Then
                            ReDim iErrItem(0)
                        End If
                        ' After ReDim iErrItem(0) the only slot is Nothing, which equals "" in a
                        ' VB string comparison, so the first code fills that slot instead of being
                        ' appended.
                        If iErrItem.Length = 1 And iErrItem(0) = "" Then
                            iErrItem(0) = errItems(wkAK)
                        Else
                            ' Codes already present are not added again; numbers whose codes are
                            ' "X;Y" and "Y;Z" give X, Y, Z in first-seen order.
                            If Array.IndexOf(iErrItem, errItems(wkAK)) = -1 Then
                                ReDim Preserve iErrItem(iErrItem.Length)
                                iErrItem(iErrItem.Length - 1) = errItems(wkAK)
                            End If
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Type "1" selects the table loaded by getErrTempFile and "2" the one loaded by
    ''' getErrDtataFile, copied into freshly sized arrays so callers work on copies; any other type
    ''' leaves the caller's one-element placeholder arrays unchanged, so a lookup of a non-empty
    ''' number finds nothing.
    ''' </summary>
    Private Sub setMsgTableAndIndexTable(ByVal strType As String, ByRef tableErrMsg() As errMsgStr, ByRef arrErrIndex() As String)
        If strType = strDataType1 Then
            ReDim tableErrMsg(arrErrTemp.Length - 1)
            ReDim arrErrIndex(arrErrTempIndex.Length - 1)
            arrErrTemp.CopyTo(tableErrMsg, 0)
            arrErrTempIndex.CopyTo(arrErrIndex, 0)
        ElseIf strType = strDataType2 Then
            ReDim tableErrMsg(arrErrData.Length - 1)
            ReDim arrErrIndex(arrErrDataIndex.Length - 1)
            arrErrData.CopyTo(tableErrMsg, 0)
            arrErrDataIndex.CopyTo(arrErrIndex, 0)
        End If
    End Sub
End Class
