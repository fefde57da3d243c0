''' <summary>
''' Validates one input row given as a string array through Data: errCheck_Temp copies fields 4 to
''' 15 into tempData, then runs nine range and consistency checks in a fixed order. Each failing
''' check appends its two-digit code to ErrNo and makes the result True. The flag stays True once
''' set, since each check receives the previous result and only ever sets it. Fields 9 to 15 hold
''' numbers, and blank ones are taken as "0" before checking. Data must hold at least 16 elements;
''' ErrNo is reset on every run and lists the codes of all failing checks, or is Nothing when all
''' pass.
''' </summary>
Public Class cls_Hj_Datacheck_Temp
    Structure errTempData
        Dim strA01 As String

        Dim strA02 As String
        Dim strA03 As String
        Dim strA04 As String

        Dim strA05 As String
        Dim strA06 As String
        Dim strA07 As String

        Dim strA08 As String
        Dim strA09 As String
        Dim strA10 As String

        Dim strA11 As String
        Dim strA12 As String
    End Structure

    Private inData() As String
    Private outErrNo() As String
    Dim tempData As errTempData
    ''' <summary>
    ''' Codes appended to ErrNo, one per check, in the same order as checkErr01 to checkErr09.
    ''' </summary>
    Const strErrNo01 As String = "01"

    Const strErrNo02 As String = "02"

    Const strErrNo03 As String = "03"

    Const strErrNo04 As String = "04"

    Const strErrNo05 As String = "05"

    Const strErrNo06 As String = "06"

    Const strErrNo07 As String = "07"

    Const strErrNo08 As String = "08"

    Const strErrNo09 As String = "09"

    Property Data() As String()
        Get
            Return inData
        End Get
        Set(ByVal value As String())
            inData = value
        End Set
    End Property

    Property ErrNo() As String()
        Get
            Return outErrNo
        End Get
        Set(ByVal value As String())
            outErrNo = value
        End Set
    End Property


    Sub inputDataSet()
        tempData.strA01 = inData(4)
        tempData.strA02 = inData(5)
        tempData.strA03 = inData(6)
        tempData.strA04 = inData(7)
        tempData.strA05 = inData(8)

        ' Blank or whitespace-only numeric fields become "0", so an empty count is checked as
        ' zero; fields 4 to 8 are copied as they are and no check reads them.
        tempData.strA06 = strNullToInt0(inData(9))
        tempData.strA07 = strNullToInt0(inData(10))
        tempData.strA08 = strNullToInt0(inData(11))
        tempData.strA09 = strNullToInt0(inData(12))
        tempData.strA10 = strNullToInt0(inData(13))
        tempData.strA11 = strNullToInt0(inData(14))
        tempData.strA12 = strNullToInt0(inData(15))


        ' Clearing here makes each errCheck_Temp call report only its own failures.
        outErrNo = Nothing
    End Sub

    Function strNullToInt0(ByVal inData As String) As String
        ' Trim treats Nothing as an empty string, so a Nothing field also becomes "0".
        If Trim(inData) = "" Then
            Return "0"
        Else
            Return inData
        End If
    End Function

    Private Sub setErrNo(newErrNo As String)
        ' Grows the array by one on each call, keeping codes in the order the checks ran.
        If IsNothing(outErrNo) Then ReDim outErrNo(0) Else ReDim Preserve outErrNo(outErrNo.Length)
        outErrNo(outErrNo.Length - 1) = newErrNo
    End Sub

    Public Function errCheck_Temp() As Boolean
        Dim bErrInf = False
        inputDataSet()
        bErrInf = checkErr01(bErrInf)
        bErrInf = checkErr02(bErrInf)
        bErrInf = checkErr03(bErrInf)
        bErrInf = checkErr04(bErrInf)
        bErrInf = checkErr05(bErrInf)
        bErrInf = checkErr06(bErrInf)
        bErrInf = checkErr07(bErrInf)
        bErrInf = checkErr08(bErrInf)
        bErrInf = checkErr09(bErrInf)
        Return bErrInf
    End Function

    Private Function checkErr01(ByVal bErrInf As Boolean) As Boolean '仮入力で（様式６－２）A06「診療報酬明細書数(枚)」の値が妥当でない場合
        Dim bErrInf_ = bErrInf
        ' A value CInt cannot convert, such as letters or a number beyond Int32, raises an
        ' exception that the Catch records as the same failure; every check uses this pattern.
        Try
            ' A06 passes only within 100 to 200000 inclusive.
            If CInt(tempData.strA06) < 100 Or CInt(tempData.strA06) > 200000 Then
                setErrNo(strErrNo01)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo01)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr02(ByVal bErrInf As Boolean) As Boolean    '仮入力で（様式６－２）A07「入院診療報酬明細書数」の値が妥当でない場合
        Dim bErrInf_ = bErrInf
        Try
            ' The division is floating point, so A07 passes when A06/100 - 1 < A07 <= A06/100 + 1;
            ' for A06 = 1000 that is 9 < A07 <= 11, so 10 and 11 pass and 9 fails.
            If (CInt(tempData.strA06) / 100 - 1) >= CInt(tempData.strA07) Or CInt(tempData.strA07) > (CInt(tempData.strA06) / 100 + 1) Then
                setErrNo(strErrNo02)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo02)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr03(ByVal bErrInf As Boolean) As Boolean    '仮入力で（様式６－２）A08「レセプト点数の合計(点)」の値が妥当でない場合
        Dim bErrInf_ = bErrInf
        Try
            ' A08 must lie in 0 to 20000 inclusive.
            If CInt(tempData.strA08) < 0 Or CInt(tempData.strA08) > 20000 Then
                setErrNo(strErrNo03)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo03)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr04(ByVal bErrInf As Boolean) As Boolean    '仮入力で（様式６－２）A09「入院のレセプト点数の合計(点)」の値が妥当でない場合
        Dim bErrInf_ = bErrInf
        Try
            ' A09 may not exceed A08.
            If CInt(tempData.strA09) > CInt(tempData.strA08) Then
                setErrNo(strErrNo04)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo04)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr05(ByVal bErrInf As Boolean) As Boolean    '仮入力で（様式６－２）A09「入院のレセプト点数の合計(点)」の値が妥当でない場合
        'A8「レセプト点数の合計(点)」とA9「入院のレセプト点数の合計(点)」が合致すること
        Dim bErrInf_ = bErrInf
        Try
            ' A09 passes when (A08 - 25)/50 < A09 <= (A08 + 25)/50, a window one wide around
            ' A08/50; for A08 = 1000 it is 19.5 < A09 <= 20.5, so only 20 passes.
            If ((CInt(tempData.strA08) - 25) / 50) >= CInt(tempData.strA09) Or CInt(tempData.strA09) > ((CInt(tempData.strA08) + 25) / 50) Then
                setErrNo(strErrNo05)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo05)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr06(ByVal bErrInf As Boolean) As Boolean    '仮入力で（様式６－２）A010「訪問レセプト点数の合計(点)」の値が妥当でない場合
        Dim bErrInf_ = bErrInf
        Try
            ' A10 must lie in 0 to 20000 inclusive.
            If CInt(tempData.strA10) < 0 Or CInt(tempData.strA10) > 20000 Then
                setErrNo(strErrNo06)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo06)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr07(ByVal bErrInf As Boolean) As Boolean    '仮入力で（様式６－２）A11「訪問診療報酬明細書数」の値が妥当でない場合
        '（様式６－２）
        Dim bErrInf_ = bErrInf
        Try
            ' A11 may not exceed A10.
            If CInt(tempData.strA11) > CInt(tempData.strA10) Then
                setErrNo(strErrNo07)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo07)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr08(ByVal bErrInf As Boolean) As Boolean    '仮入力で（様式６－２）A11「訪問診療報酬明細書数」の値が妥当でない場合
        Dim bErrInf_ = bErrInf
        Try
            ' Same window as checkErr05 applied to A10 and A11; for A10 = 500 it is 9.5 < A11 <=
            ' 10.5, so only 10 passes.
            If ((CInt(tempData.strA10) - 25) / 50) >= CInt(tempData.strA11) Or CInt(tempData.strA11) > ((CInt(tempData.strA10) + 25) / 50) Then
                setErrNo(strErrNo08)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo08)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

    Private Function checkErr09(ByVal bErrInf As Boolean) As Boolean
        Dim bErrInf_ = bErrInf
        Try
            ' A12 must be "1" or "2" after trimming; a blank A12 was turned into "0" by
            ' inputDataSet and so fails here.
            If Not (Trim(tempData.strA12) = "1") And Not (Trim(tempData.strA12) = "2") Then
                setErrNo(strErrNo09)
                bErrInf_ = True
            End If
        Catch ex As Exception
            setErrNo(strErrNo09)
            bErrInf_ = True
        End Try
        Return bErrInf_
    End Function

End Class
