''' <summary>
''' Prints one page of a survey-sheet data error list with System.Drawing. create pulls the
''' attachment record, the survey record, the error rows and the page numbers out of the hashtable,
''' then calls the drawing steps in order. Those steps draw a centered two-line title, a left box
''' with symbol, number and insured-person category, and a right box with prefecture, association
''' and branch codes and names. After that come a 40-row grid, its column headings, the slice of
''' error rows for this page and a centered page counter. Every position is an offset from top,
''' left, center, width or bottom, and the size fields below set every box.
''' </summary>
Public Class TyousahyouErrorList
    Inherits Report
    Implements ReportCreater

    ' define
    Private headerRowHeight As Single = 21.7

    ''' <summary>
    ''' Widths of the left header box columns (symbol, number, category), which add up to 236.2.
    ''' </summary>
    Private headerLeftCol1Width As Single = 66.9
    Private headerLeftCol2Width As Single = 66.9
    Private headerLeftCol3Width As Single = 102.4
    ''' <summary>
    ''' Widths of the right header box columns (label, code, name), which add up to 397.7.
    ''' </summary>
    Private headerRightCol1Width As Single = 90.6
    Private headerRightCol2Width As Single = 63
    Private headerRightCol3Width As Single = 244.1

    ''' <summary>
    ''' List grid sizes: a 39.4-high heading row, 22.047-high body rows, and columns for error type,
    ''' error number and error text, 692.9 wide in all.
    ''' </summary>
    Private listHeaderHeight As Single = 39.4
    Private listCol1Width As Single = 35.4
    Private listCol2Width As Single = 63
    Private listCol3Width As Single = 594.5
    Private listRowHeight As Single = 22.047

    ''' <summary>
    ''' The list grid starts 161.4 below the top margin, under both header boxes.
    ''' </summary>
    Private listStartY As Single = top + 161.4

    ''' <summary>
    ''' Body rows per page. This sets both the number of grid lines drawn and how many error entries
    ''' each page takes, so changing it also changes the paging.
    ''' </summary>
    Private rowsCount As Integer = 40

    ''' <summary>
    ''' Labels for insured-person category codes "1", "2" and "3", chosen in setHeaderLeft.
    ''' </summary>
    Private hokensha1 As String = "1 被保険者"

    Private hokensha2 As String = "2 加入者"

    Private hokensha3 As String = "3 脱退者"


    ''' <summary>
    ''' Expects the keys "Tenpuhyou", "Tyousahyou", "ErrorList" (an ArrayList of String arrays), a
    ''' 1-based "pageNumber" and "TotalPageCount". CType throws if a value has another type. The
    ''' same pageNumber drives both the row slice and the footer.
    ''' </summary>
    Public Sub create(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _table As Hashtable) Implements ReportCreater.create

        Dim tenpuhyou As Tenpuhyou = CType(_table("Tenpuhyou"), Tenpuhyou)
        Dim tyousahyou As Tyousahyou = CType(_table("Tyousahyou"), Tyousahyou)

        setPoints(e)
        setTitle(e, tenpuhyou)
        setHeader(e, tenpuhyou, tyousahyou)
        setListLines(e)
        setListKoumoku(e)
        setListValues(e, CType(_table("ErrorList"), ArrayList), CInt(_table("pageNumber")))
        ' フッタ
        setFooter(e, CInt(_table("pageNumber")), CInt(_table("TotalPageCount")))

    End Sub

    Private Function getTitleSring1(ByVal _tenpuhyou As Tenpuhyou) As String
        ' Builds the first title from the survey year's era name followed by its year number and
        ' 年度, inside full-width brackets.
        Return "健康保険被保険者実態調査  （  " + _tenpuhyou.TyousaNendoGengouWamei + _tenpuhyou.TyousaNendoNen + "年度  ）"
    End Function

    Private Function getTitleSring2() As String
        Return "調査票データエラーリスト"
    End Function

    Private Sub setTitle(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tenpuhyou As Tenpuhyou)
        Dim startX As Single
        Dim textSize As New SizeF

        ' タイトル1
        textSize = e.Graphics.MeasureString(getTitleSring1(_tenpuhyou), titleFont14)
        ' Centers the text by subtracting half its measured width from the page center.
        startX = center - textSize.Width / 2

        e.Graphics.DrawString(getTitleSring1(_tenpuhyou), titleFont14, Brushes.Black, startX, top)

        ' タイトル2
        textSize = e.Graphics.MeasureString(getTitleSring2(), titleFont14)
        startX = center - textSize.Width / 2
        ' The second title sits 1.2 font heights below the first, which leaves a gap of 0.2 of a
        ' line.
        e.Graphics.DrawString(getTitleSring2(), titleFont14, Brushes.Black, startX, top + titleFont14.Height * 1.2)

    End Sub

    Private Sub setHeader(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal tenpuhyou As Tenpuhyou, ByVal _tyousahyou As Tyousahyou)
        setHeaderLeft(e, _tyousahyou)
        setHeaderRight(e, tenpuhyou)
    End Sub

    ''' <summary>
    ''' Draws a two-row box, 2 × 21.7 = 43.4 high, at top + 90.6: labels in the first row and values
    ''' in the second.
    ''' </summary>
    Private Sub setHeaderLeft(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tyousahyou As Tyousahyou)

        Dim _rowsCount As Integer = 2
        Dim h As Single = _rowsCount * headerRowHeight
        Dim w As Single = headerLeftCol1Width + headerLeftCol2Width + headerLeftCol3Width
        Dim startY As Single = top + 90.6

        ' 枠線
        Dim i As Integer
        Dim hokensha As String = ""

        ' Three horizontal lines, at 0, 21.7 and 43.4 below startY: top edge, middle divider and
        ' bottom edge.
        For i = 0 To 2
            e.Graphics.DrawLine(penBold, left, startY + i * h / 2, left + w, startY + i * h / 2)
        Next

        e.Graphics.DrawLine(penBold, left, startY, left, startY + h) ' 左一行目
        e.Graphics.DrawLine(penBold, left + headerLeftCol1Width, startY, left + headerLeftCol1Width, startY + h) ' 左二行目
        e.Graphics.DrawLine(penBold, left + headerLeftCol1Width + headerLeftCol2Width, startY, left + headerLeftCol1Width + headerLeftCol2Width, startY + h) ' 左三行目
        e.Graphics.DrawLine(penBold, left + w, startY, left + w, startY + h) ' 右一行目

        ' 文字
        e.Graphics.DrawString("記号", headerBold, Brushes.Black, left + (headerLeftCol1Width - e.Graphics.MeasureString("記号", headerBold).Width) / 2, startY + ((h / 2) - headerBold.Height) / 2)
        e.Graphics.DrawString("番号", headerBold, Brushes.Black, left + headerLeftCol1Width + (headerLeftCol2Width - e.Graphics.MeasureString("番号", headerBold).Width) / 2, startY + ((h / 2) - headerBold.Height) / 2)
        e.Graphics.DrawString("被保険者区分", headerBold, Brushes.Black, left + headerLeftCol1Width + headerLeftCol2Width + (headerLeftCol3Width - e.Graphics.MeasureString("被保険者区分", headerBold).Width) / 2, startY + ((h / 2) - headerBold.Height) / 2)

        'データのセット
        e.Graphics.DrawString(_tyousahyou.HiHokenshaKigou, headerRegular9, Brushes.Black, left + (headerLeftCol1Width - e.Graphics.MeasureString(_tyousahyou.HiHokenshaKigou, headerRegular9).Width) / 2, startY + (h / 2) + ((h / 2) - headerBold.Height) / 2)
        e.Graphics.DrawString(_tyousahyou.HiHokenshaBangou, headerRegular9, Brushes.Black, left + headerLeftCol1Width + (headerLeftCol2Width - e.Graphics.MeasureString(_tyousahyou.HiHokenshaBangou, headerRegular9).Width) / 2, startY + (h / 2) + ((h / 2) - headerBold.Height) / 2)
        ' Maps the category code to its label. Any other value, including an empty one, leaves the
        ' cell blank.
        If _tyousahyou.HiHokenshaKubun = "1" Then
            hokensha = hokensha1
        ElseIf _tyousahyou.HiHokenshaKubun = "2" Then
            hokensha = hokensha2
        ElseIf _tyousahyou.HiHokenshaKubun = "3" Then
            hokensha = hokensha3
        Else
            hokensha = ""
        End If
        e.Graphics.DrawString(hokensha, headerRegular9, Brushes.Black, left + headerLeftCol1Width + headerLeftCol2Width + (headerLeftCol3Width - e.Graphics.MeasureString(hokensha, headerRegular9).Width) / 2, startY + (h / 2) + ((h / 2) - headerBold.Height) / 2)

    End Sub

    ''' <summary>
    ''' Draws a three-row box, 65.1 high and 397.7 wide. It starts 297.2 right of the left margin,
    ''' past the left box's right edge at 236.2, and 66.9 below the top.
    ''' </summary>
    Private Sub setHeaderRight(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal tenpuhyou As Tenpuhyou)

        Dim _rowsCount As Integer = 3
        Dim h As Single = _rowsCount * headerRowHeight
        Dim w As Single = headerRightCol1Width + headerRightCol2Width + headerRightCol3Width
        Dim startY As Single = top + 66.9
        Dim startX As Single = left + 297.2
        Dim i As Integer
        Dim textOffset As Single = 5
        Dim textOffsetY As Single = 4
        Dim kumiaiMei As String
        Dim shibuMei As String
        Dim length As Integer = 18

        ' 名前文字列を整形
        If tenpuhyou.KenkouHokenKumiaiMei.Length > length Then
            kumiaiMei = tenpuhyou.KenkouHokenKumiaiMei.Substring(0, length)
        Else
            kumiaiMei = tenpuhyou.KenkouHokenKumiaiMei
        End If
        If tenpuhyou.ShibuMei.Length > length Then
            shibuMei = tenpuhyou.ShibuMei.Substring(0, length)
        Else
            shibuMei = tenpuhyou.ShibuMei
        End If
        ' 枠線
        For i = 0 To 3
            e.Graphics.DrawLine(penBold, startX, startY + i * h / 3, startX + w, startY + i * h / 3)
        Next

        e.Graphics.DrawLine(penBold, startX, startY, startX, startY + h) ' 左一行目
        e.Graphics.DrawLine(penBold, startX + headerRightCol1Width, startY, startX + headerRightCol1Width, startY + h) ' 左二行目
        ' Only the divider between the code column and the name column uses the fine pen; the
        ' other lines are bold.
        e.Graphics.DrawLine(penFine, startX + headerRightCol1Width + headerRightCol2Width, startY, startX + headerRightCol1Width + headerRightCol2Width, startY + h) ' 左三行目
        e.Graphics.DrawLine(penBold, startX + w, startY, startX + w, startY + h) ' 右一行目

        ' 文字
        e.Graphics.DrawString("都道府県", headerBold, Brushes.Black, startX + textOffset, startY + textOffsetY)
        e.Graphics.DrawString("健康保険組合", headerBold, Brushes.Black, startX + textOffset, startY + (h / 3) + textOffsetY)
        e.Graphics.DrawString("支部", headerBold, Brushes.Black, startX + textOffset, startY + (h * 2 / 3) + textOffsetY)

        'データのセット
        e.Graphics.DrawString(tenpuhyou.TodoufukenBangou, headerRegular9, Brushes.Black, startX + headerRightCol1Width + (headerRightCol2Width - e.Graphics.MeasureString(tenpuhyou.TodoufukenBangou, headerRegular9).Width) / 2, startY + textOffsetY)
        e.Graphics.DrawString(tenpuhyou.KumiaiCode, headerRegular9, Brushes.Black, startX + headerRightCol1Width + (headerRightCol2Width - e.Graphics.MeasureString(tenpuhyou.KumiaiCode, headerRegular9).Width) / 2, startY + (h / 3) + textOffsetY)
        e.Graphics.DrawString(tenpuhyou.ShibuCode, headerRegular9, Brushes.Black, startX + headerRightCol1Width + (headerRightCol2Width - e.Graphics.MeasureString(tenpuhyou.ShibuCode, headerRegular9).Width) / 2, startY + (h * 2 / 3) + textOffsetY)

        e.Graphics.DrawString(tenpuhyou.TodoufukenMei, headerRegular9, Brushes.Black, startX + headerRightCol1Width + headerRightCol2Width + textOffset, startY + textOffsetY)
        e.Graphics.DrawString(kumiaiMei, headerRegular9, Brushes.Black, startX + headerRightCol1Width + headerRightCol2Width + textOffset, startY + (h / 3) + textOffsetY)
        e.Graphics.DrawString(shibuMei, headerRegular9, Brushes.Black, startX + headerRightCol1Width + headerRightCol2Width + textOffset, startY + (h * 2 / 3) + textOffsetY)

    End Sub

    ''' <summary>
    ''' The frame, the heading's bottom line and both column dividers all run the full height, 39.4
    ''' + 40 × 22.047 = 921.28.
    ''' </summary>
    Private Sub setListLines(ByRef e As System.Drawing.Printing.PrintPageEventArgs)

        Dim startY As Single = listStartY
        Dim w As Single = listCol1Width + listCol2Width + listCol3Width
        Dim i As Integer

        e.Graphics.DrawLine(penBold, left, startY, left + w, startY) ' 上
        e.Graphics.DrawLine(penBold, left, startY + listHeaderHeight, left + w, startY + listHeaderHeight) ' 下　ヘッダー部
        e.Graphics.DrawLine(penBold, left, startY + listHeaderHeight + rowsCount * listRowHeight, left + w, startY + listHeaderHeight + rowsCount * listRowHeight) ' 下
        e.Graphics.DrawLine(penBold, left, startY, left, startY + listHeaderHeight + rowsCount * listRowHeight) ' 左
        e.Graphics.DrawLine(penBold, left + w, startY, left + w, startY + listHeaderHeight + rowsCount * listRowHeight) ' 右
        e.Graphics.DrawLine(penFine, left + listCol1Width, startY, left + listCol1Width, startY + listHeaderHeight + rowsCount * listRowHeight) ' 左一行目
        e.Graphics.DrawLine(penFine, left + listCol1Width + listCol2Width, startY, left + listCol1Width + listCol2Width, startY + listHeaderHeight + rowsCount * listRowHeight) ' 左二行目

        ' Only the inner separators 1 to 39 are drawn here. The first row's top edge is the
        ' heading's bottom line and the last row's bottom edge is the frame's bottom line.
        For i = 1 To rowsCount - 1
            e.Graphics.DrawLine(penFine, left, startY + listHeaderHeight + i * listRowHeight, left + w, startY + listHeaderHeight + i * listRowHeight)
        Next

    End Sub

    Private Sub setListKoumoku(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim startY As Single = listStartY

        Dim Etitle As String = "ｴﾗｰ"
        Dim Syubetsu As String = "種別"
        Dim Etitle2 As String = "エラー"
        Dim Bangou As String = "番号"
        Dim Text As String = "エラー内容"

        ' The first two columns have two-line headings. The top line is shifted so the pair sits
        ' centered in the 39.4-high heading, and the second line goes one font height lower.
        e.Graphics.DrawString(Etitle, listBold, Brushes.Black, left + (listCol1Width - e.Graphics.MeasureString(Etitle, headerBold).Width) / 2, startY + ((listHeaderHeight - 2 * listBold.Height) / 2))
        e.Graphics.DrawString(Syubetsu, listBold, Brushes.Black, left + (listCol1Width - e.Graphics.MeasureString(Syubetsu, headerBold).Width) / 2, startY + headerBold.Height + ((listHeaderHeight - 2 * listBold.Height) / 2))
        e.Graphics.DrawString(Etitle2, listBold, Brushes.Black, left + listCol1Width + (listCol2Width - e.Graphics.MeasureString(Etitle2, headerBold).Width) / 2, startY + ((listHeaderHeight - 2 * listBold.Height) / 2))
        e.Graphics.DrawString(Bangou, listBold, Brushes.Black, left + listCol1Width + (listCol2Width - e.Graphics.MeasureString(Bangou, headerBold).Width) / 2, startY + headerBold.Height + ((listHeaderHeight - 2 * listBold.Height) / 2))
        ' The error text heading is a single line centered both ways.
        e.Graphics.DrawString(Text, listBold, Brushes.Black, left + listCol1Width + listCol2Width + ((listCol3Width - e.Graphics.MeasureString(Text, headerBold).Width) / 2), startY + ((listHeaderHeight - listBold.Height) / 2))

    End Sub

    Private Sub setListValues(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _errorList As ArrayList, ByVal pageCount As Integer)
        Dim startY As Single = listStartY + listHeaderHeight
        Dim offsetX2 As Single = 1
        Dim strArray() As String
        ' Picks this page's slice: page 2 with 40 rows covers entries 40 to 79. A page past the
        ' end draws no rows, and a page number below 1 gives a negative start index.
        Dim startIdx As Integer = (pageCount - 1) * rowsCount
        Dim endIdx As Integer = startIdx + rowsCount
        Dim rowIdx As Integer = 0


        ' Stops at the end of the list or at the page's row count, whichever comes first. An empty
        ' list draws nothing.
        Do While startIdx < _errorList.Count And startIdx < endIdx
            ' Each entry must be a String array with at least three items: type, number and text.
            strArray = CType(_errorList.Item(startIdx), String())

            ' rowIdx restarts at 0 on every page, so the first entry of the slice lands in the
            ' first body row whatever its list index.
            e.Graphics.DrawString(strArray(0), headerRegular8, Brushes.Black, left + (listCol1Width - e.Graphics.MeasureString(strArray(0), headerRegular8).Width) / 2, startY + (rowIdx * listRowHeight) + ((listRowHeight - headerRegular8.Height) / 2))
            e.Graphics.DrawString(strArray(1), headerRegular8, Brushes.Black, left + listCol1Width + (listCol2Width - e.Graphics.MeasureString(strArray(1), headerRegular8).Width) / 2, startY + (rowIdx * listRowHeight) + ((listRowHeight - headerRegular8.Height) / 2))
            ' Error text is left-aligned 1 unit right of the divider rather than centered, and
            ' DrawString at a point does not clip it to the column.
            e.Graphics.DrawString(strArray(2), headerRegular8, Brushes.Black, left + listCol1Width + listCol2Width + offsetX2, startY + (rowIdx * listRowHeight) + ((listRowHeight - headerRegular8.Height) / 2))

            startIdx += 1
            rowIdx += 1
        Loop

    End Sub

    Private Sub setFooter(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal pageNumver As Integer, ByVal totalPageCount As Integer)

        Dim ArrangPage As String = pageNumver & "　／　" & totalPageCount

        ' The counter is centered across the page width and placed one font height above the
        ' bottom margin.
        e.Graphics.DrawString(ArrangPage, pageRegular, Brushes.Black, left + ((width - e.Graphics.MeasureString(ArrangPage, listRegular).Width) / 2), bottom - listRegular.Height)

    End Sub

End Class
