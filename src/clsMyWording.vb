' Turns codes into the Japanese labels shown on screens and printouts: report kinds, use-division
' abbreviations, error-type words, operation names and survey-message legends. Every function is a
' Shared Select Case that keeps no state. Any code a function does not list gives an empty string.
' The legend texts describe the colors that clsMyColor assigns to the same survey-message codes.
Option Explicit On
Option Strict On

Public Class clsMyWording

    ''' <summary>
    ''' DocTypeに対応した帳票名を返します
    ''' </summary>
    ''' <param name="Code">帳票区分</param>
    ''' <returns>帳票名</returns>
    ''' <remarks></remarks>
    Public Shared Function getDocumentName(ByVal Code As DocType) As String
        ' Values are compared with the DocType enum nested in this class, and a value cast from
        ' any Integer outside 0 to 3 returns an empty name.
        Select Case Code
            Case DocType.Attach : Return "健康保険被保険者実態調査添付書印刷"
            Case DocType.Survey : Return "調査票印刷"
            Case DocType.SurveyList : Return "調査票作成一覧確認リスト印刷"
            Case DocType.ErrorList : Return "エラーリスト印刷"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' 利用区分に対応した略称を返します
    ''' </summary>
    ''' <param name="Code">利用区分</param>
    ''' <returns>略称</returns>
    ''' <remarks></remarks>
    Public Shared Function getUseDivisionAbbr(ByVal Code As String) As String
        ' Only "1", "2" and "3" have abbreviations, and each text carries its own parentheses.
        Select Case Code
            Case "1" : Return "(A:全データ作成版)"
            Case "2" : Return "(B:調査票データ受付版)"
            Case "3" : Return "(C:添付書・調査票データ受付版)"
            Case Else : Return ""
        End Select
    End Function

#Region "エラー"

    ''' <summary>
    ''' ErrorTypeに対応したエラーの説明文を返します
    ''' </summary>
    ''' <param name="Code">errorkind_cd:エラー種別コード</param>
    ''' <returns>説明文</returns>
    ''' <remarks></remarks>
    Public Shared Function getErrorTypeWording(Optional Code As String = "") As String

        ' ERRTYPE_MAXERROR returns an empty word, the same as an unknown code, although clsMyColor
        ' gives it an Aqua back color.
        Select Case Code
            Case ERRTYPE_ERROR : Return "エラー"
            Case ERRTYPE_CAUTION : Return "警告エラー"
            Case ERRTYPE_MAXERROR : Return ""
            Case ERRTYPE_NORMAL : Return "正　常"
            Case Else : Return ""
        End Select

    End Function

#End Region

#Region "オペレーション"

    ''' <summary>
    ''' OperationIDを日本語に変更します
    ''' </summary>
    ''' <param name="Code">操作ID</param>
    ''' <returns>日本語で操作名</returns>
    ''' <remarks></remarks>
    Public Shared Function getOperationName(Optional Code As Integer = 0) As String

        ' Insert and Update both give "登録", so the name alone cannot tell them apart;
        ' getOperationLabel gives a distinct label for each of the three.
        Select Case Code
            Case clsMyVariable.OperationId.Insert : Return "登録"     '新規
            Case clsMyVariable.OperationId.Update : Return "登録"     '更新
            Case clsMyVariable.OperationId.Delete : Return "削除"     '削除
            Case Else : Return ""
        End Select

    End Function

    ''' <summary>
    ''' OperationIDを日本語に変更します
    ''' </summary>
    ''' <param name="Code">操作ID</param>
    ''' <returns>日本語で操作名</returns>
    ''' <remarks></remarks>
    Public Shared Function getOperationLabel(Optional Code As Integer = 0) As String

        Select Case Code
            Case clsMyVariable.OperationId.Insert : Return "新　規"     '新規
            Case clsMyVariable.OperationId.Update : Return "変　更"     '更新
            Case clsMyVariable.OperationId.Delete : Return "削　除"     '削除
            Case Else : Return ""
        End Select

    End Function

#End Region

    ''' <summary>
    ''' The legend for code 1 names blue text and the legend for code 2 names green text, matching
    ''' the colors from clsMyColor.getServeyMessageForeColor.
    ''' </summary>
    Public Shared Function getServeyMessage(Optional Code As Integer = 0) As String

        Select Case Code
            Case 1
                Return "※青文字 = 都道府県・組合・支部コードが基本情報と一致していません"
            Case 2
                Return "※緑文字 = 記号・番号が重複しているデータがあります"
            Case Else : Return ""
        End Select

    End Function

    ''' <summary>
    ''' The explicit values 0 to 3 fix the number of each kind, so reordering the members does not
    ''' change stored or passed values.
    ''' </summary>
    Enum DocType
        Attach = 0      '添付書
        Survey = 1      '調査票
        SurveyList = 2  '調査票作成一覧確認リスト
        ErrorList = 3   'エラーリスト
    End Enum

End Class
