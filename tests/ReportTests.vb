Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>
''' Each report printed through a PrintDocument with a PreviewPrintController (pages as pictures, no
''' printer), its Hashtable filled and its pages turned as the screen that prints it does. A page
''' must change when the screen's data on it changes.
''' </summary>
Public Class ReportTests

    ''' <summary>frmAttach 印刷: the sheet of the screen on one page.</summary>
    <Fact>
    Public Sub AttachReport()
        ' The report callback returns False, so the sheet fits on one page.
        Dim sheet As Tenpuhyou = Attach()
        Dim render = Function() Print(New Margins(100, 100, 50, 100), Function(e, page)
                                                                         ReportFactory.getAttachReport.create(e, New Hashtable From {{"Tenpuhyou", sheet}})
                                                                         Return False
                                                                     End Function)
        Dim pages As Bitmap() = render()
        Assert.Single(pages)
        sheet.HiHokenshaSousuu = "9999"
        ' Only the total is changed before rendering again. The PNG bytes must then differ, which
        ' shows the page draws that value.
        Assert.NotEqual(Png(pages(0)), Png(render()(0)))
    End Sub

    ''' <summary>frmSurvey 印刷: eight dependents a page, so ten take two pages.</summary>
    <Fact>
    Public Sub TyousahyouReport()
        Dim sheet As Tenpuhyou = Attach()
        ' Ten dependents are filled, each with month d, so the last two fall on a second page.
        Dim data As clsSurveyData = Survey(1, Sub(row, n)
                                                  row("Dependent_Count") = "10"
                                                  For d As Integer = 1 To 10
                                                      row("Dependent_Sex_" & d) = "1" : row("Dependent_BirthDate_Era_" & d) = "5"
                                                      row("Dependent_BirthDate_Year_" & d) = "2" : row("Dependent_Birthdate_Month_" & d) = CStr(d)
                                                  Next
                                              End Sub)
        Dim form As Tyousahyou = data.Convert("0000000001")
        Dim table As New Hashtable From {{"Tenpuhyou", sheet}, {"ShouninNo", htbAccept(cols_accept(0))}, {"Kigen", htbAccept(cols_accept(1))}, {"Tyousahyou", form}}
        ' With 8 dependents per page the page count rounds up: (10 + 7) \ 8 = 2.
        Dim total As Integer = (CInt(form.HiHuyoushaSuu) + 7) \ 8
        Dim render = Function() Print(New Margins(47, 80, 105, 69), Function(e, page)
                                                                       table("pageNumber") = page
                                                                       table("TotalPageCount") = total
                                                                       ReportFactory.getTyousahyouReport.create(e, table)
                                                                       ' Page 1 returns True and page 2 returns False,
                                                                       ' which ends the document.
                                                                       Return page < total
                                                                   End Function)
        Dim pages As Bitmap() = render()
        Assert.Equal(2, pages.Length)
        ' Index 9 is the tenth dependent, printed on page 2, so only that page must change.
        CType(form.HiHuyoushaList(9), TyousahyouHiHuyousha).HiHuyoushaSeinengetuNen = "5"
        Assert.NotEqual(Png(pages(1)), Png(render()(1)))
    End Sub

    ''' <summary>frmSearchData エラーリスト印刷: the checker's messages for a form, forty a page.</summary>
    <Fact>
    Public Sub TyousahyouErrorList()
        Dim sheet As Tenpuhyou = Attach()
        ' The count says 16 dependents but no dependent field is filled. The assert below requires
        ' more than 40 messages, so the list needs more than one page.
        Dim form As Tyousahyou = Survey(1, Sub(row, n) row("Dependent_Count") = "16").Convert("0000000001")
        Dim errors As ArrayList = New ErrorValuesSetter().getErrorMessageList(form)
        Assert.True(errors.Count > 40)
        ' The page count rounds up at 40 messages a page, for example (45 + 39) \ 40 = 2.
        Dim total As Integer = (errors.Count + 39) \ 40
        Dim table As New Hashtable From {{"Tenpuhyou", sheet}, {"Tyousahyou", form}, {"ErrorList", errors}, {"TotalPageCount", total}}
        Dim render = Function() Print(New Margins(50, 63, 18, 52), Function(e, page)
                                                                      table("pageNumber") = page
                                                                      ReportFactory.getTyousahyouErrorList.create(e, table)
                                                                      Return page < total
                                                                  End Function)
        Dim pages As Bitmap() = render()
        Assert.Equal(total, pages.Length)
        ' The last message is changed in place through the shared ArrayList, so it shows only on
        ' the last page.
        CType(errors(errors.Count - 1), String())(2) = "別の内容"
        Assert.NotEqual(Png(pages(total - 1)), Png(render()(total - 1)))
    End Sub

    ''' <summary>frmSurveyList 調査票一覧印刷: a hundred forms a page.</summary>
    <Fact>
    Public Sub TyousahyouSakuseiItiranReport()
        Dim sheet As Tenpuhyou = Attach()
        ' Divisions cycle through n Mod 3 + 1: form 1 gets 2, form 2 gets 3, form 3 gets 1.
        Dim data As clsSurveyData = Survey(130, Sub(row, n) row("Assured_Division") = CStr(n Mod 3 + 1))
        Dim rows As New ArrayList
        For n As Integer = 1 To 130
            Dim form As Tyousahyou = data.Convert(n.ToString("0000000000"))
            ' Division 1 to 3 picks label index 0 to 2.
            rows.Add(New String() {form.HiHokenshaKigou, form.HiHokenshaBangou, {"被保険者", "加入者", "脱退者"}(CInt(form.HiHokenshaKubun) - 1)})
        Next
        ' The page count is (130 + 99) \ 100 = 2.
        Dim total As Integer = (rows.Count + 99) \ 100
        Dim table As New Hashtable From {{"Tenpuhyou", sheet}, {"Tyousahyou", rows}, {"TotalPageCount", total}}
        Dim render = Function() Print(New Margins(50, 100, 30, 100), Function(e, page)
                                                                       table("pageNumber") = page
                                                                       ReportFactory.getTyousahyouSakuseiItiran.create(e, table)
                                                                       ' Pages are counted up from 1, so "<> total" stops
                                                                       ' at the same page "< total" would.
                                                                       Return page <> total
                                                                   End Function)
        Dim pages As Bitmap() = render()
        Assert.Equal(2, pages.Length)
        ' rows(100) is the 101st form, the first printed on page 2.
        CType(rows(100), String())(0) = "X101"
        Assert.NotEqual(Png(pages(1)), Png(render()(1)))
    End Sub

    ''' <summary>
    ''' The attachment sheet as frmAttach saves it and frmMenu reads it back (frmMenu.AttachData).
    ''' </summary>
    Private Function Attach() As Tenpuhyou
        TestProgram.Start()
        Dim sheet As New Tenpuhyou With {.DataFlg = "1", .DataSakuseiNengappi = "20261215", .HiHokenshaSousuu = "1200", .HiHokenshaMaisuu = "120",
            .KanyuushaSousuu = "50", .KanyuushaMaisuu = "5", .DattaishaSousuu = "30", .DattaishaMaisuu = "3", .IkkatuTyousaSakuseiUmu = "2", .ErrorKubun = "2"}
        ' The sheet is written to the DATA folder beside the program and read back through
        ' getTenpuhyouByFileAndIni, as the menu reads it.
        SurveyFilesAccessersFactory.getTenpuhyouInputFileWriter.write(New Hashtable From {{"Tenpuhyou", sheet}}, Application.StartupPath & "\..\DATA\")
        Return getTenpuhyouByFileAndIni()
    End Function

    ''' <summary>
    ''' A survey file of count forms (記号 K1.., 番号 501..), each row completed by fill, written and
    ''' read back through clsSurveyData as the screens and frmMenu do.
    ''' </summary>
    Private Function Survey(ByVal count As Integer, ByVal fill As Action(Of DataRow, Integer)) As clsSurveyData
        Dim data As New clsSurveyData
        data.Read(dtCalender.Rows.Find(clsMyIni.Nengo)(4).ToString, clsMyIni.Nendo)
        For n As Integer = 1 To count
            Dim row As DataRow = data.SurveyData.NewRow()
            ' Every column starts as "", so no field is left DBNull before the fixed values and
            ' fill are applied.
            For Each column As DataColumn In data.SurveyData.Columns
                row(column) = ""
            Next
            row("Record_Number") = n.ToString("0000000000")
            row("Insurancecard_Code") = "K" & n
            row("Insurancecard_Number") = CStr(500 + n)
            row("Assured_Division") = "1"
            ' fill runs after the defaults, so it can override any of them, such as
            ' Assured_Division.
            fill(row, n)
            data.SurveyData.Rows.Add(row)
        Next
        data.Write()
        Dim read As New clsSurveyData
        ' Reading again through the written file's era and year gives the data as the screens
        ' would see it.
        read.Read(data.SurverEra, data.SurveyYear)
        Return read
    End Function

    ''' <summary>
    ''' Prints on A4 through a PreviewPrintController: page(e, n) draws page n (from 1) and says
    ''' whether more follow, as the screens set HasMorePages (twenty pages at most).
    ''' </summary>
    Private Function Print(ByVal margins As Margins, ByVal page As Func(Of PrintPageEventArgs, Integer, Boolean)) As Bitmap()
        Dim doc As New PrintDocument With {.PrintController = New PreviewPrintController}
        ' PaperSize takes hundredths of an inch, so 827 × 1169 is A4 portrait.
        doc.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
        doc.DefaultPageSettings.Margins = margins
        Dim n As Integer = 0
        AddHandler doc.PrintPage, Sub(sender, e)
                                      n += 1
                                      ' n counts pages from 1. The cap of 20 stops a report whose
                                      ' callback never returns False.
                                      e.HasMorePages = page(e, n) AndAlso n < 20
                                  End Sub
        doc.Print()
        ' The preview controller keeps one picture per page printed, in order.
        Return CType(doc.PrintController, PreviewPrintController).GetPreviewPageInfo().Select(Function(p) CType(p.Image, Bitmap)).ToArray()
    End Function

    ''' <summary>
    ''' Pages are compared as PNG bytes, so any pixel difference makes two renders unequal.
    ''' </summary>
    Private Function Png(ByVal page As Bitmap) As Byte()
        Using stream As New MemoryStream
            page.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

End Class
