' Loads a comma-separated Shift_JIS master file into a DataTable with one string column per given
' name, keyed on the first column. read checks every line for the expected field count and adds it
' as a row built by fillData. Any exception is rethrown to the caller.
Option Explicit On

  '---------------------------------------------------------------------------
  ' クラス名    ： clsReadMaster
  ' 機能        ： マスタデータ読込クラス(CSV想定)
  '---------------------------------------------------------------------------
Public Class clsReadMaster

  '---------------------------------------------------------------------------
  ' メソッド名  ： clsReadMaster_New
  ' 機能        ： <コンストラクタ (clsReadMaster)>
  '---------------------------------------------------------------------------
  Public Sub New()

  End Sub

  Public Function read(ByVal filename As String, ByVal tblname As String, ByVal cols As String()) As DataTable

    Try

      Dim GW_cls_MSG As New cls_Hj_MsgOutPut
      Dim GW_CHR_MSG As String = String.Empty

      Dim tab As New DataTable(tblname) '取り込んだマスタ情報を一旦格納する

      '列作成
      For Each col As String In cols
        tab.Columns.Add(col, GetType(System.String))
      Next

      '主キーを設定
      tab.PrimaryKey = New DataColumn() {tab.Columns(0)}

      'ファイルオープン
      Dim arrList() As String '読込データ用配列

      arrList = System.IO.File.ReadAllLines(filename, System.Text.Encoding.GetEncoding("shift_jis"))

      For Each strLine As String In arrList
        Dim str() As String '一時格納用配列

        ' Split gives quotes no special meaning, so a quoted comma adds a field and fails the
        ' count check.
        str = Split(strLine, ",")

        If str.Length <> cols.Length Then
          ' エラー対象
          Call GW_cls_MSG.gl_DispMsgbox("2", "2", "M05101", GW_CHR_MSG, filename, "", "")
          Throw New Exception(GW_CHR_MSG)
        End If

        '字句解析
        tab.Rows.Add(fillData(tab, str))
      Next

      Return tab
    Catch ex As Exception
      Throw
    End Try

  End Function

  '---------------------------------------------------------------------------
  ' メソッド名  ： fillData
  ' 機能        ： DataTable にデータを設定する
  '---------------------------------------------------------------------------
  Protected Function fillData(ByVal tab As DataTable, ByVal strValue As String(), _
      Optional ByVal offset As Integer = 0) As DataRow

    Try
      Dim wk_row As DataRow = tab.NewRow

      Dim cnt As Integer
      For cnt = 0 To tab.Columns.Count - 1
        ' Field cnt + offset fills column cnt, so the array needs Columns.Count + offset entries;
        ' read passes no offset, so it is 0 there.
        wk_row(cnt) = strValue(cnt + offset)
      Next

      Return wk_row
    Catch ex As Exception
      Throw
    End Try

  End Function

End Class
