''' <summary>
''' Runs the checks on one survey-form row (調査票, the 154 fields of
''' OuPutFileWriter.getTyousahyouCSV) and collects the number of every failed check in ErrNo.
''' Coded fields are checked against the code tables the survey screen's combo boxes use (dsCode,
''' dtCalender). Fields 1 to 5 are left to the batch correction, the duplicate check and the save.
''' </summary>
Public Class cls_Hj_Datacheck_Data

    ' Dependent k (1 to 16) has its eight fields from DEPENDENT_TOP + 8 * (k - 1): sex, birth era,
    ' year, month, relationship, start of dependency, care insurance, exclusion code.
    Private Const DEPENDENT_TOP As Integer = 25
    Private Const MAX_DEPENDENTS As Integer = 16

    ''' <summary>
    ''' The caller copies the row into the array it sets here, so the getter returns that array.
    ''' </summary>
    Public Property Data As String()
    ''' <summary>
    ''' The survey year within the era of clsMyIni.Nengo (clsMyIni.Nendo).
    ''' </summary>
    Public Property CheckYear As String
    ''' <summary>
    ''' Nothing when every check passes. Insured-person checks are "01" to "19"; dependent checks
    ''' are "2" & check (1 to 7) & row ("01" to "16"), so "2503" is check 5 on dependent 3.
    ''' </summary>
    Public Property ErrNo As String()

    ''' <summary>
    ''' All checks run, in number order; True means at least one failed.
    ''' </summary>
    Public Function errCheck_Data() As Boolean
        ErrNo = Nothing
        Dim baseDate As Date = getBaseDate()

        '被保険者
        check("01", Function() isCode("application_kbn", Data(6)))                        '適用区分
        check("02", Function() isCode("prefecture_cd", Data(7)))                          '事業所 都道府県番号
        check("03", Function() isCode("bus_category_cd", Data(8)))                        '事業所 業態番号
        check("04", Function() isNumber(Data(9), 1, 999999))                              '事業所の被保険者数
        check("05", Function() isCode("sex", Data(10)))                                   '性別
        check("06", Function() dtCalender.Rows.Find(Data(11)) IsNot Nothing)              '生年月日 元号
        check("07", Function() getBirthDate(11, baseDate) <> Date.MinValue)               '生年月日
        check("08", Function() isCode("insured_kbn", Data(14)))                           '被保険者等の区分
        check("09", Function() isTiming("qualify_time_kbn", 16, 11, baseDate))            '資格取得時期
        check("10", Function() isNumber(Data(17), 1, 9999))                               '標準報酬月額(千円)
        ' Caution only: a readable monthly pay outside the grades 58 to 1,390 (千円).
        check("11", Function() Not isNumber(Data(17), 1, 9999) OrElse isNumber(Data(17), 58, 1390))
        check("12", Function() isNumber(Data(18), 0, 99999))                              '標準賞与額(千円)
        check("13", Function() isCode("kaigo_hkn", Data(19)))                             '介護保険
        check("14", Function() isCodeWhen("kaigo_jyogai_cd", Data(20), Data(19) = "2"))   '適用除外・選択時コード
        check("15", Function() isCode("kijun_shinsei", Data(21)))                         '基準収入額適用申請
        check("16", Function() isCodeWhen("bef_med_insurance", Data(22), Data(14) = "2")) '加入者 加入前
        check("17", Function() isCodeWhen("aft_med_insurance", Data(23), Data(14) = "3")) '脱退者 脱退後
        check("18", Function() isCode("part_kbn", Data(15)))                              '短時間労働者

        '被扶養者
        If check("19", Function() isNumber(Data(24), 0, MAX_DEPENDENTS)) Then
            For k As Integer = 1 To CInt(Data(24))
                Dim top As Integer = DEPENDENT_TOP + 8 * (k - 1)
                Dim row As String = k.ToString("00")
                check("21" & row, Function() isCode("sex", Data(top)))
                check("22" & row, Function() dtCalender.Rows.Find(Data(top + 1)) IsNot Nothing)
                check("23" & row, Function() getBirthDate(top + 1, baseDate) <> Date.MinValue)
                check("24" & row, Function() isCode("kinship_kbn", Data(top + 4)))
                check("25" & row, Function() isTiming("start_depend_kbn", top + 5, top + 1, baseDate))
                check("26" & row, Function() isCode("kaigo_hkn", Data(top + 6)))
                check("27" & row, Function() isCodeWhen("kaigo_jyogai_cd", Data(top + 7), Data(top + 6) = "2"))
            Next
        End If

        Return ErrNo IsNot Nothing
    End Function

    ''' <summary>
    ''' Adds number to ErrNo unless the test passes. A test that throws (a field missing from a
    ''' short row, a table not loaded) counts as failed.
    ''' </summary>
    Private Function check(ByVal number As String, ByVal test As Func(Of Boolean)) As Boolean
        Dim passed As Boolean = False
        Try
            passed = test()
        Catch ex As Exception
        End Try
        If Not passed Then
            ErrNo = If(ErrNo Is Nothing, New String() {number}, ErrNo.Concat({number}).ToArray())
        End If
        Return passed
    End Function

    ''' <summary>
    ''' The value is a code of the table; a blank is not.
    ''' </summary>
    Private Function isCode(ByVal table As String, ByVal value As String) As Boolean
        Return dsCode.Tables(table).Rows.Find(value) IsNot Nothing
    End Function

    ''' <summary>
    ''' For a field the screen locks to the table's first row ("0") when it does not apply
    ''' (frmSurvey.ControlEvents.vb): where it applies it needs a real code, elsewhere it must be "0" or blank.
    ''' </summary>
    Private Function isCodeWhen(ByVal table As String, ByVal value As String, ByVal applies As Boolean) As Boolean
        Dim notApplicable As Boolean = (value = "" OrElse value = "0")
        If applies Then Return isCode(table, value) AndAlso Not notApplicable
        Return notApplicable
    End Function

    ''' <summary>
    ''' Digits only, no longer than max's digits (the import reader's length), from min to max.
    ''' </summary>
    Private Function isNumber(ByVal value As String, ByVal min As Integer, ByVal max As Integer) As Boolean
        Dim n As Integer
        Return value.Length <= max.ToString.Length AndAlso _
               Integer.TryParse(value, Globalization.NumberStyles.None, Nothing, n) AndAlso _
               min <= n AndAlso n <= max
    End Function

    ''' <summary>
    ''' A code of the table, and not "1" (September of the year before the survey or earlier) for
    ''' someone born after that September.
    ''' </summary>
    Private Function isTiming(ByVal table As String, ByVal index As Integer, ByVal eraIndex As Integer, ByVal baseDate As Date) As Boolean
        Return isCode(table, Data(index)) AndAlso _
               Not (Data(index) = "1" AndAlso getBirthDate(eraIndex, baseDate) > baseDate.AddYears(-1))
    End Function

    ''' <summary>
    ''' The survey's base date, September 30 of the survey year, as frmSurvey.GetBaseDate computes
    ''' it; Date.MaxValue when the settings give none, which leaves out the comparisons with it.
    ''' </summary>
    Private Function getBaseDate() As Date
        Try
            Return New Date(CInt(dtCalender.Rows.Find(clsMyIni.Nengo)("chg_year")) + CInt(CheckYear), 9, 30)
        Catch ex As Exception
            Return Date.MaxValue
        End Try
    End Function

    ''' <summary>
    ''' The first of the birth month from the era, year and month fields from eraIndex on, or
    ''' Date.MinValue for an impossible date: an unknown era, a year or month out of range, a month
    ''' outside the era's period (compared by year and month, as frmSurvey.ValidateBirthDate does),
    ''' or a date after the base date.
    ''' </summary>
    Private Function getBirthDate(ByVal eraIndex As Integer, ByVal baseDate As Date) As Date
        Try
            Dim era As DataRow = dtCalender.Rows.Find(Data(eraIndex))
            If isNumber(Data(eraIndex + 1), 1, 99) AndAlso isNumber(Data(eraIndex + 2), 1, 12) Then
                Dim birth As New Date(CInt(era("chg_year")) + CInt(Data(eraIndex + 1)), CInt(Data(eraIndex + 2)), 1)
                Dim yearMonth As Integer = birth.Year * 100 + birth.Month
                If CInt(era("start_date")) \ 100 <= yearMonth AndAlso yearMonth <= CInt(era("end_date")) \ 100 _
                   AndAlso birth <= baseDate Then
                    Return birth
                End If
            End If
        Catch ex As Exception
        End Try
        Return Date.MinValue
    End Function

End Class
