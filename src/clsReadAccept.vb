''' <summary>
''' Reads a Shift_JIS comma-split file and pairs each field with the column name at the same
''' position. The pairs go into one Hashtable. A line whose field count differs from cols is logged
''' and aborts the read with an exception.
''' </summary>
Public Class clsReadAccept

    Public Sub New()

    End Sub

    Public Function read(ByVal filename As String, ByVal cols As String()) As Hashtable

        Try
            Dim objMsg As New cls_Hj_MsgOutPut
            Dim strMsg As String = String.Empty
            Dim hsResult As New Hashtable     '処理結果

            For Each s As String In IO.File.ReadAllLines(filename, System.Text.Encoding.GetEncoding("shift_jis"))
                Dim a() As String = Split(s, ",")

                If a.Length <> cols.Length Then
                    Call objMsg.gl_DispMsgbox("2", "2", "M05101", strMsg, filename, "", "")
                    'ログのみ
                    Throw New Exception(strMsg)
                Else
                    For i As Integer = cols.GetLowerBound(0) To cols.GetUpperBound(0)
                        ' All lines share one Hashtable, so a second line repeats keys and Add
                        ' throws.
                        hsResult.Add(cols(i), a(i))
                    Next
                End If
            Next

            read = hsResult
        Catch ex As Exception
            Throw
        End Try

    End Function

End Class
