''' <summary>
''' Shows a text value in a read-only display: the caller assigns SetData, the form copies it into
''' the text box on load under the product name caption, and the return button closes it.
''' </summary>
Public Class frmMemoryOut
    ''メモリーの内容
    Private strSetData As String

    ''メモリーの内容
    Public Property SetData() As String
        Set(ByVal Value As String)
            strSetData = Value
        End Set
        Get
            Return strSetData
        End Get
    End Property

    ''' <summary>
    ''' SetData is read only here, so it must be assigned before the form is shown; a later
    ''' assignment leaves the text box unchanged.
    ''' </summary>
    Private Sub frmMemoryOut_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' フォームのキャプションをアプリケーションの題名に設定する
        Me.Text = Application.ProductName.ToString()

        '画面へ表示
        Me.txtDispData.Text = strSetData
    End Sub

    Private Sub btnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click
        Me.Close()
    End Sub
End Class
