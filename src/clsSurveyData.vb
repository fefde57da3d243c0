' Holds one survey year's fixed-width record file in memory as a DataTable of string columns, and
' turns a chosen record into a Tyousahyou. The constructor builds an ordered table mapping field
' names to widths and creates one column per field. Read cuts each Shift_JIS line into those
' fields. Write pads each row back to width and overwrites the file. Convert looks up a record by
' Record_Number. Write and the rollback use the file name built from the era and year stored by
' the last Read. A failed Write reloads the table from the file before rethrowing.
Option Explicit On
Option Strict On

Imports System.IO
Imports System.Text

Public Class clsSurveyData
    ''' <summary>
    ''' One row per file line; every column is a String holding the trimmed field text.
    ''' </summary>
    Private m_dttSurveyData As DataTable

    Private m_strSurveyYear As String
    Private m_strSurveyEra As String

    ''' <summary>
    ''' Maps field name to width in characters. The order of keys is the record layout.
    ''' </summary>
    Private m_dtyItemDefine As Dictionary(Of String, Integer)

    Public ReadOnly Property SurveyData() As DataTable
        Get
            Return m_dttSurveyData
        End Get
    End Property
    Public ReadOnly Property SurveyYear() As String
        Get
            Return m_strSurveyYear
        End Get
    End Property
    ''' <summary>
    ''' Returns the era passed to the last Read; it is empty until Read is called.
    ''' </summary>
    Public ReadOnly Property SurverEra() As String
        Get
            Return m_strSurveyEra
        End Get
    End Property
    ''' <summary>
    ''' SetItemDefine must run before SetColumnDefine, because the columns are created from its
    ''' keys.
    ''' </summary>
    Public Sub New()
        Me.m_dttSurveyData = Nothing
        Me.m_strSurveyYear = ""
        Me.m_strSurveyEra = ""
        Me.m_dtyItemDefine = New Dictionary(Of String, Integer)
        Me.SetItemDefine()

        Me.m_dttSurveyData = New DataTable("SurveyData")
        Me.SetColumnDefine()

    End Sub

    Public Sub Close()
        Me.Finalize()
    End Sub

    ''' <summary>
    ''' Stores the era and year first because GetFileName reads them. Rows are cleared so a repeated
    ''' Read replaces the data instead of appending. A missing file leaves an empty table with no
    ''' error. Each line, blank or not, becomes one row.
    ''' </summary>
    Public Sub Read(ByVal p_strSurveyEra As String, ByVal p_strSurveyYear As String)
        Dim l_strArrReadData() As String
        Try
            Me.m_strSurveyEra = p_strSurveyEra
            Me.m_strSurveyYear = p_strSurveyYear

            Me.m_dttSurveyData.Rows.Clear()

            If File.Exists(Me.GetFileName) Then
                ' Lines are decoded as Shift_JIS, the same encoding Write and RollbackTableData
                ' use, so a read and a write round-trip the same text.
                l_strArrReadData = File.ReadAllLines(Me.GetFileName, Encoding.GetEncoding("shift_jis"))

                For Each _strData As String In l_strArrReadData
                    Me.m_dttSurveyData.Rows.Add(GetTableData(_strData))
                Next
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes every row in table order, one line each. An empty table yields a zero-length array
    ''' and an empty file. On any failure the in-memory table is reloaded from the file, discarding
    ''' unsaved changes, and the exception is rethrown.
    ''' </summary>
    Public Sub Write()
        Try
            Dim l_strArrFileData() As String = Nothing
            With Me.m_dttSurveyData
                ReDim l_strArrFileData(.Rows.Count - 1)
                For l_intRowCount As Integer = 0 To .Rows.Count - 1
                    l_strArrFileData(l_intRowCount) = Me.GetFileData(.Rows(l_intRowCount))

                Next
            End With
            ' WriteAllLines replaces the whole file rather than appending.
            File.WriteAllLines(Me.GetFileName, l_strArrFileData, Encoding.GetEncoding("shift_jis"))
        Catch ex As Exception
            '失敗した場合でも継続する為にロールバックだけして
            Me.RollbackTableData()
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Returns a Tyousahyou filled from the first row whose Record_Number matches. When none
    ''' matches, it returns a new Tyousahyou with nothing assigned by this class.
    ''' </summary>
    Public Function Convert(ByVal p_strRecordNumber As String) As Tyousahyou
        Try
            Dim l_objTyousahyou As New Tyousahyou
            Dim l_strArrSelectRow() As DataRow = Nothing
            Dim l_strQuery As String = String.Empty

            ' Doubling single quotes keeps the value a literal in the DataTable filter: 12'3
            ' becomes Record_Number = '12''3'. The match is against the trimmed stored text.
            l_strQuery = "Record_Number = " & "'" & Replace(p_strRecordNumber, "'", "''") & "'"
            l_strArrSelectRow = Me.m_dttSurveyData.Select(l_strQuery)

            If l_strArrSelectRow.Length > 0 Then
                Me.ConvertTyousahyou(l_strArrSelectRow(0), l_objTyousahyou)
            End If
            Convert = l_objTyousahyou
        Catch ex As Exception
            Throw
        End Try
    End Function

#Region "MethodPrivate"
    ''' <summary>
    ''' The widths sum to 268 characters: 108 for the fixed fields and 16 dependent blocks of 10.
    ''' For example, Record_Number occupies positions 5–14, Update_Date 37–50, and the first
    ''' dependent block starts at 109.
    ''' </summary>
    Private Sub SetItemDefine()
        ' SetColumnDefine, GetTableData and GetFileData all walk Keys and take it to be in the
        ' order of these Add calls, so reordering them changes the record layout.
        With m_dtyItemDefine
            .Add("InvestigationVote_Year", 4)
            .Add("Record_Number", 10)
            .Add("Make_Date", 8)
            .Add("Make_Division", 1)
            .Add("Error_Division", 1)
            .Add("Return_Existence", 1)
            .Add("RePunch_Flag", 1)
            .Add("Reserve_01", 9)
            .Add("Delete_Division", 1)
            .Add("Update_Date", 14)
            .Add("Data_Division", 1)
            .Add("Prefecture", 2)
            .Add("Assoc", 5)
            .Add("Lodge", 2)
            .Add("Insurancecard_Code", 5)
            .Add("Insurancecard_Number", 7)
            .Add("Application_Division", 1)
            .Add("Prefecture_Number", 2)
            .Add("Business_Number", 2)
            .Add("Business_Assured_Count", 6)
            .Add("Sex", 1)
            .Add("BirthDate_Era", 1)
            .Add("Birthdate_Year", 2)
            .Add("Birthdate_Month", 2)
            .Add("Assured_Division", 1)
            .Add("Part", 1)
            .Add("Qualifying_Age", 1)
            .Add("Standard_Reward_Monthly", 4)
            .Add("Standard_Bonus", 5)
            .Add("Care_Insurance", 1)
            .Add("Care_Insurance_Exception", 1)
            .Add("Standard_Income_Application", 1)
            .Add("Subscriber", 1)
            .Add("Seceder", 1)
            .Add("Dependent_Count", 2)
            .Add("Dependent_Sex_1", 1)
            .Add("Dependent_BirthDate_Era_1", 1)
            .Add("Dependent_BirthDate_Year_1", 2)
            .Add("Dependent_Birthdate_Month_1", 2)
            .Add("Dependent_Relationship_1", 1)
            .Add("Dependent_CommencingTime_1", 1)
            .Add("Dependent_Care_Insurance_1", 1)
            .Add("Dependent_Care_Insurance_Exception_1", 1)

            ' Each dependent block repeats the same eight fields with suffixes _1 to _16.
            ' ConvertTyousahyou builds these names from the suffix, so spellings such as BirthDate
            ' versus Birthdate must stay exactly as written.
            .Add("Dependent_Sex_2", 1)
            .Add("Dependent_BirthDate_Era_2", 1)
            .Add("Dependent_BirthDate_Year_2", 2)
            .Add("Dependent_Birthdate_Month_2", 2)
            .Add("Dependent_Relationship_2", 1)
            .Add("Dependent_CommencingTime_2", 1)
            .Add("Dependent_Care_Insurance_2", 1)
            .Add("Dependent_Care_Insurance_Exception_2", 1)

            .Add("Dependent_Sex_3", 1)
            .Add("Dependent_BirthDate_Era_3", 1)
            .Add("Dependent_BirthDate_Year_3", 2)
            .Add("Dependent_Birthdate_Month_3", 2)
            .Add("Dependent_Relationship_3", 1)
            .Add("Dependent_CommencingTime_3", 1)
            .Add("Dependent_Care_Insurance_3", 1)
            .Add("Dependent_Care_Insurance_Exception_3", 1)

            .Add("Dependent_Sex_4", 1)
            .Add("Dependent_BirthDate_Era_4", 1)
            .Add("Dependent_BirthDate_Year_4", 2)
            .Add("Dependent_Birthdate_Month_4", 2)
            .Add("Dependent_Relationship_4", 1)
            .Add("Dependent_CommencingTime_4", 1)
            .Add("Dependent_Care_Insurance_4", 1)
            .Add("Dependent_Care_Insurance_Exception_4", 1)

            .Add("Dependent_Sex_5", 1)
            .Add("Dependent_BirthDate_Era_5", 1)
            .Add("Dependent_BirthDate_Year_5", 2)
            .Add("Dependent_Birthdate_Month_5", 2)
            .Add("Dependent_Relationship_5", 1)
            .Add("Dependent_CommencingTime_5", 1)
            .Add("Dependent_Care_Insurance_5", 1)
            .Add("Dependent_Care_Insurance_Exception_5", 1)

            .Add("Dependent_Sex_6", 1)
            .Add("Dependent_BirthDate_Era_6", 1)
            .Add("Dependent_BirthDate_Year_6", 2)
            .Add("Dependent_Birthdate_Month_6", 2)
            .Add("Dependent_Relationship_6", 1)
            .Add("Dependent_CommencingTime_6", 1)
            .Add("Dependent_Care_Insurance_6", 1)
            .Add("Dependent_Care_Insurance_Exception_6", 1)

            .Add("Dependent_Sex_7", 1)
            .Add("Dependent_BirthDate_Era_7", 1)
            .Add("Dependent_BirthDate_Year_7", 2)
            .Add("Dependent_Birthdate_Month_7", 2)
            .Add("Dependent_Relationship_7", 1)
            .Add("Dependent_CommencingTime_7", 1)
            .Add("Dependent_Care_Insurance_7", 1)
            .Add("Dependent_Care_Insurance_Exception_7", 1)

            .Add("Dependent_Sex_8", 1)
            .Add("Dependent_BirthDate_Era_8", 1)
            .Add("Dependent_BirthDate_Year_8", 2)
            .Add("Dependent_Birthdate_Month_8", 2)
            .Add("Dependent_Relationship_8", 1)
            .Add("Dependent_CommencingTime_8", 1)
            .Add("Dependent_Care_Insurance_8", 1)
            .Add("Dependent_Care_Insurance_Exception_8", 1)

            .Add("Dependent_Sex_9", 1)
            .Add("Dependent_BirthDate_Era_9", 1)
            .Add("Dependent_BirthDate_Year_9", 2)
            .Add("Dependent_Birthdate_Month_9", 2)
            .Add("Dependent_Relationship_9", 1)
            .Add("Dependent_CommencingTime_9", 1)
            .Add("Dependent_Care_Insurance_9", 1)
            .Add("Dependent_Care_Insurance_Exception_9", 1)

            .Add("Dependent_Sex_10", 1)
            .Add("Dependent_BirthDate_Era_10", 1)
            .Add("Dependent_BirthDate_Year_10", 2)
            .Add("Dependent_Birthdate_Month_10", 2)
            .Add("Dependent_Relationship_10", 1)
            .Add("Dependent_CommencingTime_10", 1)
            .Add("Dependent_Care_Insurance_10", 1)
            .Add("Dependent_Care_Insurance_Exception_10", 1)

            .Add("Dependent_Sex_11", 1)
            .Add("Dependent_BirthDate_Era_11", 1)
            .Add("Dependent_BirthDate_Year_11", 2)
            .Add("Dependent_Birthdate_Month_11", 2)
            .Add("Dependent_Relationship_11", 1)
            .Add("Dependent_CommencingTime_11", 1)
            .Add("Dependent_Care_Insurance_11", 1)
            .Add("Dependent_Care_Insurance_Exception_11", 1)

            .Add("Dependent_Sex_12", 1)
            .Add("Dependent_BirthDate_Era_12", 1)
            .Add("Dependent_BirthDate_Year_12", 2)
            .Add("Dependent_Birthdate_Month_12", 2)
            .Add("Dependent_Relationship_12", 1)
            .Add("Dependent_CommencingTime_12", 1)
            .Add("Dependent_Care_Insurance_12", 1)
            .Add("Dependent_Care_Insurance_Exception_12", 1)

            .Add("Dependent_Sex_13", 1)
            .Add("Dependent_BirthDate_Era_13", 1)
            .Add("Dependent_BirthDate_Year_13", 2)
            .Add("Dependent_Birthdate_Month_13", 2)
            .Add("Dependent_Relationship_13", 1)
            .Add("Dependent_CommencingTime_13", 1)
            .Add("Dependent_Care_Insurance_13", 1)
            .Add("Dependent_Care_Insurance_Exception_13", 1)

            .Add("Dependent_Sex_14", 1)
            .Add("Dependent_BirthDate_Era_14", 1)
            .Add("Dependent_BirthDate_Year_14", 2)
            .Add("Dependent_Birthdate_Month_14", 2)
            .Add("Dependent_Relationship_14", 1)
            .Add("Dependent_CommencingTime_14", 1)
            .Add("Dependent_Care_Insurance_14", 1)
            .Add("Dependent_Care_Insurance_Exception_14", 1)

            .Add("Dependent_Sex_15", 1)
            .Add("Dependent_BirthDate_Era_15", 1)
            .Add("Dependent_BirthDate_Year_15", 2)
            .Add("Dependent_Birthdate_Month_15", 2)
            .Add("Dependent_Relationship_15", 1)
            .Add("Dependent_CommencingTime_15", 1)
            .Add("Dependent_Care_Insurance_15", 1)
            .Add("Dependent_Care_Insurance_Exception_15", 1)

            .Add("Dependent_Sex_16", 1)
            .Add("Dependent_BirthDate_Era_16", 1)
            .Add("Dependent_BirthDate_Year_16", 2)
            .Add("Dependent_Birthdate_Month_16", 2)
            .Add("Dependent_Relationship_16", 1)
            .Add("Dependent_CommencingTime_16", 1)
            .Add("Dependent_Care_Insurance_16", 1)
            .Add("Dependent_Care_Insurance_Exception_16", 1)

        End With
    End Sub

    ''' <summary>
    ''' Adds one String column per key, in key order, so column positions follow the record layout.
    ''' </summary>
    Private Sub SetColumnDefine()
        With Me.m_dttSurveyData
            For Each _strItemName As String In Me.m_dtyItemDefine.Keys
                .Columns.Add(_strItemName, GetType(String))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Cuts one line into fields by walking the widths. Each field is taken with MidB from the
    ''' running 1-based position and then trimmed. The row is returned unattached; Read adds it.
    ''' </summary>
    Private Function GetTableData(ByVal p_strSurveyData As String) As DataRow
        Try
            Dim l_drwRowData As DataRow = m_dttSurveyData.NewRow

            ' Starts at position 1, so InvestigationVote_Year takes positions 1–4 and
            ' Record_Number starts at 5.
            Dim l_intIndex As Integer = 1
            For Each _strItemName As String In m_dtyItemDefine.Keys
                Dim l_intLength As Integer = m_dtyItemDefine(_strItemName)
                l_drwRowData(_strItemName) = MidB(p_strSurveyData, l_intIndex, l_intLength).Trim
                l_intIndex = l_intIndex + l_intLength
            Next
            GetTableData = l_drwRowData
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds a line by left-padding each value with spaces to its width. Read trims both sides,
    ''' so a value stored as "AB   " is written back as "   AB". PadLeft never shortens a value, so
    ''' an over-long value shifts every later field.
    ''' </summary>
    Private Function GetFileData(ByVal p_drwSurveyData As DataRow) As String
        Try
            Dim l_strSurveyTable As New StringBuilder()

            For Each _strItemName As String In Me.m_dtyItemDefine.Keys
                Dim l_intLength As Integer = Me.m_dtyItemDefine(_strItemName)
                l_strSurveyTable.Append(p_drwSurveyData(_strItemName).ToString.PadLeft(l_intLength, " "c))
            Next
            GetFileData = l_strSurveyTable.ToString
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Resolves to the DATA folder beside the startup folder. Era "R" and year "05" give
    ''' HJ_R05_CyosaData.txt.
    ''' </summary>
    Private Function GetFileName() As String
        GetFileName = Application.StartupPath & "\..\DATA\" & "HJ" & "_" & m_strSurveyEra & m_strSurveyYear & "_CyosaData.txt"
    End Function
    ''' <summary>
    ''' Fills the passed object in place. DataFlg is always "2" and DataSakuseiFlg always "0",
    ''' whatever the row holds. Update_Date is split into its first 8 characters (SakuseiNenagppi2)
    ''' and positions 9–14 (SakuseiJikan).
    ''' </summary>
    Private Sub ConvertTyousahyou(ByVal p_drwServeyData As DataRow, ByRef p_objTyousahyou As Tyousahyou)
        Try
            With p_objTyousahyou
                .DataFlg = "2"
                .DataSakuseiFlg = "0"
                '調査年度
                .TyousaNendo = p_drwServeyData("InvestigationVote_Year").ToString

                '連番
                .RecoerdTuuban = p_drwServeyData("Record_Number").ToString

                '作成年月日１
                .SakuseiNenagppi1 = p_drwServeyData("Make_Date").ToString

                '作成区分（レコード番号作成区分）
                .SakuseiKubun = p_drwServeyData("Make_Division").ToString

                '誤り区分
                .ErrorKubun = p_drwServeyData("Error_Division").ToString

                '返却有無
                .HenkyakuUmu = p_drwServeyData("Return_Existence").ToString

                '再パンチフラグ
                .SaiPantiFlg = p_drwServeyData("RePunch_Flag").ToString
                '予備
                .Yobi = p_drwServeyData("Reserve_01").ToString

                '削除フラグ
                .SakujoFlg = p_drwServeyData("Delete_Division").ToString

                '作成年月日
                .SakuseiNenagppi2 = MidB(p_drwServeyData("Update_Date").ToString, 1, 8)

                '作成時間
                .SakuseiJikan = MidB(p_drwServeyData("Update_Date").ToString, 9, 6)

                '都道府県番号
                .KumiaiTodoufukenBangou = p_drwServeyData("Prefecture").ToString

                '組合コード
                .KumiaiKumiaiCode = p_drwServeyData("Assoc").ToString

                '支部コード
                .KumiaiShibuCode = p_drwServeyData("Lodge").ToString

                '被保険者記号
                .HiHokenshaKigou = p_drwServeyData("Insurancecard_Code").ToString

                '被保険者番号
                .HiHokenshaBangou = p_drwServeyData("Insurancecard_Number").ToString

                '適用区分
                .TekiyouKubun = p_drwServeyData("Application_Division").ToString
                '事業所都道府県番号
                .JigyoushoTodoufukenBangou = p_drwServeyData("Prefecture_Number").ToString

                '事業所業態番号
                .JigyoushoGyoutaiBangou = p_drwServeyData("Business_Number").ToString

                '事業所被保険者数
                .JigyoushoHiHokenshaSuu = p_drwServeyData("Business_Assured_Count").ToString

                '被保険者性別
                .HiHokenshaSeibetu = p_drwServeyData("Sex").ToString

                '被保険者生年月日_年号
                .HiHokenshaSeinengetuNengou = p_drwServeyData("BirthDate_Era").ToString

                '被保険者生年月日_年
                .HiHokenshaSeinengetuNen = p_drwServeyData("Birthdate_Year").ToString

                '被保険者生年月日_月
                .HiHokenshaSeinengetuTuki = p_drwServeyData("Birthdate_Month").ToString

                '被保険者区分
                .HiHokenshaKubun = p_drwServeyData("Assured_Division").ToString

                '被保険者資格取得時期
                .HiHokenshaShikakuShutokuJiki = p_drwServeyData("Qualifying_Age").ToString

                '被保険者標準報酬（月額）
                .HiHokenshaHyoujunHoushuGetugaku = p_drwServeyData("Standard_Reward_Monthly").ToString

                '被保険者標準賞与額
                .HiHokenshaHyoujunShouyogaku = p_drwServeyData("Standard_Bonus").ToString

                '被保険者介護保険
                .HiHokenshaKaigoHoken = p_drwServeyData("Care_Insurance").ToString

                '被保険者適用除外選択時（２号・３号）
                .HiHokenshaTekiyouJogaiSentakujiCode = p_drwServeyData("Care_Insurance_Exception").ToString

                '被保険者標準収入額適用申請
                .HiHokenshaKijunShuunyugakuTekiyouSinsei = p_drwServeyData("Standard_Income_Application").ToString

                '被保険者該当者（加入者）
                .HiHokenshaKanyusha = p_drwServeyData("Subscriber").ToString

                '被保険者該当者（脱退者）
                .HiHokenshaDattaisha = p_drwServeyData("Seceder").ToString

                '被扶養者数
                .HiHuyoushaSuu = p_drwServeyData("Dependent_Count").ToString

                '被保険者パートフラグ
                .HiHokenshaPartKubun = p_drwServeyData("Part").ToString

                ' Always appends 16 dependents regardless of Dependent_Count, so unused slots
                ' arrive as empty strings. Because it appends, passing an object whose list
                ' already has entries adds 16 more.
                For _intIndex As Integer = 1 To 16
                    Dim l_objHiHuyousha As New TyousahyouHiHuyousha

                    '被扶養者者性別
                    l_objHiHuyousha.HiHuyoushaSeibetu = p_drwServeyData("Dependent_Sex_" & _intIndex.ToString).ToString

                    '被扶養者生年月日_年号
                    l_objHiHuyousha.HiHuyoushaSeinengetuNengou = p_drwServeyData("Dependent_BirthDate_Era_" & _intIndex.ToString).ToString

                    '被扶養者生年月日_年
                    l_objHiHuyousha.HiHuyoushaSeinengetuNen = p_drwServeyData("Dependent_BirthDate_Year_" & _intIndex.ToString).ToString

                    '被扶養者生年月日_月
                    l_objHiHuyousha.HiHuyoushaSeinengetuTuki = p_drwServeyData("Dependent_Birthdate_Month_" & _intIndex.ToString).ToString

                    '被扶養者続柄
                    l_objHiHuyousha.HiHuyoushaZokugara = p_drwServeyData("Dependent_Relationship_" & _intIndex.ToString).ToString

                    '被扶養者扶養開始時期
                    l_objHiHuyousha.HiHuyoushaFuyouKaishiJiki = p_drwServeyData("Dependent_CommencingTime_" & _intIndex.ToString).ToString

                    '被扶養者者介護保険第2号
                    l_objHiHuyousha.HiHuyoushaKaigoHoken = p_drwServeyData("Dependent_Care_Insurance_" & _intIndex.ToString).ToString

                    '被扶養者者適用除外選択時（介護保険第2号）
                    l_objHiHuyousha.HiHuyoushaTekiyouJogaiSentakujiCode = p_drwServeyData("Dependent_Care_Insurance_Exception_" & _intIndex.ToString).ToString

                    .HiHuyoushaList.Add(l_objHiHuyousha)

                Next

            End With
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Repeats Read's load using the stored era and year. Errors are swallowed so that Write
    ''' rethrows its own exception, but a failure partway leaves the table partly loaded.
    ''' </summary>
    Private Sub RollbackTableData()
        Dim l_strArrReadData() As String
        Try
            Me.m_dttSurveyData.Rows.Clear()

            If File.Exists(Me.GetFileName) Then
                l_strArrReadData = File.ReadAllLines(Me.GetFileName, Encoding.GetEncoding("shift_jis"))

                For Each _strData As String In l_strArrReadData
                    Me.m_dttSurveyData.Rows.Add(GetTableData(_strData))
                Next
            End If

        Catch ex As Exception
            '失敗した場合でもなにもしない
        End Try
    End Sub
#End Region
End Class
