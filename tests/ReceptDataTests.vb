''' <summary>
''' データ受付 (frmReceptData.receptData): a submission file made by OuPutFileWriter, as 提出用ファイル作成
''' makes it with the shipped settings, is read, checked and written to the DATA files that the
''' menu reads; a faulty file is refused with its rows and nothing is written.
''' </summary>
Public Class ReceptDataTests

    Private ReadOnly SJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

    <Fact>
    Public Sub UseDivisionCReceivesAttachmentAndSurveys()
        Dim file As String = MakeSubmissionFile()
        clsMyIni.UseDivision = "3"
        clsMyIni.MakeDate = "2026/10/01"
        clsMyIni.Save()

        Dim form As New frmReceptData
        Assert.Empty(form.receptData(file))
        form.Dispose()

        ' The attachment as the menu reads it: planned counts shown for error division 0.
        Dim attach As Tenpuhyou = getTenpuhyouByFileAndIni()
        Assert.Equal("0", attach.ErrorKubun)
        Assert.Equal({"200", "2", "0", "0", "0", "0", "1"}, {attach.HiHokenshaSousuu, attach.HiHokenshaMaisuu, attach.KanyuushaSousuu, attach.KanyuushaMaisuu, attach.DattaishaSousuu, attach.DattaishaMaisuu, attach.IkkatuTyousaSakuseiUmu})
        AssertSurveysReceived()
        Assert.Equal(STRHIFUN, New clsKumiaiIni().MakeDate)
    End Sub

    <Fact>
    Public Sub UseDivisionBReceivesSurveysOnly()
        Dim file As String = MakeSubmissionFile()
        clsMyIni.UseDivision = "2"
        IO.File.WriteAllLines(file, IO.File.ReadAllLines(file, SJIS).Skip(1), SJIS)

        Dim form As New frmReceptData
        Assert.Empty(form.receptData(file))
        form.Dispose()

        Assert.False(IO.File.Exists(Path.Combine(TestProgram.DataDir, FileNameMaker.getTenpuhyouInputFileName)))
        AssertSurveysReceived()
    End Sub

    <Fact>
    Public Sub FaultyFileIsRefusedWithItsRows()
        Dim file As String = MakeSubmissionFile()
        clsMyIni.UseDivision = "3"
        Dim lines As List(Of String) = IO.File.ReadAllLines(file, SJIS).ToList()
        Dim fields() As String = lines(1).Split(","c)
        fields(2) = "10002"                                             'row 2: another association
        fields(24) = "1.5"                                              '       and a dependents count that is no integer
        lines(1) = String.Join(",", fields)
        lines(2) = lines(2).Substring(0, lines(2).LastIndexOf(","c))    'row 3: 153 fields
        IO.File.WriteAllLines(file, lines, SJIS)

        Dim form As New frmReceptData
        Dim errors As ArrayList = form.receptData(file)
        form.Dispose()

        Assert.Equal({"M05014:2", "M05012:2", "M05002:3"}, errors.Cast(Of String()).Select(Function(e) e(0) & ":" & e(1)).ToArray())
        Assert.Empty(Directory.GetFiles(TestProgram.DataDir))
    End Sub

    ''' <summary>
    ''' The two forms, now in the survey file that the menu and 調査票修正 read.
    ''' </summary>
    Private Sub AssertSurveysReceived()
        Dim survey As New clsSurveyData
        survey.Read(dtCalender.Rows.Find(clsMyIni.Nengo)(4).ToString, clsMyIni.Nendo)
        Assert.Equal(2, survey.SurveyData.Select("Delete_Division='0' and Assured_Division='1' and Error_Division='0'").Length)
        Dim received As Tyousahyou = survey.Convert(survey.SurveyData.Rows(1)("Record_Number"))
        Assert.Equal({"13", "10001", "00", "2"}, {received.KumiaiTodoufukenBangou, received.KumiaiKumiaiCode, received.KumiaiShibuCode, received.HiHuyoushaSuu})
        ' TyousahyouInputFileReader reads the same layout.
        Dim readBack As Tyousahyou = CType(SurveyFilesAccessersFactory.getTyousahyouInputFileReader.read(Path.Combine(TestProgram.DataDir, FileNameMaker.getTyousahyouInputFileName))("Tyousahyou"), ArrayList)(1)
        Assert.Equal({received.HiHokenshaBangou, received.HiHokenshaPartKubun, received.HiHuyoushaSuu}, {readBack.HiHokenshaBangou, readBack.HiHokenshaPartKubun, readBack.HiHuyoushaSuu})
    End Sub

    ''' <summary>
    ''' 提出用ファイル: the attachment (200 insured on 2 forms) and two insured persons, each with a
    ''' spouse and a child (DatacheckTests.ValidForm, which starts the program), written by
    ''' OuPutFileWriter with the settings' codes.
    ''' </summary>
    Private Function MakeSubmissionFile() As String
        Dim forms As New ArrayList
        For Each bangou As String In {"1", "2"}
            Dim form As Tyousahyou = DatacheckTests.ValidForm()
            form.HiHokenshaBangou = bangou
            form.KumiaiShibuCode = clsMyIni.LodgeNo
            form.SakujoFlg = "0"
            ' The screens keep all sixteen dependent slots, so the row has its 154 fields.
            Do While form.HiHuyoushaList.Count < 16
                form.HiHuyoushaList.Add(DatacheckTests.NewDependent("", "", "", "", "", "", "", ""))
            Loop
            forms.Add(form)
        Next
        Dim outDir As String = Path.Combine(TestProgram.ExeDir, "..", "OUT") & Path.DirectorySeparatorChar
        If Directory.Exists(outDir) Then Directory.Delete(outDir, True)
        Directory.CreateDirectory(outDir)
        Dim attach As New Tenpuhyou With {
            .DataFlg = "1", .TyousaNendoGengou = clsMyIni.Nengo, .TyousaNendoNen = clsMyIni.Nendo,
            .DataSakuseiNengappi = Now.ToString("yyyyMMdd"), .TodoufukenBangou = clsMyIni.PrefectureNo,
            .KumiaiCode = clsMyIni.AssocNo, .ShibuCode = clsMyIni.LodgeNo,
            .KenkouHokenKumiaiMei = clsMyIni.AssocName, .ShibuMei = clsMyIni.LodgeName,
            .HiHokenshaSousuu = "200", .HiHokenshaMaisuu = "2", .KanyuushaSousuu = "0", .KanyuushaMaisuu = "0",
            .DattaishaSousuu = "0", .DattaishaMaisuu = "0", .IkkatuTyousaSakuseiUmu = "1", .DataSakuseiFlg = "3"}
        Dim table As New Hashtable
        table.Add("Tenpuhyou", attach)
        table.Add("Tyousahyou", forms)
        SurveyFilesAccessersFactory.getOutputFileWriter.write(table, outDir)
        Return outDir & FileNameMaker.getOutputFileName
    End Function

End Class
