''' <summary>
''' A selection dialog that shows the rows bound at load in a grid and hands the chosen row's code
''' and name back to its caller through two read-only properties. OK, a double-click on a data row
''' and Enter all go through btnOK_Click, which copies the current row's first two cells into the
''' backing fields before closing. Cancel closes without touching them, so the caller should read
''' the properties only after an OK.
''' </summary>
Public Class frmSelectAssoc

    '========================================================================================
    ' クラス変数（プライベート）
    '========================================================================================
    Private _strCode As String
    ''' <summary>
    ''' Both fields stay Nothing until btnOK_Click fills them, and a later Cancel leaves any earlier
    ''' values in place.
    ''' </summary>
    Private _strName As String

    '========================================================================================
    ' プロパティ（パブリック）
    '========================================================================================
    '組合コード
    Public ReadOnly Property strCode() As String
        Get
            Return _strCode
        End Get
    End Property
    '組合名称
    Public ReadOnly Property strName() As String
        Get
            Return _strName
        End Get
    End Property

    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmSelectAssoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid takes dtAssoc's column order, and btnOK_Click depends on that order: the code
        ' must be in column 0 and the name in column 1.
        dgvAssocList.DataSource = dtAssoc
    End Sub

    ''' <summary>
    ''' OKボタン_Click：OK
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' An empty list has no current row, so OK selects nothing and the caller sees Cancel.
        If dgvAssocList.CurrentRow Is Nothing Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If
        ' Cells are read by position rather than by name, so reordering the source columns would
        ' swap code and name.
        _strCode = dgvAssocList.Item(0, dgvAssocList.CurrentRow.Index).Value
        _strName = dgvAssocList.Item(1, dgvAssocList.CurrentRow.Index).Value
        Me.Close()

    End Sub

    ''' <summary>
    ''' 戻るボタン_Click:戻る
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without writing the fields, so the caller keeps whatever they held before.
        Me.Close()
    End Sub


    ''' <summary>
    ''' グリッドダブルクリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvAssocList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAssocList.CellDoubleClick
        '範囲外チェック
        If e.RowIndex < 0 Then
            ' A RowIndex of -1 means the column header was double-clicked, so it must not count as
            ' a selection.
            Exit Sub
        End If

        ' Routing through the OK button keeps a single path that fills the fields.
        btnOK.PerformClick()

    End Sub
    ''' <summary>
    ''' クリックした行にチェック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvAssocList_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvAssocList.CellMouseUp

        Try
            Dim dgvAssocList As DataGridView = DirectCast(sender, DataGridView)

            If dgvAssocList.Rows.Count <= 0 Then
                Exit Sub
            End If

            ' Any exception here is swallowed, for example when there is no current cell.
            dgvAssocList.CurrentCell.Selected = True

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' 選択行を制御
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvAssocList_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvAssocList.CellPainting
        Try
            ' Header cells have index -1 and keep their default painting.
            If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
                ' Clearing only the Focus flag keeps the background, content and selection colours
                ' but drops the dotted focus rectangle.
                Dim eptMyEditPaint As DataGridViewPaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus
                e.Paint(e.ClipBounds, eptMyEditPaint)
                ' Marking the cell handled stops the grid's default painting, which would draw the
                ' focus rectangle again.
                e.Handled = True

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' KeyDown：実行
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvAssocList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
               Handles dgvAssocList.KeyDown
        Try
            ' Enter picks the current row exactly as the OK button does.
            If e.KeyCode = Keys.Enter Then
                '実行
                btnOK.PerformClick()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
