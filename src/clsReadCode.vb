' Loads a Shift_JIS code-master CSV into a DataSet named setname, with one table per code category
' from the constructor's list. Each line's third field names its target table. The fields after
' the first three fill the columns named by cols. An empty file returns the tables with no rows.
Partial Public Class clsReadCode
    Inherits clsReadMaster

    ''' <summary>
    ''' The first three fields of a line are not table columns. With four column names, for example,
    ''' each line needs seven fields.
    ''' </summary>
    Private Const COLOFFSET As Integer = 3

    ''' <summary>
    ''' These are the only table names read accepts. If a line names any other table, ds.Tables
    ''' returns Nothing and adding the row fails.
    ''' </summary>
    Private _tables As New ArrayList

    Public Sub New()

        _tables.Add("prefecture_cd")             '都道府県コード
        _tables.Add("application_kbn")           '適用区分
        _tables.Add("data_get_kbn")              '取得区分
        _tables.Add("bus_category_cd")           '事業所分類コード
        _tables.Add("sex")                '性別
        _tables.Add("insured_kbn")               '被保険者区分
        _tables.Add("kaigo_hkn")                 '介護保険
        _tables.Add("kaigo_jyogai_cd")           '適用除外・選択時コード
        _tables.Add("care_kbn")                  '要介護状態区分
        _tables.Add("kijun_shinsei")             '基準収入　適用申請
        _tables.Add("bef_med_insurance")         '医療保険者変更前
        _tables.Add("aft_med_insurance")         '医療保険者変更後
        _tables.Add("lst_kbn")                   'LST区分
        _tables.Add("management_kbn")            '管理区分
        _tables.Add("depend_num")                '被扶養者の人数
        _tables.Add("kinship_kbn")               '続柄区分
        _tables.Add("health_aged_flg")           '健康保健高齢運動機能向上加算対象フラグ
        _tables.Add("qualify_time_kbn")          '資格取得時被扶養者区分
        _tables.Add("start_depend_kbn")          '扶養開始時被扶養者区分
        _tables.Add("start_depend_type")         '扶養開始時被扶養者の種別
        _tables.Add("type_cd")                   '種別コード
        _tables.Add("questionnaire_flg")         '調査票区分フラグ
        _tables.Add("depend_spouse_flg")         '被扶養者の配偶者に対する届出区分
        _tables.Add("condition_flg")             '被保険者状態区分
        _tables.Add("create_kbn")                '作成区分
        _tables.Add("err_kbn")                   '異動-エラー区分
        _tables.Add("return_kbn")                '返戻区分

        _tables.Add("jotai_kbn")        '2009/08/18 追加　状態区分
        _tables.Add("riyou_cmb")        '2009/08/18 追加　記号情報

        _tables.Add("standard_reward_monthly")
        _tables.Add("part_kbn")
    End Sub

    Public Function read(ByVal filename As String, ByVal setname As String, ByVal cols As String()) As DataSet

        Try
            Dim objMsg As New cls_Hj_MsgOutPut
            Dim strMsg As String = String.Empty

            Dim ds As New DataSet(setname)


            Dim tBase As New DataTable("base")
            For Each colName As String In cols
                tBase.Columns.Add(colName, GetType(String))
            Next
            ' The first column is the key of every table, so a repeated code in one table makes
            ' Rows.Add throw. The same code may appear in different tables.
            tBase.PrimaryKey = New DataColumn() {tBase.Columns(0)}

            For Each tableName As String In _tables
                ' Clone copies the columns and primary key but no rows, so every category table
                ' starts empty with the same schema.
                Dim tempTable As DataTable = tBase.Clone
                tempTable.TableName = tableName
                ds.Tables.Add(tempTable)

            Next

            For Each s As String In IO.File.ReadAllLines(filename, System.Text.Encoding.GetEncoding("shift_jis"))
                Dim a() As String = Split(s, ",")

                If a.Length <> cols.Length + COLOFFSET Then
                    Call objMsg.gl_DispMsgbox("2", "2", "M05101", strMsg, filename, "", "")
                    'ログのみ
                    Throw New Exception(strMsg)
                Else
                    ' Rows are appended in file order. Field index 2 chooses the table, and the
                    ' offset is passed on with the whole field array.
                    ds.Tables(a(2)).Rows.Add(fillData(ds.Tables(a(2)), a, COLOFFSET))
                End If
            Next

            read = ds
        Catch ex As Exception
            ' Rethrowing keeps the original stack trace for the caller.
            Throw
        End Try

    End Function

End Class
