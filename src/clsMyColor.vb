' Maps status codes to System.Drawing colors for screens and lists. Error-type codes give paired
' back and fore colors, operation IDs give back colors, and division and survey-message codes give
' text colors. All members are Shared lookups that keep no state. Any code a function does not
' list falls back to White for backgrounds or Black for text.
Option Explicit On
Option Strict On

Public Class clsMyColor

#Region "背景色"

    ''' <summary>
    ''' ErrIdに対応した背景色を返します
    ''' </summary>
    ''' <param name="Code">errorkind_cd:エラー種別コード</param>
    ''' <returns>背景色</returns>
    ''' <remarks></remarks>
    Public Shared Function getErrorTypeBackColor(Optional Code As String = "") As System.Drawing.Color

        ' Red is the only back color here that getErrorTypeForeColor pairs with White text, which
        ' keeps error rows readable, so the cases of the two functions must change together.
        Select Case Code
            Case ERRTYPE_ERROR : Return Color.Red             'エラー
            Case ERRTYPE_CAUTION : Return Color.Yellow          '警告エラー
            Case ERRTYPE_MAXERROR : Return Color.Aqua
            Case ERRTYPE_NORMAL : Return Color.White           '正常
            Case Else : Return Color.White
        End Select

    End Function

    ''' <summary>
    ''' ErrIdに対応した文字色を返します
    ''' </summary>
    ''' <param name="Code">errorkind_cd:エラー種別コード</param>
    ''' <returns>文字色</returns>
    ''' <remarks></remarks>
    Public Shared Function getErrorTypeForeColor(Optional Code As String = "") As System.Drawing.Color

        Select Case Code
            Case ERRTYPE_ERROR : Return Color.White           'エラー
            Case ERRTYPE_CAUTION : Return Color.Black           '警告エラー
            Case ERRTYPE_MAXERROR : Return Color.Black
            Case ERRTYPE_NORMAL : Return Color.Black           '正常
            Case Else : Return Color.Black
        End Select

    End Function

    ''' <summary>
    ''' Operationに対応した背景色を返します
    ''' </summary>
    ''' <param name="Code">操作ID</param>
    ''' <returns>背景色</returns>
    ''' <remarks></remarks>
    Public Shared Function getOperationBackColor(Optional Code As Integer = 0) As System.Drawing.Color

        ' Code is compared with the clsMyVariable.OperationId members, so the enum passed as an
        ' Integer gets LightCyan, PaleGreen or MistyRose, and any other value gets White.
        Select Case Code
            Case clsMyVariable.OperationId.Insert : Return Color.LightCyan     '新規
            Case clsMyVariable.OperationId.Update : Return Color.PaleGreen     '更新
            Case clsMyVariable.OperationId.Delete : Return Color.MistyRose     '削除
            Case Else : Return Color.White
        End Select

    End Function

#End Region

#Region "文字色"

    ''' <summary>
    ''' ErrorDivisionに対応した文字色を返します
    ''' </summary>
    ''' <param name="Code">errorDivision:事業所区分</param>
    ''' <returns>文字色</returns>
    ''' <remarks></remarks>
    Public Shared Function getErrorDivisionForeColor(Optional Code As String = "") As System.Drawing.Color

        ' Division codes are compared as exact strings, so a value such as " 1" or "01" falls
        ' through to Black.
        Select Case Code
            Case "1" : Return Color.Red         'WEB版
            Case "2" : Return Color.Orange      'Web一覧表示
            Case Else : Return Color.Black      'その他
        End Select

    End Function

    ''' <summary>
    ''' 調査メッセージ区分に対応した文字色を返します
    ''' </summary>
    ''' <param name="Code">メッセージ区分</param>
    ''' <returns>文字色</returns>
    ''' <remarks></remarks>
    Public Shared Function getServeyMessageForeColor(Optional Code As Integer = 0) As System.Drawing.Color

        ' Codes 1 and 2 match the legend texts from clsMyWording.getServeyMessage, which name blue
        ' and green text, so a change here needs the same change there.
        Select Case Code
            Case 1 : Return Color.Blue         '記号・番号⇔都道府県・組合・支部　不一致
            Case 2 : Return Color.Green        '記号・番号重複
            Case Else : Return Color.Black      'その他
        End Select

    End Function
#End Region

End Class
