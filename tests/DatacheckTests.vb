''' <summary>
''' The survey-form checks (cls_Hj_Datacheck_Data) through cls_Hj_Datacheck.errCheck, on rows made
''' by OuPutFileWriter.getTyousahyouCSV as the screens make them. The shipped settings give the
''' survey year 令和8, so the base date is 2026/9/30.
''' </summary>
Public Class DatacheckTests

    <Fact>
    Public Sub InsuredCodesAndNumbers()
        Dim form As Tyousahyou = ValidForm()
        Assert.Empty(Errors(form))
        ' Starting from a form with no errors, these five changes are each expected to be
        ' rejected. Assert.Equal compares arrays in order, so errCheck must report the five
        ' numbers in exactly the order listed.
        form.JigyoushoTodoufukenBangou = "48"
        form.JigyoushoHiHokenshaSuu = ""
        form.HiHokenshaSeibetu = "3"
        form.HiHokenshaHyoujunHoushuGetugaku = "2000"
        form.HiHokenshaPartKubun = ""
        Assert.Equal({"02", "04", "05", "11", "18"}, Errors(form))
    End Sub

    <Fact>
    Public Sub ImpossibleBirthDates()
        Dim form As Tyousahyou = ValidForm()
        form.HiHokenshaSeinengetuNen = "32"                                      '平成32年5月
        ' The month is out of range while the first dependent's other fields stay valid.
        Dependent(form, 0).HiHuyoushaSeinengetuTuki = "13"
        form.HiHuyoushaList(1) = NewDependent("1", "5", "7", "10", "3", "1", "1", "0")  '令和7年10月, 前年9月以前
        form.HiHuyoushaList.Add(NewDependent("1", "5", "8", "10", "3", "2", "1", "0"))  '基準日より後
        form.HiHuyoushaList.Add(NewDependent("1", "5", "7", "9", "3", "1", "1", "0"))   '令和7年9月: passes
        ' The count is raised to 4 so all four dependents are checked. DependentsUpToTheCount
        ' shows that rows beyond the count are ignored.
        form.HiHuyoushaSuu = "4"
        Assert.Equal({"07", "2301", "2502", "2303"}, Errors(form))
    End Sub

    <Fact>
    Public Sub RelatedFields()
        Dim form As Tyousahyou = ValidForm()
        form.HiHokenshaKubun = "2"
        form.HiHokenshaDattaisha = "3"
        form.HiHokenshaTekiyouJogaiSentakujiCode = "2"
        Dependent(form, 0).HiHuyoushaKaigoHoken = "2"
        Assert.Equal({"14", "16", "17", "2701"}, Errors(form))
        ' These four changes give a combination the checks accept. The other values set above are
        ' kept, so the same form passes again.
        form.HiHokenshaKanyusha = "4"
        form.HiHokenshaDattaisha = "0"
        form.HiHokenshaKaigoHoken = "2"
        Dependent(form, 0).HiHuyoushaTekiyouJogaiSentakujiCode = "1"
        Assert.Empty(Errors(form))
    End Sub

    <Fact>
    Public Sub DependentsUpToTheCount()
        Dim form As Tyousahyou = ValidForm()
        Dependent(form, 1).HiHuyoushaSeibetu = ""
        Dependent(form, 1).HiHuyoushaZokugara = ""
        ' The blank third dependent adds no numbers while the count is still 2. Once the count is
        ' 3, it adds six numbers after the two from the second dependent.
        form.HiHuyoushaList.Add(NewDependent("", "", "", "", "", "", "", ""))
        Assert.Equal({"2102", "2402"}, Errors(form))
        form.HiHuyoushaSuu = "3"
        Assert.Equal({"2102", "2402", "2103", "2203", "2303", "2403", "2503", "2603"}, Errors(form))
    End Sub

    <Fact>
    Public Sub EveryNumberHasItsRowInTheShippedTable()
        ' A row with no dependent fields: every dependent check fails, as a field it cannot read.
        Dim blank As New Tyousahyou With {.DataFlg = "2", .JigyoushoHiHokenshaSuu = "", .HiHokenshaHyoujunShouyogaku = "", .HiHuyoushaSuu = "16"}
        Dim related As Tyousahyou = ValidForm()
        related.HiHokenshaHyoujunHoushuGetugaku = "2000"
        related.HiHokenshaHyoujunShouyogaku = "x"
        related.HiHokenshaTekiyouJogaiSentakujiCode = "1"
        related.HiHokenshaKanyusha = "1"
        related.HiHokenshaDattaisha = "1"
        ' A count that is not a number makes the dependent section unreadable in a different way
        ' from the blank form.
        Dim count As New Tyousahyou With {.DataFlg = "2", .JigyoushoHiHokenshaSuu = "", .HiHokenshaHyoujunShouyogaku = "", .HiHuyoushaSuu = "x"}
        ' Distinct drops numbers that more than one form reports, leaving each number once.
        Dim numbers = Errors(blank).Concat(Errors(related)).Concat(Errors(count)).Distinct().ToList()

        Dim table As New clsErrTable(TestProgram.ExeDir & "\..\TABLE\", TestProgram.ExeDir & "\..\ERR_MSG\")
        For Each number As String In numbers
            ' For each found number, getErrInf must return False. Errinf then holds that entry,
            ' whose type must be one of the two listed strings.
            Assert.False(table.getErrInf(number, "2"), number)
            Assert.Contains(table.Errinf.strErrType, {"11110", "22220"})
            Assert.NotEmpty(table.getErrDetailsMsg(number, "2"))
        Next
        ' The count of distinct numbers must equal the table file's line count. So these three
        ' forms together must produce as many numbers as the file has lines.
        Assert.Equal(File.ReadAllLines(Path.Combine(TestProgram.ExeDir, "..", "TABLE", "HJ_Err_Data.txt")).Length, numbers.Count)
        ' Loaded, the tables leave their files free.
        For Each name As String In {"HJ_Err_Data.txt", "HJ_Err_Tenp.txt"}
            ' FileShare.None makes the open throw if any handle to the file is still held.
            Call New FileStream(Path.Combine(TestProgram.ExeDir, "..", "TABLE", name), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        Next
    End Sub

    ''' <summary>
    ''' The record is built with OuPutFileWriter, as the screens build it. errCheck runs before
    ''' ErrNo is read, and a False result gives an empty array.
    ''' </summary>
    Private Function Errors(ByVal form As Tyousahyou) As String()
        Dim check As New cls_Hj_Datacheck
        check.CheckYear = clsMyIni.Nendo
        check.RecordData = New OuPutFileWriter().getTyousahyouCSV(form)
        Return If(check.errCheck(), check.ErrNo, New String() {})
    End Function

    ''' <summary>
    ''' A form that passes every check: an insured person (平成2年5月) with a spouse and a child.
    ''' </summary>
    Friend Shared Function ValidForm() As Tyousahyou
        ' Errors reads clsMyIni.Nendo, and every test here calls ValidForm before it calls Errors.
        TestProgram.Start()
        ' HiHuyoushaSuu is "2" to match the two dependents added below.
        Dim form As New Tyousahyou With {
            .DataFlg = "2", .KumiaiTodoufukenBangou = "13", .KumiaiKumiaiCode = "10001", .KumiaiShibuCode = "1",
            .HiHokenshaKigou = "1", .HiHokenshaBangou = "1", .TekiyouKubun = "1",
            .JigyoushoTodoufukenBangou = "13", .JigyoushoGyoutaiBangou = "05", .JigyoushoHiHokenshaSuu = "120",
            .HiHokenshaSeibetu = "1", .HiHokenshaSeinengetuNengou = "4", .HiHokenshaSeinengetuNen = "2",
            .HiHokenshaSeinengetuTuki = "5", .HiHokenshaKubun = "1", .HiHokenshaPartKubun = "2",
            .HiHokenshaShikakuShutokuJiki = "1", .HiHokenshaHyoujunHoushuGetugaku = "300",
            .HiHokenshaHyoujunShouyogaku = "600", .HiHokenshaKaigoHoken = "1",
            .HiHokenshaTekiyouJogaiSentakujiCode = "0", .HiHokenshaKijunShuunyugakuTekiyouSinsei = "2",
            .HiHokenshaKanyusha = "0", .HiHokenshaDattaisha = "0", .HiHuyoushaSuu = "2", .DataSakuseiFlg = "0"}
        form.HiHuyoushaList.Add(NewDependent("2", "4", "3", "7", "1", "1", "1", "0"))
        form.HiHuyoushaList.Add(NewDependent("1", "5", "2", "4", "3", "1", "2", "1"))
        Return form
    End Function

    ''' <summary>
    ''' The fields are taken by position: sex, era, year, month, relationship, start reason, care
    ''' insurance and exception code. Fewer than eight arguments throws IndexOutOfRangeException.
    ''' </summary>
    Friend Shared Function NewDependent(ByVal ParamArray fields() As String) As TyousahyouHiHuyousha
        Return New TyousahyouHiHuyousha With {
            .HiHuyoushaSeibetu = fields(0), .HiHuyoushaSeinengetuNengou = fields(1),
            .HiHuyoushaSeinengetuNen = fields(2), .HiHuyoushaSeinengetuTuki = fields(3),
            .HiHuyoushaZokugara = fields(4), .HiHuyoushaFuyouKaishiJiki = fields(5),
            .HiHuyoushaKaigoHoken = fields(6), .HiHuyoushaTekiyouJogaiSentakujiCode = fields(7)}
    End Function

    ''' <summary>
    ''' CType throws if the list item is not a TyousahyouHiHuyousha.
    ''' </summary>
    Private Function Dependent(ByVal form As Tyousahyou, ByVal index As Integer) As TyousahyouHiHuyousha
        Return CType(form.HiHuyoushaList(index), TyousahyouHiHuyousha)
    End Function

End Class
