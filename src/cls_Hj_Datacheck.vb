''' <summary>
''' Checks one comma-separated record by routing on its trimmed first field. A value of "1" goes to
''' cls_Hj_Datacheck_Temp. A value of "2" goes to cls_Hj_Datacheck_Data together with CheckYear.
''' Callers set RecordData, and CheckYear for type 2, before errCheck, then read ErrAllNum and
''' ErrNo.
''' </summary>
Public Class cls_Hj_Datacheck

    ''' <summary>
    ''' errCheck does not read this value; it is only stored and returned.
    ''' </summary>
    Private inRecordNum As Integer
    Private inRecordData As String
    Private inCheckYear As String
    Private outErrAllNum As Integer     'エラーの総数
    ''' <summary>
    ''' These outputs are written only when a check reports errors. They are never cleared, so a
    ''' reused instance keeps the previous error list after a clean record.
    ''' </summary>
    Private outErrNo() As String        '発生した総てのエラーNo郡

  
#Region "インプット"
    ''' <summary>
    ''' 開始レコード位置
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property RecordNum() As Integer
        Set(ByVal Value As Integer)
            inRecordNum = Value
        End Set
        Get
            Return inRecordNum
        End Get
    End Property
    ''' <summary>
    ''' レコードデータ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property RecordData() As String
        Set(ByVal Value As String)
            inRecordData = Value
        End Set
        Get
            Return inRecordData
        End Get
    End Property
    Public Property CheckYear() As String
        Set(ByVal Value As String)
            inCheckYear = Value
        End Set
        Get
            Return inCheckYear
        End Get
    End Property

#End Region

#Region "アウトプット"
    ''' <summary>
    ''' データチェックエラー総数の出力
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ErrAllNum() As Integer
        Set(ByVal Value As Integer)
            outErrAllNum = Value
        End Set
        Get
            Return outErrAllNum
        End Get
    End Property
    ''' <summary>
    ''' データエラーNo郡の出力
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ErrNo() As String()
        Set(ByVal Value As String())
            outErrNo = Value
        End Set
        Get
            Return outErrNo
        End Get
    End Property

#End Region
 

#Region "データチェック"
    ''' <summary>
    ''' 基本チェック処理
    ''' </summary>
    ''' <returns>エラーの有無（ TRUE or False ）</returns>
    ''' <remarks></remarks>
    Public Function errCheck() As Boolean

        Dim buf() As String
        Dim doRet As Boolean

        ' Splitting a non-empty string always yields at least one element, so buf(0) exists.
        buf = inRecordData.Split(","c)

        ' Any first field other than "1" or "2" runs no check and returns False.
        If Trim(buf(0)) = "1" Then

            Dim oCheckT As New cls_Hj_Datacheck_Temp
            ' Each checker gets its own copy of the fields, with the same length as buf.
            oCheckT.Data = New String(buf.Length - 1) {}
            buf.CopyTo(oCheckT.Data, 0)

            doRet = oCheckT.errCheck_Temp()
            If doRet Then
                ' For example, three error numbers give ErrAllNum 3 and a copied three-element
                ' ErrNo.
                outErrAllNum = oCheckT.ErrNo.Length
                outErrNo = New String(outErrAllNum - 1) {}
                oCheckT.ErrNo.CopyTo(outErrNo, 0)
            End If

        ElseIf Trim(buf(0)) = "2" Then

            Dim oCheckD As New cls_Hj_Datacheck_Data
            oCheckD.Data = New String(buf.Length - 1) {}
            buf.CopyTo(oCheckD.Data, 0)
            oCheckD.CheckYear = inCheckYear

            doRet = oCheckD.errCheck_Data()
            If doRet Then
                outErrAllNum = oCheckD.ErrNo.Length
                outErrNo = New String(outErrAllNum - 1) {}
                oCheckD.ErrNo.CopyTo(outErrNo, 0)
            End If

        End If

       
        '戻り値セット
        errCheck = doRet

    End Function

#End Region

 
End Class
