''' <summary>
''' Draws one page of a survey form onto a print page. The page has a centred two-line title, a
''' small boxed header at the top left and an underlined name line at the top right. Below them come
''' a ruled grid for one insured person and eight dependent rows, with printed option labels, the
''' filled-in values, bold ellipses around the chosen option codes, and the footer notes with a page
''' counter. create is the only entry point: it reads its inputs from a Hashtable by fixed keys and
''' draws lines first, then labels, then values, then ellipses. Every position is built from the
''' layout fields below and from the page bounds and fonts inherited from Report, so the line code,
''' the vertical-line table, and the label and ellipse offsets must be changed together.
''' </summary>
Public Class TyousahyouReport

    Inherits Report
    Implements ReportCreater


#Region " レイアウト上の必須変数 "

    ''' <summary>
    ''' Size of the small box at the top left, 156.4 wide and 16.5 tall, with its top edge at
    ''' headerLeftStartY; setLeftHeader draws its two horizontal and two vertical edges from these
    ''' values.
    ''' </summary>
    Private hederLeftHorizonalSize As Single = 156.4
    Private hederLeftVerticalSize As Single = 16.5
    ''' <summary>
    ''' headerLeftStartY (173.2) is the base of headerRightStartY (222.4) and of hihokenshaStartY
    ''' (251.9), and through those of hihuyoushaStartY and footerStartY, so moving it shifts the
    ''' right header, the whole grid and the footer table together.
    ''' </summary>
    Private headerLeftStartY As Single = 173.2
    ''' <summary>
    ''' Width of the underlined name area at the top right; setRightHeader measures it back from
    ''' right, so the underline and the name text both start at right - 326.8.
    ''' </summary>
    Private hederRightHorizonalSize As Single = 326.8
    Private headerRightStartY As Single = headerLeftStartY + 49.2
    ''' <summary>
    ''' Measured from left, not from right: the label in front of the name area starts at left +
    ''' 254.
    ''' </summary>
    Private headerRightStartX As Single = 254

    ''' <summary>
    ''' Heights of the horizontal bands in the grid: row1Height for single-line option bands,
    ''' row2Height for one medium band and row3Height for tall bands. setHorizonalLines,
    ''' setVerticalLines and each label and ellipse method add these up separately, so a change here
    ''' must keep all of them in step.
    ''' </summary>
    Private row1Height As Single = 24

    ''' <summary>
    ''' Only the fifth band of the insured-person block uses this height; that band's labels and
    ''' both of its ellipse methods centre on it.
    ''' </summary>
    Private row2Height As Single = 33.5

    ''' <summary>
    ''' The tall band height; the dependent header, each of the eight dependent rows and the footer
    ''' table are each one row3Height high, so the dependent area is 9 × 49.2 = 442.8 tall.
    ''' </summary>
    Private row3Height As Single = 49.2

    ''' <summary>
    ''' Narrow leftmost column; in the dependent area it holds vertical text, and the dependent row
    ''' lines start at its right edge, so this column stays one merged cell.
    ''' </summary>
    Private col1Width As Single = 17.7

    ''' <summary>
    ''' The column with the dependent row numbers 1 to 8; with col1Width it forms col3Width = 43.3,
    ''' the width of the left label column in every band.
    ''' </summary>
    Private col2Width As Single = 25.6
    Private col3Width As Single = col1Width + col2Width

    ''' <summary>
    ''' Grid cell width. Most x positions are written as left + col3Width + col5Width + n ×
    ''' col4Width, where n counts cells from the first field column; for example, n = 9 gives left +
    ''' 43.3 + 37.4 + 252.9 = left + 333.6. The comments below call this cell n.
    ''' </summary>
    Private col4Width As Single = 28.1

    ''' <summary>
    ''' First field column after the label column; the insured-person and dependent sex options and
    ''' several row labels are centred in it.
    ''' </summary>
    Private col5Width As Single = 37.4

    ''' <summary>
    ''' Right edge of the first two bands: col5Width + 14 cells = 430.8, so those bands end at left
    ''' + 474.1 while the rest of the grid continues further right.
    ''' </summary>
    Private col6Width As Single = col5Width + 14 * col4Width

    ''' <summary>
    ''' Full field width: col5Width + 22 cells = 655.6, so the full-width grid lines run from left
    ''' to left + 698.9.
    ''' </summary>
    Private col7Width As Single = col5Width + 22 * col4Width

    ''' <summary>
    ''' Top of the insured-person grid, 78.7 below the top of the left header box: 251.9 with the
    ''' current values.
    ''' </summary>
    Private hihokenshaStartY As Single = headerLeftStartY + 78.7

    ''' <summary>
    ''' This must equal the sum of the seven insured-person row heights: 3 × 24 + 33.5 + 3 × 49.2 =
    ''' 253.1 below hihokenshaStartY. setVerticalLines stacks yHeights on its own and only lines up
    ''' while both agree.
    ''' </summary>
    Private hihuyoushaStartY As Single = hihokenshaStartY + 3 * row1Height + row2Height + 3 * row3Height
    ''' <summary>
    ''' Top of the footer table, 450.8 below the dependent header top. The dependent area ends 442.8
    ''' below that top, which leaves a gap of 8.0 between the last dependent row and the footer
    ''' table.
    ''' </summary>
    Private footerStartY As Single = hihuyoushaStartY + 450.8

    ''' <summary>
    ''' Distance of the note lines above the page counter; setFooter subtracts it from bottom -
    ''' listRegular.Height, so the notes follow the page bottom, not the grid.
    ''' </summary>
    Private komentStartYDefFromFooter As Single = 70.9

    ''' <summary>
    ''' A start of 0 and a sweep of 360 make each DrawArc call trace a full ellipse, which is how
    ''' the header mark and each chosen option get circled.
    ''' </summary>
    Private startAngle As Single = 0
    Private sweepAngle As Single = 360

#End Region

    ''' <summary>
    ''' Draws one page. _table must hold the keys Tyousahyou, Tenpuhyou, ShouninNo, Kigen,
    ''' pageNumber and TotalPageCount. Hashtable returns Nothing for a missing key, so a missing
    ''' Tyousahyou or Tenpuhyou fails as soon as one of its members is read. pageNumber is 1-based
    ''' because the dependent slice starts at (pageNumber - 1) × 8.
    ''' </summary>
    Public Sub create(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _table As Hashtable) Implements ReportCreater.create
        Dim _tyousahyou As Tyousahyou = CType(_table.Item("Tyousahyou"), Tyousahyou)

        ' Runs before every other step; all later steps position themselves against left, right,
        ' top, center and bottom, which this class only reads.
        setPoints(e)

        ' The same Tenpuhyou object feeds the title, the right header and the year labels of the
        ' fourth band and the dependent rows.
        setTitle(e, CType(_table.Item("Tenpuhyou"), Tenpuhyou))
        setLeftHeader(e, CType(_table.Item("ShouninNo"), String), CType(_table.Item("Kigen"), String))

        setRightHeader(e, CType(_table.Item("Tenpuhyou"), Tenpuhyou))

        ' Grid lines are drawn first and labels, values and ellipses afterwards, so the bold
        ' ellipses are painted over both the ruling and the printed option text.
        setHorizonalLines(e)
        setVerticalLines(e)

        setKoumoku(e, CType(_table.Item("Tenpuhyou"), Tenpuhyou))
        setKoumokuValues(e, _tyousahyou)
        ' Both dependent steps read the same eight-entry slice of HiHuyoushaList for this page.
        ' Values are written for entries that are not empty; ellipses are drawn only for entries
        ' whose sex code is "1" or "2".
        setHiHuyoushaValues(e, _tyousahyou.HiHuyoushaList, CType(_table.Item("pageNumber"), Integer))

        setArcs(e, _tyousahyou)
        setHiHuyoushaArcs(e, _tyousahyou.HiHuyoushaList, CType(_table.Item("pageNumber"), Integer))

        ' This is the three-argument setFooter, which draws the notes and the page counter, not
        ' the one-argument overload that setKoumoku uses for the footer table labels.
        setFooter(e, CType(_table.Item("pageNumber"), Integer), CType(_table.Item("TotalPageCount"), Integer))

    End Sub

    ''' <summary>
    ''' Joins TyousaNendoGengouWamei, TyousaNendoNen and 年度 with no separator; setTitle calls it
    ''' twice, once to measure and once to draw.
    ''' </summary>
    Private Function getTitleSring1(ByVal _tenpuhyou As Tenpuhyou) As String
        Return _tenpuhyou.TyousaNendoGengouWamei & _tenpuhyou.TyousaNendoNen & "年度"
    End Function
    Private Function getTitleSring2() As String
        Return "健康保険被保険者実態調査調査票"
    End Function
    ''' <summary>
    ''' Each line is centred on center by measuring it in titleFont17 and starting half its width to
    ''' the left; the second line sits 1.2 font heights below top.
    ''' </summary>
    Private Sub setTitle(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tenpuhyou As Tenpuhyou)
        Dim leftStart As Single
        Dim msize As New SizeF
        '１行目
        msize = e.Graphics.MeasureString(getTitleSring1(_tenpuhyou), titleFont17)
        leftStart = center - msize.Width / 2
        e.Graphics.DrawString(getTitleSring1(_tenpuhyou), titleFont17, Brushes.Black, leftStart, top)
        '２行目
        msize = e.Graphics.MeasureString(getTitleSring2, titleFont17)
        leftStart = center - msize.Width / 2
        e.Graphics.DrawString(getTitleSring2, titleFont17, Brushes.Black, leftStart, top + titleFont17.Height * 1.2)

    End Sub
    ''' <summary>
    ''' Draws a 156.4 × 16.5 box at headerLeftStartY with fixed text inside, and a mark above the
    ''' box circled by a full ellipse; the text is inset 1 from the box's left edge and 2 below its
    ''' top.
    ''' </summary>
    Private Sub setLeftHeader(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal shouninNo As String, ByVal kigen As String)
        Dim i As Integer
        Dim leftStart As Single = 1
        Dim headerStarY As Single = 2
        Dim masterLeft As Single = 5
        ' Diameter of the circle around the mark, 1.3 heights of headerRegular8, so it grows and
        ' shrinks with that font.
        Dim circleStartYDef As Single = headerRegular8.Height * 1.3

        '枠線を描画    

        For i = 1 To 2
            ' Two horizontals at y = 173.2 and 189.7, 16.5 apart, spanning the box width.
            e.Graphics.DrawLine(penRegular, left, headerLeftStartY + (i - 1) * hederLeftVerticalSize, left + hederLeftHorizonalSize, headerLeftStartY + (i - 1) * hederLeftVerticalSize)
        Next

        For i = 1 To 2
            ' Two verticals at left and left + 156.4 close the box.
            e.Graphics.DrawLine(penRegular, left + (i - 1) * hederLeftHorizonalSize, headerLeftStartY, left + (i - 1) * hederLeftHorizonalSize, headerLeftStartY + hederLeftVerticalSize)
        Next

        'タイトル描画    
        e.Graphics.DrawString("統計法に基づく一般統計調査", headerRegular8, Brushes.Black, left + leftStart, headerLeftStartY + headerStarY)
        ' The mark is drawn 1.5 font heights above the box text, which places it above the box
        ' itself.
        e.Graphics.DrawString("秘", headerRegular8, Brushes.Black, left + leftStart, headerLeftStartY + headerStarY - headerRegular8.Height * 1.5)

        ' The circle's top is headerRegular8.Height + 5 above the box top and its left edge
        ' matches the mark's x; both positions come from the same font height, so changing
        ' headerRegular8 moves the mark and its circle together.
        e.Graphics.DrawArc(penRegular, left + leftStart, headerLeftStartY - headerRegular8.Height - masterLeft, circleStartYDef, circleStartYDef, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Draws an underline over the last 326.8 units before right, writes KenkouHokenKumiaiMei and
    ''' ShibuMei above it, and puts a fixed label further left.
    ''' </summary>
    Private Sub setRightHeader(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tenpuhyou As Tenpuhyou)
        Dim shibuMei As String = _tenpuhyou.KenkouHokenKumiaiMei & "  " & _tenpuhyou.ShibuMei
        ' Gap between the text line and its underline, 0.3 of a headerRegular9 height, so the
        ' underline sits 1.3 font heights below headerRightStartY.
        Dim hairetuY As Single = 0.3 * headerRegular9.Height
        ' Length limit for the one-line form. For example, a 20-character KenkouHokenKumiaiMei
        ' plus the two spaces and a 4-character ShibuMei gives 26, which is more than 25, so the
        ' names are split onto two lines.
        Dim shibuText1 As Integer = 25


        e.Graphics.DrawLine(penRegular, right - hederRightHorizonalSize, headerRightStartY + headerRegular9.Height + hairetuY, right, headerRightStartY + headerRegular9.Height + hairetuY)
        '２行になる場合
        If (Trim(_tenpuhyou.KenkouHokenKumiaiMei) & "  " & Trim(_tenpuhyou.ShibuMei)).Length > shibuText1 Then
            e.Graphics.DrawString("健康保険組合名", headerRegular11, Brushes.Black, left + headerRightStartX, headerRightStartY - 0.6 * headerRegular9.Height)
            e.Graphics.DrawString(Trim(_tenpuhyou.KenkouHokenKumiaiMei), headerRegular9, Brushes.Black, right - hederRightHorizonalSize, headerRightStartY - 1.2 * headerRegular9.Height)
            e.Graphics.DrawString(Trim(_tenpuhyou.ShibuMei), headerRegular9, Brushes.Black, right - hederRightHorizonalSize, headerRightStartY)
            Exit Sub
        End If


        ' In the one-line case the label and the combined trimmed names share the baseline
        ' headerRightStartY.
        e.Graphics.DrawString("健康保険組合名", headerRegular11, Brushes.Black, left + headerRightStartX, headerRightStartY)
        e.Graphics.DrawString(Trim(_tenpuhyou.KenkouHokenKumiaiMei) & "  " & Trim(_tenpuhyou.ShibuMei), headerRegular9, Brushes.Black, right - hederRightHorizonalSize, headerRightStartY)

    End Sub
    ''' <summary>
    ''' Draws every horizontal grid line. The first two bands stop at col6Width and the rest run to
    ''' col7Width. The lines inside the insured-person block start at col3Width, which leaves the
    ''' label column open for vertical text.
    ''' </summary>
    Private Sub setHorizonalLines(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim i As Integer

        For i = 1 To 2
            ' Lines at 251.9 and 275.9 bound the first band; they end at left + 474.1.
            e.Graphics.DrawLine(penRegular, left, hihokenshaStartY + (i - 1) * row1Height, left + col3Width + col6Width, hihokenshaStartY + (i - 1) * row1Height)
        Next
        For i = 1 To 2
            ' With i = 1 this is 251.9 + 24 + 49.2 = 325.1, under the second band; i = 2 adds 2 ×
            ' 24 + 33.5 + 2 × 49.2 = 179.9 and lands on 505.0, the top of the dependent area. Both
            ' lines run the full width.
            e.Graphics.DrawLine(penRegular, left, hihokenshaStartY + row1Height + row3Height + (i - 1) * (2 * row1Height + row2Height + 2 * row3Height), left + col3Width + col7Width, hihokenshaStartY + row1Height + row3Height + (i - 1) * (2 * row1Height + row2Height + 2 * row3Height))
        Next
        For i = 1 To 2
            ' Lines at 374.3 and 423.5 start at col3Width, so the label column stays one merged
            ' cell from 325.1 down to 505.0.
            e.Graphics.DrawLine(penRegular, left + col3Width, hihokenshaStartY + row1Height + 2 * row3Height + (i - 1) * row3Height, left + col3Width + col7Width, hihokenshaStartY + row1Height + 2 * row3Height + (i - 1) * row3Height)
        Next
        For i = 1 To 2
            ' Lines at 457.0 and 481.0 separate the two single-line bands at the bottom of the
            ' insured-person block, again starting at col3Width.
            e.Graphics.DrawLine(penRegular, left + col3Width, hihokenshaStartY + row1Height + row2Height + 3 * row3Height + (i - 1) * row1Height, left + col3Width + col7Width, hihokenshaStartY + row1Height + row2Height + 3 * row3Height + (i - 1) * row1Height)
        Next

        For i = 1 To 8
            ' Eight lines, under the dependent header and under each of the first seven dependent
            ' rows, at hihuyoushaStartY + 49.2 × i; they start at col1Width so that the leftmost
            ' column stays merged.
            e.Graphics.DrawLine(penRegular, left + col1Width, hihuyoushaStartY + i * row3Height, left + col3Width + col7Width, hihuyoushaStartY + i * row3Height)
        Next

        ' Bottom edge of the dependent area at 505.0 + 442.8 = 947.8, drawn from left so that it
        ' also closes the merged column.
        e.Graphics.DrawLine(penRegular, left, hihuyoushaStartY + 9 * row3Height, left + col3Width + col7Width, hihuyoushaStartY + 9 * row3Height)
        For i = 1 To 2
            ' The footer table is one row3Height row from col1Width to index 12. It matches the
            ' verticals drawn from the footer points in setVerticalLines.
            e.Graphics.DrawLine(penRegular, left + col1Width, footerStartY + (i - 1) * row3Height, left + col3Width + col5Width + 12 * col4Width, footerStartY + (i - 1) * row3Height)
        Next
    End Sub
    ''' <summary>
    ''' Draws the vertical grid lines band by band: array j from getHorizonalXPointsList is drawn
    ''' over a height of yHeights(j), then nowY moves down by that height. The two collections are
    ''' paired by index, so adding a band means adding an entry to both; both hold 16 entries now.
    ''' </summary>
    Private Sub setVerticalLines(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim _table As ArrayList = getHorizonalXPointsList()
        ' Band order: one row1Height band, three row3Height bands, the row2Height band, two
        ' row1Height bands, then the dependent header and the eight dependent rows, which are nine
        ' row3Height bands in all.
        Dim yHeights As Single() = {row1Height, row3Height, row3Height, row3Height, row2Height, row1Height, row1Height, row3Height, row3Height, row3Height, row3Height, row3Height, row3Height, row3Height, row3Height, row3Height}
        Dim points As Single()
        Dim nowY As Single = hihokenshaStartY
        Dim i As Integer
        Dim j As Integer

        For j = 0 To _table.Count - 1
            points = _table.Item(j)
            For i = 0 To points.Length - 1
                e.Graphics.DrawLine(penRegular, points(i), nowY, points(i), nowY + yHeights(j))
            Next
            ' Advancing by the same heights that setHorizonalLines uses keeps the verticals
            ' meeting the horizontals; any mismatch shows as lines that overshoot or stop short.
            nowY += yHeights(j)
        Next
        'フッター部
        nowY = footerStartY
        ' Footer cell edges: col1Width, the first field column, then cells 1, 5, 6 and 12.
        ' setFooter centres its labels and setKoumokuValues centres the footer values between
        ' these same edges.
        points = {left + col1Width, _
                            left + col3Width + col5Width, _
                            left + col3Width + col5Width + 1 * col4Width, _
                            left + col3Width + col5Width + 5 * col4Width, _
                            left + col3Width + col5Width + 6 * col4Width, _
                            left + col3Width + col5Width + 12 * col4Width}

        For i = 0 To points.Length - 1
            e.Graphics.DrawLine(penRegular, points(i), nowY, points(i), nowY + row3Height)
        Next
    End Sub
    ''' <summary>
    ''' Builds the x positions of the vertical lines for each band, in the order setVerticalLines
    ''' pairs them with yHeights. Each array lists every x where a cell edge crosses that band.
    ''' </summary>
    Private Function getHorizonalXPointsList() As ArrayList
        Dim result As New ArrayList
        '１行目　区切り線でまとまる枠の都道府県番号～被保険者数
        Dim row0_1 As Single() = {left, _
                            left + col3Width, _
                            left + col3Width + col6Width}

        ' Second band: edges at cells 0, 2, 4, 6 and 8, then the col6Width edge. setKoumokuRow2
        ' and setKoumokuValues centre their labels and numbers between these edges, so the three
        ' must change together.
        Dim row0_2 As Single() = {left, _
                            left + col3Width, _
                           left + col3Width + col5Width, _
                           left + col3Width + col5Width + 2 * col4Width, _
                           left + col3Width + col5Width + 4 * col4Width, _
                           left + col3Width + col5Width + 6 * col4Width, _
                           left + col3Width + col5Width + 8 * col4Width, _
                           left + col3Width + col6Width}

        '２行目　
        Dim row1 As Single() = {left, _
                                left + col3Width, _
                               left + col3Width + col5Width, _
                               left + col3Width + col5Width + 2 * col4Width, _
                               left + col3Width + col5Width + 5 * col4Width, _
                               left + col3Width + col5Width + 7 * col4Width, _
                               left + col3Width + col5Width + 9 * col4Width, _
                               left + col3Width + col5Width + 10 * col4Width, _
                               left + col3Width + col5Width + 12 * col4Width, _
                               left + col3Width + col5Width + 13 * col4Width, _
                               left + col3Width + col5Width + 15 * col4Width, _
                               left + col3Width + col5Width + 18 * col4Width, _
                               left + col3Width + col5Width + 19 * col4Width, _
                               left + col3Width + col7Width}

        '３行目　
        Dim row2 As Single() = {left, _
                               left + col3Width, _
                               left + col3Width, _
                               left + col3Width + col5Width + 1 * col4Width, _
                               left + col3Width + col5Width + 9 * col4Width, _
                               left + col3Width + col5Width + 11 * col4Width, _
                               left + col3Width + col5Width + 15 * col4Width, _
                               left + col3Width + col5Width + 17 * col4Width, _
                               left + col3Width + col7Width}

        '４～６行目　
        Dim row3 As Single() = {left, _
                               left + col3Width, _
                               left + col3Width + col5Width + 2 * col4Width, _
                               left + col3Width + col5Width + 10 * col4Width, _
                               left + col3Width + col5Width + 15 * col4Width, _
                               left + col3Width + col7Width}

        '７行目　
        Dim row4 As Single() = {left, _
                               left + col3Width, _
                               left + col3Width + col5Width, _
                               left + col3Width + col7Width}

        '８行目　
        Dim row7 As Single() = {left, _
                               left + col3Width, _
                               left + col3Width + col5Width, _
                               left + col3Width + col7Width}

        ' Dependent header band: edges at col1Width, col3Width, the first field column and cells
        ' 9, 14 and 19, matching the spans that setKoumokuRow8 centres its labels in.
        Dim row8 As Single() = {left, _
                              left + col1Width, _
                              left + col3Width, _
                              left + col3Width + col5Width, _
                              left + col3Width + col5Width + 9 * col4Width, _
                              left + col3Width + col5Width + 14 * col4Width, _
                              left + col3Width + col5Width + 19 * col4Width, _
                              left + col3Width + col7Width}
        '９~１６行目　（被扶養者の連番上）
        Dim row9_16 As Single() = {left, _
                              left + col1Width, _
                              left + col3Width, _
                              left + col3Width + col5Width, _
                              left + col3Width + col5Width + 3 * col4Width, _
                              left + col3Width + col5Width + 5 * col4Width, _
                              left + col3Width + col5Width + 6 * col4Width, _
                              left + col3Width + col5Width + 8 * col4Width, _
                              left + col3Width + col5Width + 9 * col4Width, _
                              left + col3Width + col5Width + 14 * col4Width, _
                              left + col3Width + col5Width + 19 * col4Width, _
                              left + col3Width + col7Width}

        ' The order of these Add calls decides which yHeights entry each array is drawn with:
        ' row0_1 gets row1Height, row0_2 gets row3Height, row1 gets row3Height and so on.
        result.Add(row0_1)
        result.Add(row0_2)
        result.Add(row1)
        result.Add(row2)
        result.Add(row3)
        result.Add(row4)
        result.Add(row7)
        result.Add(row8)

        ' The same array is added once for each of the eight dependent rows, so all eight rows
        ' share one column layout.
        For i As Integer = 0 To 7
            result.Add(row9_16)
        Next

        Return result

    End Function
    ''' <summary>
    ''' Draws all fixed label text of the grid one band at a time, then the vertical text of the two
    ''' left columns, then the footer table labels. TyousaNendoNen is passed on as a string and
    ''' parsed with Integer.Parse by the year-label steps, so it must hold digits.
    ''' </summary>
    Private Sub setKoumoku(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tenpuhyou As Tenpuhyou)
        setKoumokuRow1(e)
        setKoumokuRow2(e)
        setKoumokuRow3(e)
        setKoumokuRow4(e, _tenpuhyou.TyousaNendoNen)
        setKoumokuRow5(e)
        setKoumokuRow6and7(e)
        setKoumokuRow8(e)
        setKoumokuRow9to16(e, _tenpuhyou.TyousaNendoNen)

        setVerticalHiHokensha(e)
        setVerticalHiHuyousha(e)
        ' This is the one-argument overload, which draws only the footer table labels.
        setFooter(e)
    End Sub
    ''' <summary>
    ''' First band: the label is centred in the label column and the four options are centred as a
    ''' single string across col6Width; setArcHiHokenshaTekiyouKubun finds each option with a fixed
    ''' pitch of 100.3, so that pitch depends on this string's spacing.
    ''' </summary>
    Private Sub setKoumokuRow1(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nowY As Single = hihokenshaStartY
        Dim key1 As String = "適用区分"
        Dim key2 As String = "1.強　制　　　　2.任　意　　　　3.任意継続　　　　4.特例退職"

        ' Centring used throughout: x = cell left + (cell width - measured text width) / 2 and y =
        ' band top + (band height - font height) / 2.
        e.Graphics.DrawString(key1, headerRegular7, Brushes.Black, left + (col3Width - e.Graphics.MeasureString(key1, headerRegular7).Width) / 2, nowY + (row1Height - headerRegular7.Height) / 2)
        e.Graphics.DrawString(key2, headerRegular9, Brushes.Black, left + col3Width + (col6Width - e.Graphics.MeasureString(key2, headerRegular9).Width) / 2, nowY + (row1Height - headerRegular9.Height) / 2)

        nowY += row1Height
    End Sub
    ''' <summary>
    ''' Second band labels. A two-line label is centred as a block two font heights tall, with its
    ''' second line drawn one height lower.
    ''' </summary>
    Private Sub setKoumokuRow2(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nowY As Single = hihokenshaStartY + row1Height
        Dim key1 As String = "事業所"
        Dim key2 As String = "都道府"
        Dim key3 As String = "県番号"
        Dim key4 As String = "業態番号"
        Dim key5 As String = "事業所の"
        Dim key6 As String = "被保険者数"
        Dim key7 As String = "人"

        Dim adjust1 As Single = 1

        e.Graphics.DrawString(key1, headerRegular8, Brushes.Black, left + (col3Width - e.Graphics.MeasureString(key1, headerRegular8).Width) / 2, nowY + (row3Height - headerRegular8.Height) / 2)
        e.Graphics.DrawString(key2, headerRegular8, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key2, headerRegular8).Width) / 2, nowY + (row3Height - 2 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key3, headerRegular8, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key3, headerRegular8).Width) / 2, nowY + headerRegular8.Height + (row3Height - 2 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key4, headerRegular9, Brushes.Black, left + col3Width + col5Width + 2 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key4, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key5, headerRegular7, Brushes.Black, left + col3Width + col5Width + 6 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key5, headerRegular7).Width) / 2, nowY + (row3Height - 2 * headerRegular7.Height) / 2)
        e.Graphics.DrawString(key6, headerRegular7, Brushes.Black, left + col3Width + col5Width + 6 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key6, headerRegular7).Width) / 2, nowY + headerRegular7.Height + (row3Height - 2 * headerRegular7.Height) / 2)
        ' The unit mark goes in cell 13, the last cell of the 8–14 count span, 1 unit below the
        ' band top rather than centred, so the centred count value stays to its left.
        e.Graphics.DrawString(key7, headerRegular7, Brushes.Black, left + col3Width + col5Width + 13 * col4Width + (col4Width - e.Graphics.MeasureString(key7, headerRegular7).Width) / 2, nowY + adjust1)

    End Sub
    ''' <summary>
    ''' Third band labels, placed in the spans of the third-band array in getHorizonalXPointsList:
    ''' sex options in cells 0–2, key4 in 2–5, era options in 5–7, 年 in 9–10, 月 in 12–13, key11 and
    ''' key12 in 13–15, their options from 15, key16 to key18 in 18–19 and their options from 19.
    ''' </summary>
    Private Sub setKoumokuRow3(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nowY As Single = hihokenshaStartY + row1Height + row3Height
        Dim key1 As String = "性 別"
        Dim key2 As String = "1.男"
        Dim key3 As String = "2.女"
        Dim key4 As String = "生　年　月"
        Dim key5 As String = "1.明治"
        Dim key6 As String = "2.大正"
        Dim key7 As String = "3.昭和"
        Dim key8 As String = "4.平成"
        Dim key8_2 As String = "5.令和"
        Dim key9 As String = "年"
        Dim key10 As String = "月"
        Dim key11 As String = "被保険者"
        Dim key12 As String = "等の区分"
        Dim key13 As String = "１. 被保険者"
        Dim key14 As String = "２. 加入者"
        Dim key15 As String = "３. 脱退者"
        Dim key16 As String = "短時"
        Dim key17 As String = "間労"
        Dim key18 As String = "働者"
        Dim key19 As String = "１.該当"
        Dim key20 As String = "２.不該当"

        Dim adjust1 As Single = 5

        e.Graphics.DrawString(key1, headerRegular9, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key1, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        ' The two options are stacked in a block 3.5 font heights tall, with the first at its top
        ' and the second 2.5 heights lower, and the block is centred in the band;
        ' setArcHiHokenshaSeibetu uses the same 3.5 and 2.5 factors to find them.
        e.Graphics.DrawString(key2, headerRegular8, Brushes.Black, left + col3Width + col5Width + (2 * col4Width - e.Graphics.MeasureString(key2, headerRegular8).Width) / 2, nowY + (row3Height - 3.5 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key3, headerRegular8, Brushes.Black, left + col3Width + col5Width + (2 * col4Width - e.Graphics.MeasureString(key3, headerRegular8).Width) / 2, nowY + 2.5 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key4, headerRegular9, Brushes.Black, left + col3Width + col5Width + 2 * col4Width + (3 * col4Width - e.Graphics.MeasureString(key4, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        ' The five era options are stacked one headerRegular7 height apart in a block 4.8 of those
        ' heights tall, centred in the band; setArcHiHokenshaGengou steps its ellipse down 0.9
        ' headerRegular8 heights per option to follow them.
        e.Graphics.DrawString(key5, headerRegular7, Brushes.Black, left + col3Width + col5Width + 5 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key5, headerRegular8).Width) / 2, nowY + (row3Height - 4.8 * headerRegular7.Height) / 2)
        e.Graphics.DrawString(key6, headerRegular7, Brushes.Black, left + col3Width + col5Width + 5 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key6, headerRegular8).Width) / 2, nowY + headerRegular7.Height + (row3Height - 4.8 * headerRegular7.Height) / 2)
        e.Graphics.DrawString(key7, headerRegular7, Brushes.Black, left + col3Width + col5Width + 5 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key7, headerRegular8).Width) / 2, nowY + 2 * headerRegular7.Height + (row3Height - 4.8 * headerRegular7.Height) / 2)
        e.Graphics.DrawString(key8, headerRegular7, Brushes.Black, left + col3Width + col5Width + 5 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key8, headerRegular8).Width) / 2, nowY + 3 * headerRegular7.Height + (row3Height - 4.8 * headerRegular7.Height) / 2)
        e.Graphics.DrawString(key8_2, headerRegular7, Brushes.Black, left + col3Width + col5Width + 5 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key8_2, headerRegular8).Width) / 2, nowY + 4 * headerRegular7.Height + (row3Height - 4.8 * headerRegular7.Height) / 2)
        e.Graphics.DrawString(key9, headerRegular9, Brushes.Black, left + col3Width + col5Width + 9 * col4Width + (col4Width - e.Graphics.MeasureString(key9, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key10, headerRegular9, Brushes.Black, left + col3Width + col5Width + 12 * col4Width + (col4Width - e.Graphics.MeasureString(key10, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key11, headerRegular9, Brushes.Black, left + col3Width + col5Width + 13 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key11, headerRegular9).Width) / 2, nowY + (row3Height - 2.5 * headerRegular9.Height) / 2)
        e.Graphics.DrawString(key12, headerRegular9, Brushes.Black, left + col3Width + col5Width + 13 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key12, headerRegular9).Width) / 2, nowY + 1.5 * headerRegular9.Height + (row3Height - 2.5 * headerRegular9.Height) / 2)
        ' These option lines start 5 units past cell 15 instead of being centred, in a 4-height
        ' block that steps by 1.5 heights; setArcHiHokenshaKubun uses the same 4.0 and 1.5
        ' factors.
        e.Graphics.DrawString(key13, headerRegular8, Brushes.Black, left + col3Width + col5Width + 15 * col4Width + adjust1, nowY + (row3Height - 4 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key14, headerRegular8, Brushes.Black, left + col3Width + col5Width + 15 * col4Width + adjust1, nowY + 1.5 * headerRegular8.Height + (row3Height - 4 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key15, headerRegular8, Brushes.Black, left + col3Width + col5Width + 15 * col4Width + adjust1, nowY + 3.0 * headerRegular8.Height + (row3Height - 4 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key16, headerRegular8, Brushes.Black, left + col3Width + col5Width + 18 * col4Width + (1 * col4Width - e.Graphics.MeasureString(key16, headerRegular8).Width) / 2, nowY + (row3Height - 3.5 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key17, headerRegular8, Brushes.Black, left + col3Width + col5Width + 18 * col4Width + (1 * col4Width - e.Graphics.MeasureString(key17, headerRegular8).Width) / 2, nowY + 1.25 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key18, headerRegular8, Brushes.Black, left + col3Width + col5Width + 18 * col4Width + (1 * col4Width - e.Graphics.MeasureString(key18, headerRegular8).Width) / 2, nowY + 2.5 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
        ' Two options 1.5 heights apart in a 2.5-height block, starting 5 past cell 19;
        ' setArcHiHokenshaPartKubun uses the same factors.
        e.Graphics.DrawString(key19, headerRegular8, Brushes.Black, left + col3Width + col5Width + 19 * col4Width + adjust1, nowY + (row3Height - 2.5 * headerRegular8.Height) / 2)
        e.Graphics.DrawString(key20, headerRegular8, Brushes.Black, left + col3Width + col5Width + 19 * col4Width + adjust1, nowY + 1.5 * headerRegular8.Height + (row3Height - 2.5 * headerRegular8.Height) / 2)

    End Sub
    ''' <summary>
    ''' Fourth band labels. The option text embeds the year before nendo, and nendo must parse as an
    ''' integer, because both the condition below and getNendo1Before call Integer.Parse on it.
    ''' </summary>
    Private Sub setKoumokuRow4(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal nendo As String)
        Dim nowY As Single = hihokenshaStartY + row1Height + 2 * row3Height
        Dim key1 As String = "資格取"
        Dim key2 As String = "取時期"
        Dim key3 As String = getNendo1Before(nendo)
        Dim key4 As String = "標準報"
        Dim key5 As String = "酬月額"
        Dim key6 As String = "標準"
        Dim key7 As String = "賞与額"
        Dim key8 As String = "千円"

        Dim adjust1 As Single = 15.7
        Dim adjust2 As Single = 2

        e.Graphics.DrawString(key1, headerRegular9, Brushes.Black, left + col3Width + (col5Width + col4Width - e.Graphics.MeasureString(key1, headerRegular9).Width) / 2, nowY + (row3Height - 3.5 * headerRegular9.Height) / 2)
        e.Graphics.DrawString(key2, headerRegular9, Brushes.Black, left + col3Width + (col5Width + col4Width - e.Graphics.MeasureString(key2, headerRegular9).Width) / 2, nowY + 2.5 * headerRegular9.Height + (row3Height - 3.5 * headerRegular9.Height) / 2)
        ' VB's And evaluates both sides, so Integer.Parse(nendo) runs even when clsMyIni.Nengo is
        ' not 5. When Nengo is 5 and nendo is 1 the labels read 30; in every other case
        ' getNendo1Before is used, which turns "5" into "4" and "1" into "0".
        If clsMyIni.Nengo = 5 And Integer.Parse(nendo) = 1 Then
            key3 = "1.30年9月以前　　　2.30年10月以降   "
        Else
            key3 = "1." & key3 & "年9月以前　　　2." & key3 & "年10月以降   "
        End If
        ' This option string is left-aligned 15.7 past cell 1 instead of being centred;
        ' setArcHiHokenshaJiki starts its ellipse 9.8 past the same cell and moves option 2 right
        ' by 108.3, so those numbers depend on this string's spacing.
        e.Graphics.DrawString(key3, headerRegular8, Brushes.Black, left + col3Width + col5Width + col4Width + adjust1, nowY + (row3Height - headerRegular8.Height) / 2)
        e.Graphics.DrawString(key4, headerRegular9, Brushes.Black, left + col3Width + col5Width + 9 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key4, headerRegular9).Width) / 2, nowY + (row3Height - 3.5 * headerRegular9.Height) / 2)
        e.Graphics.DrawString(key5, headerRegular9, Brushes.Black, left + col3Width + col5Width + 9 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key5, headerRegular9).Width) / 2, nowY + 2.5 * headerRegular9.Height + (row3Height - 3.5 * headerRegular9.Height) / 2)
        ' Each unit mark sits 2 units below the band top in the last cell of its amount span: cell
        ' 14 for the 11–15 span and cell 21 for the 17–22 span.
        e.Graphics.DrawString(key8, headerRegular7, Brushes.Black, left + col3Width + col5Width + 14 * col4Width + (col4Width - e.Graphics.MeasureString(key8, headerRegular7).Width) / 2, nowY + adjust2)
        e.Graphics.DrawString(key6, headerRegular9, Brushes.Black, left + col3Width + col5Width + 15 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key6, headerRegular9).Width) / 2, nowY + (row3Height - 3.5 * headerRegular9.Height) / 2)
        e.Graphics.DrawString(key7, headerRegular9, Brushes.Black, left + col3Width + col5Width + 15 * col4Width + (2 * col4Width - e.Graphics.MeasureString(key7, headerRegular9).Width) / 2, nowY + 2.5 * headerRegular9.Height + (row3Height - 3.5 * headerRegular9.Height) / 2)
        e.Graphics.DrawString(key8, headerRegular7, Brushes.Black, left + col3Width + col5Width + 21 * col4Width + (col4Width - e.Graphics.MeasureString(key8, headerRegular7).Width) / 2, nowY + adjust2)


    End Sub
    ''' <summary>
    ''' Fifth band labels, centred on row2Height: key1 spans the first field column plus two cells,
    ''' its options fill cells 2–10, key3 fills 10–15, and key4 starts 15.7 past cell 15.
    ''' </summary>
    Private Sub setKoumokuRow5(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nowY As Single = hihokenshaStartY + row1Height + 3 * row3Height
        Dim key1 As String = "介護保険"
        Dim key2 As String = "1. 該当　　　　2. 適用除外 (   )"
        Dim key3 As String = "基準収入額適用申請"
        Dim key4 As String = "1. 該当　　　　　2. 不該当"
        Dim adjust1 As Single = 15.7


        e.Graphics.DrawString(key1, headerRegular9, Brushes.Black, left + col3Width + (col5Width + 2 * col4Width - e.Graphics.MeasureString(key1, headerRegular9).Width) / 2, nowY + (row2Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key2, headerRegular8, Brushes.Black, left + col3Width + col5Width + 2 * col4Width + (8 * col4Width - e.Graphics.MeasureString(key2, headerRegular8).Width) / 2, nowY + (row2Height - headerRegular8.Height) / 2)
        e.Graphics.DrawString(key3, headerRegular9, Brushes.Black, left + col3Width + col5Width + 10 * col4Width + (5 * col4Width - e.Graphics.MeasureString(key3, headerRegular9).Width) / 2, nowY + (row2Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key4, headerRegular8, Brushes.Black, left + col3Width + col5Width + 15 * col4Width + adjust1, nowY + (row2Height - headerRegular8.Height) / 2)
    End Sub
    ''' <summary>
    ''' The sixth and seventh bands share one option string, and the seventh appends two more
    ''' options to it; the 63.5 pitch in setArcHiHokenshaKanyusha and setArcHiHokenshaDattaisha
    ''' follows this text, including its spacer.
    ''' </summary>
    Private Sub setKoumokuRow6and7(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nowY As Single = hihokenshaStartY + row1Height + 3 * row3Height + row2Height
        Dim nowY2 As Single = hihokenshaStartY + 2 * row1Height + 3 * row3Height + row2Height
        Dim key1 As String = "加入者"
        Dim key2 As String = "脱退者"
        ' Two full-width spaces separate the options; changing this spacer moves every option
        ' after the first and breaks the fixed ellipse pitch used for these two bands.
        Dim adjust As String = "　　"
        Dim key3 As String = "1.協会" & adjust & "2.組合" & adjust & "3.共済" & adjust & "4.国保" & adjust & "5.その他" & adjust & "6.不詳"
        Dim key4 As String = adjust & "7.死亡" & adjust & "8.後期高齢者"
        Dim adjust1 As Single = 15.7


        e.Graphics.DrawString(key1, headerRegular8, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key1, headerRegular8).Width) / 2, nowY + (row1Height - headerRegular8.Height) / 2)
        e.Graphics.DrawString(key3, headerRegular9, Brushes.Black, left + col3Width + col5Width + adjust1, nowY + (row1Height - headerRegular9.Height) / 2)

        e.Graphics.DrawString(key2, headerRegular8, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key2, headerRegular8).Width) / 2, nowY2 + (row1Height - headerRegular8.Height) / 2)
        e.Graphics.DrawString(key3 & key4, headerRegular9, Brushes.Black, left + col3Width + col5Width + adjust1, nowY2 + (row1Height - headerRegular9.Height) / 2)
    End Sub
    ''' <summary>
    ''' Dependent header labels, each centred in the spans that row8 defines: key1 in the first
    ''' field column, then cells 0–9, 9–14, 14–19 and 19–22.
    ''' </summary>
    Private Sub setKoumokuRow8(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nowY As Single = hihuyoushaStartY
        Dim key1 As String = "性 別"
        Dim key2 As String = "生　　年　　月"
        Dim key3 As String = "続　　柄"
        Dim key4 As String = "扶養開始時期"
        Dim key5 As String = "介護保険"

        e.Graphics.DrawString(key1, headerRegular9, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key1, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key2, headerRegular9, Brushes.Black, left + col3Width + col5Width + (9 * col4Width - e.Graphics.MeasureString(key2, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key3, headerRegular9, Brushes.Black, left + col3Width + col5Width + 9 * col4Width + (5 * col4Width - e.Graphics.MeasureString(key3, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key4, headerRegular9, Brushes.Black, left + col3Width + col5Width + 14 * col4Width + (5 * col4Width - e.Graphics.MeasureString(key4, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(key5, headerRegular9, Brushes.Black, left + col3Width + col5Width + 19 * col4Width + (3 * col4Width - e.Graphics.MeasureString(key5, headerRegular9).Width) / 2, nowY + (row3Height - headerRegular9.Height) / 2)

    End Sub
    ''' <summary>
    ''' Draws the fixed text of the eight dependent rows: the row number and the option text of
    ''' every column. Each pass offsets y by i × row3Height from the first row top, so row i starts
    ''' at 554.2 + 49.2 × i.
    ''' </summary>
    Private Sub setKoumokuRow9to16(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal nendo As String)
        Dim key5 As String = "1.男"
        Dim key6 As String = "2.女"
        Dim key7 As String = "1.明"
        Dim key8 As String = "2.大"
        Dim key9 As String = "3.昭"
        Dim key10 As String = "4.平"
        Dim key10_2 As String = "5.令"
        Dim key11 As String = "年"
        Dim key12 As String = "月"
        Dim key13 As String = "1.配偶者"
        Dim key14 As String = "2.直系尊属"
        Dim key15 As String = "3.　子　"
        Dim key16 As String = "4.その他"
        Dim key17 As String
        Dim key17_2 As String
        Dim key18 As String = "1.該当"
        Dim key19 As String = "2.適用除外"
        Dim key20 As String = "(" & "     " & ")"
        Dim adjust1 As Single = 7.9
        Dim adjust2 As Single = 15.7


        ' The first dependent row starts one row3Height below the header: 505.0 + 49.2 = 554.2.
        Dim nowY As Single = hihuyoushaStartY + row3Height
        Dim i As Integer

        For i = 0 To 7
            e.Graphics.DrawString((i + 1).ToString, headerRegular9, Brushes.Black, left + col1Width + (col2Width - e.Graphics.MeasureString((i + 1).ToString, headerRegular9).Width) / 2, nowY + i * row3Height + (row3Height - headerRegular9.Height) / 2)
            e.Graphics.DrawString(key5, headerRegular8, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key5, headerRegular8).Width) / 2, nowY + i * row3Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key6, headerRegular8, Brushes.Black, left + col3Width + (col5Width - e.Graphics.MeasureString(key6, headerRegular8).Width) / 2, nowY + i * row3Height + 2.5 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)

            ' Era options sit in two columns, each 1.5 cells wide: three in the left column at 0,
            ' 1.5 and 3 heights and two in the right column at 0 and 1.5, inside a 4-height block.
            ' setArcHiHuyoushaGengou copies this grid, with a column offset of 1.5 × col4Width.
            e.Graphics.DrawString(key7, headerRegular8, Brushes.Black, left + col3Width + col5Width + (1.5 * col4Width - e.Graphics.MeasureString(key7, headerRegular8).Width) / 2, nowY + i * row3Height + (row3Height - 4 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key8, headerRegular8, Brushes.Black, left + col3Width + col5Width + (1.5 * col4Width - e.Graphics.MeasureString(key8, headerRegular8).Width) / 2, nowY + i * row3Height + 1.5 * headerRegular8.Height + (row3Height - 4 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key9, headerRegular8, Brushes.Black, left + col3Width + col5Width + (1.5 * col4Width - e.Graphics.MeasureString(key9, headerRegular8).Width) / 2, nowY + i * row3Height + 3.0 * headerRegular8.Height + (row3Height - 4 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key10, headerRegular8, Brushes.Black, left + col3Width + col5Width + 1.5 * col4Width + (1.5 * col4Width - e.Graphics.MeasureString(key10, headerRegular8).Width) / 2, nowY + i * row3Height + (row3Height - 4 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key10_2, headerRegular8, Brushes.Black, left + col3Width + col5Width + 1.5 * col4Width + (1.5 * col4Width - e.Graphics.MeasureString(key10_2, headerRegular8).Width) / 2, nowY + i * row3Height + 1.5 * headerRegular8.Height + (row3Height - 4 * headerRegular8.Height) / 2)


            e.Graphics.DrawString(key11, headerRegular9, Brushes.Black, left + col3Width + col5Width + 5 * col4Width + (col4Width - e.Graphics.MeasureString(key11, headerRegular9).Width) / 2, nowY + i * row3Height + (row3Height - headerRegular9.Height) / 2)
            e.Graphics.DrawString(key12, headerRegular9, Brushes.Black, left + col3Width + col5Width + 8 * col4Width + (col4Width - e.Graphics.MeasureString(key12, headerRegular9).Width) / 2, nowY + i * row3Height + (row3Height - headerRegular9.Height) / 2)

            ' Four options form a 2 × 2 grid: key13 and key15 in a left column 7.9 past cell 9,
            ' key14 and key16 in a right column starting 7.9 before cell 12, with rows 2.5 heights
            ' apart. setArcHiHuyoushaZokugara uses this grid, putting codes 1 and 3 on the left
            ' and 2 and 4 on the right.
            e.Graphics.DrawString(key13, headerRegular8, Brushes.Black, left + col3Width + col5Width + 9 * col4Width + adjust1, nowY + i * row3Height + (row3Height - 3.5 * headerRegular8.Height) / 2)

            e.Graphics.DrawString(key15, headerRegular8, Brushes.Black, left + col3Width + col5Width + 9 * col4Width + adjust1, nowY + i * row3Height + 2.5 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key14, headerRegular8, Brushes.Black, left + col3Width + col5Width + 12 * col4Width - adjust1, nowY + i * row3Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key16, headerRegular8, Brushes.Black, left + col3Width + col5Width + 12 * col4Width - adjust1, nowY + i * row3Height + 2.5 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)

            ' The same year rule as setKoumokuRow4, worked out again for each of the eight rows;
            ' nendo must parse as an integer on each pass.
            If clsMyIni.Nengo = 5 And Integer.Parse(nendo) = 1 Then
                key17 = "1.30年９月以前"
                key17_2 = "2.30年10月以降"
            Else
                key17 = "1." & getNendo1Before(nendo) & "年９月以前"
                key17_2 = "2." & getNendo1Before(nendo) & "年10月以降"
            End If
            ' Both period options are centred in cells 14–19, 2.5 heights apart, in a 3.5-height
            ' block, the same factors setArcHiHuyoushaHuyoukaishiJiki uses.
            e.Graphics.DrawString(key17, headerRegular8, Brushes.Black, left + col3Width + col5Width + 14 * col4Width + (5 * col4Width - e.Graphics.MeasureString(key17, headerRegular8).Width) / 2, nowY + i * row3Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key17_2, headerRegular8, Brushes.Black, left + col3Width + col5Width + 14 * col4Width + (5 * col4Width - e.Graphics.MeasureString(key17_2, headerRegular8).Width) / 2, nowY + i * row3Height + 2.5 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)

            e.Graphics.DrawString(key18, headerRegular8, Brushes.Black, left + col3Width + col5Width + 19 * col4Width + adjust2, nowY + i * row3Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key19, headerRegular8, Brushes.Black, left + col3Width + col5Width + 19 * col4Width + adjust2, nowY + i * row3Height + 1.5 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
            e.Graphics.DrawString(key20, headerRegular8, Brushes.Black, left + col3Width + col5Width + 19 * col4Width + adjust1 + adjust2, nowY + i * row3Height + 3.0 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
        Next

    End Sub
    ''' <summary>
    ''' Writes the insured person's own values into the grid and the footer table; i is a running
    ''' band top that starts at the second band and moves down one row3Height per band.
    ''' </summary>
    Private Sub setKoumokuValues(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tyousahyou As Tyousahyou)
        Dim i As Single = hihokenshaStartY + row1Height
        ' Text values are drawn as given and centred in their span by measuring them, so longer
        ' text overflows evenly to both sides.
        e.Graphics.DrawString(_tyousahyou.JigyoushoTodoufukenBangou, headerRegular9, Brushes.Black, left + col3Width + col5Width + (2 * col4Width - e.Graphics.MeasureString(_tyousahyou.JigyoushoTodoufukenBangou, headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(_tyousahyou.JigyoushoGyoutaiBangou, headerRegular9, Brushes.Black, left + col3Width + col5Width + 4 * col4Width + (2 * col4Width - e.Graphics.MeasureString(_tyousahyou.JigyoushoGyoutaiBangou, headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)

        ' A numeric field is skipped when it is Nothing or empty; otherwise it is parsed and
        ' formatted with thousands separators, so 1234 prints as 1,234. A non-numeric value makes
        ' Integer.Parse throw, and the rest of the page is not drawn.
        If Not (_tyousahyou.JigyoushoHiHokenshaSuu Is Nothing Or _tyousahyou.JigyoushoHiHokenshaSuu = "") Then
            e.Graphics.DrawString(Format(Integer.Parse(_tyousahyou.JigyoushoHiHokenshaSuu), "#,##0"), headerRegular9, Brushes.Black, left + col3Width + col5Width + 8 * col4Width + (6 * col4Width - e.Graphics.MeasureString(Format(Integer.Parse(_tyousahyou.JigyoushoHiHokenshaSuu), "#,##0"), headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)
        End If
        i += row3Height
        ' Birth year goes in cells 7–9 and birth month in cells 10–12, between the era options and
        ' the 年 and 月 marks.
        e.Graphics.DrawString(_tyousahyou.HiHokenshaSeinengetuNen, headerRegular9, Brushes.Black, left + col3Width + col5Width + 7 * col4Width + (2 * col4Width - e.Graphics.MeasureString(_tyousahyou.HiHokenshaSeinengetuNen, headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(_tyousahyou.HiHokenshaSeinengetuTuki, headerRegular9, Brushes.Black, left + col3Width + col5Width + 10 * col4Width + (2 * col4Width - e.Graphics.MeasureString(_tyousahyou.HiHokenshaSeinengetuTuki, headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)
        i += row3Height
        If Not (_tyousahyou.HiHokenshaHyoujunHoushuGetugaku Is Nothing Or _tyousahyou.HiHokenshaHyoujunHoushuGetugaku = "") Then
            ' The monthly amount is centred in cells 11–15 and the bonus amount in cells 17–22;
            ' both spans include their unit cell.
            e.Graphics.DrawString(Format(Integer.Parse(_tyousahyou.HiHokenshaHyoujunHoushuGetugaku), "#,##0"), headerRegular9, Brushes.Black, left + col3Width + col5Width + 11 * col4Width + (4 * col4Width - e.Graphics.MeasureString(Format(Integer.Parse(_tyousahyou.HiHokenshaHyoujunHoushuGetugaku), "#,##0"), headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)
        End If
        If Not (_tyousahyou.HiHokenshaHyoujunShouyogaku Is Nothing Or _tyousahyou.HiHokenshaHyoujunShouyogaku = "") Then
            e.Graphics.DrawString(Format(Integer.Parse(_tyousahyou.HiHokenshaHyoujunShouyogaku), "#,##0"), headerRegular9, Brushes.Black, left + col3Width + col5Width + 17 * col4Width + (5 * col4Width - e.Graphics.MeasureString(Format(Integer.Parse(_tyousahyou.HiHokenshaHyoujunShouyogaku), "#,##0"), headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)
        End If
        i += row3Height
        ' i now points at the row2Height band; the code is centred on a 1.4-cell span starting at
        ' cell 8, inside the option text of that band.
        e.Graphics.DrawString(_tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode, headerRegular8, Brushes.Black, left + col3Width + col5Width + 8 * col4Width + (1.4 * col4Width - e.Graphics.MeasureString(_tyousahyou.HiHokenshaTekiyouJogaiSentakujiCode, headerRegular8).Width) / 2, i + (row2Height - headerRegular8.Height) / 2)

        ' The footer values start again from footerStartY: HiHokenshaKigou is centred in cells 1–5
        ' and HiHokenshaBangou in cells 6–12, between the footer verticals.
        i = footerStartY
        e.Graphics.DrawString(_tyousahyou.HiHokenshaKigou, headerRegular9, Brushes.Black, left + col3Width + col5Width + col4Width + (4 * col4Width - e.Graphics.MeasureString(_tyousahyou.HiHokenshaKigou, headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(_tyousahyou.HiHokenshaBangou, headerRegular9, Brushes.Black, left + col3Width + col5Width + 6 * col4Width + (6 * col4Width - e.Graphics.MeasureString(_tyousahyou.HiHokenshaBangou, headerRegular9).Width) / 2, i + (row3Height - headerRegular9.Height) / 2)

    End Sub
    ''' <summary>
    ''' Writes four characters down the merged label column, from the third band to the end of the
    ''' insured-person block (2 × 24 + 33.5 + 2 × 49.2 = 179.9 tall). The characters step 2.5
    ''' headerRegular7 heights apart in an 8.5-height block centred in that span.
    ''' </summary>
    Private Sub setVerticalHiHokensha(ByRef e As Printing.PrintPageEventArgs)
        Dim nowY As Single = hihokenshaStartY + row1Height + row3Height
        Dim vHeight As Single = 2 * row1Height + row2Height + 2 * row3Height
        Dim key As String() = {"被", "保", "険", "者"}
        For i As Integer = 0 To key.Length - 1
            e.Graphics.DrawString(key(i), headerRegular9, Brushes.Black, left + (col3Width - e.Graphics.MeasureString(key(i), headerRegular9).Width) / 2, nowY + 2.5 * i * headerRegular7.Height + (vHeight - 8.5 * headerRegular7.Height) / 2)

        Next

    End Sub
    ''' <summary>
    ''' The same kind of vertical text in col1Width, spread over the nine row3Height bands of the
    ''' dependent area (442.8 tall), stepping 6.5 headerRegular7 heights per character in a
    ''' 20.5-height block.
    ''' </summary>
    Private Sub setVerticalHiHuyousha(ByRef e As Printing.PrintPageEventArgs)
        Dim nowY As Single = hihuyoushaStartY
        Dim vHeight As Single = 9 * row3Height

        Dim key As String() = {"被", "扶", "養", "者"}
        For i As Integer = 0 To key.Length - 1
            e.Graphics.DrawString(key(i), headerRegular9, Brushes.Black, left + (col1Width - e.Graphics.MeasureString(key(i), headerRegular9).Width) / 2, nowY + 6.5 * i * headerRegular7.Height + (vHeight - 20.5 * headerRegular7.Height) / 2)

        Next

    End Sub
    ''' <summary>
    ''' Footer table labels: key1 is centred across col2Width + col5Width starting at col1Width, and
    ''' key2 and key3 each fill one cell, at cell 0 and cell 5, matching the footer verticals.
    ''' </summary>
    Private Sub setFooter(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        Dim nowY As Single = footerStartY
        Dim key1 As String = "被保険者証"
        Dim key2 As String = "記号"
        Dim key3 As String = "番号"
        e.Graphics.DrawString(key1, headerRegular8, Brushes.Black, left + col1Width + (col2Width + col5Width - e.Graphics.MeasureString(key1, headerRegular8).Width) / 2, nowY + (row3Height - headerRegular8.Height) / 2)
        e.Graphics.DrawString(key2, headerRegular8, Brushes.Black, left + col3Width + col5Width + (col4Width - e.Graphics.MeasureString(key2, headerRegular8).Width) / 2, nowY + (row3Height - headerRegular8.Height) / 2)
        e.Graphics.DrawString(key3, headerRegular8, Brushes.Black, left + col3Width + col5Width + 5 * col4Width + (col4Width - e.Graphics.MeasureString(key3, headerRegular8).Width) / 2, nowY + (row3Height - headerRegular8.Height) / 2)
    End Sub
    ''' <summary>
    ''' Returns the integer one below nendo as text, so "5" gives "4" and "1" gives "0"; a
    ''' non-numeric nendo makes Integer.Parse throw.
    ''' </summary>
    Private Function getNendo1Before(ByVal nendo As String) As String
        Return (Integer.Parse(nendo) - 1).ToString
    End Function
#Region " Archs "
    ''' <summary>
    ''' Draws the bold ellipses for the insured person with one call per selectable item; each
    ''' helper takes the raw code and draws nothing for a code it does not list.
    ''' </summary>
    Private Sub setArcs(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tyousahyou As Tyousahyou)
        setArcHiHokenshaTekiyouKubun(e, _tyousahyou.TekiyouKubun)
        setArcHiHokenshaSeibetu(e, _tyousahyou.HiHokenshaSeibetu)
        setArcHiHokenshaGengou(e, _tyousahyou.HiHokenshaSeinengetuNengou)
        setArcHiHokenshaKubun(e, _tyousahyou.HiHokenshaKubun)
        setArcHiHokenshaJiki(e, _tyousahyou.HiHokenshaShikakuShutokuJiki)
        setArcHiHokenshaKaigo(e, _tyousahyou.HiHokenshaKaigoHoken)
        setArcHiHokenshaShinsei(e, _tyousahyou.HiHokenshaKijunShuunyugakuTekiyouSinsei)
        setArcHiHokenshaKanyusha(e, _tyousahyou.HiHokenshaKanyusha)
        setArcHiHokenshaDattaisha(e, _tyousahyou.HiHokenshaDattaisha)
        setArcHiHokenshaPartKubun(e, _tyousahyou.HiHokenshaPartKubun)
    End Sub
    ''' <summary>
    ''' Circles the chosen first-band option. The ellipse starts 6 past col3Width and moves right
    ''' 100.3 per option; code 3 gives 200.6 + 8 = 208.6, and code 4 adds the measured width of a
    ''' full-width digit plus 6 so that it follows the label string from setKoumokuRow1.
    ''' </summary>
    Private Sub setArcHiHokenshaTekiyouKubun(ByRef e As Printing.PrintPageEventArgs, ByVal kubun As String)
        Dim width As Single = 82.7
        Dim height As Single = 15.7
        Dim adjust As Single = 6
        Dim masterLeft As Single = left + col3Width + adjust
        ' The top is raised 0.15 font heights above the centred text line, and the ellipse is 15.7
        ' tall around that line.
        Dim masterTop As Single = hihokenshaStartY - 0.15 * headerRegular9.Height + (row1Height - headerRegular9.Height) / 2
        Dim adjustX As Single

        '左から数値をかんがえてみたよ
        Dim xPitchOneSide As Single = 100.3
        ' Codes are compared as exact strings, so "01" or " 1" matches no branch and the method
        ' returns without drawing.
        If kubun = "1" Then
            adjustX = 0
        ElseIf kubun = "2" Then
            adjustX = 1.0 * xPitchOneSide
        ElseIf kubun = "3" Then
            adjustX = 2.0 * xPitchOneSide + 8
        ElseIf kubun = "4" Then
            adjustX = 3.0 * xPitchOneSide + e.Graphics.MeasureString("１", headerRegular9).Width + 6
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX, masterTop, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles sex option 1 or 2. masterTop repeats the top of the label block from setKoumokuRow3,
    ''' raised 0.25 heights; option 2 is 2.5 headerRegular8 heights lower, the same gap as between
    ''' the labels.
    ''' </summary>
    Private Sub setArcHiHokenshaSeibetu(ByRef e As Printing.PrintPageEventArgs, ByVal seibetu As String)
        Dim width As Single = 51.2
        Dim height As Single = 15.7
        Dim masterLeft As Single = left + col3Width + col5Width + (2 * col4Width - width) / 2
        Dim masterTop As Single = hihokenshaStartY + row1Height + row3Height - 0.25 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If seibetu = "1" Then
            adjustY = 0
        ElseIf seibetu = "2" Then
            adjustY = 2.5 * headerRegular8.Height
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles one of the five stacked era options. The ellipse is 11.7 tall, smaller than the
    ''' others, and moves down 0.9 headerRegular8 heights per code, so code 3 is 1.8 heights below
    ''' code 1.
    ''' </summary>
    Private Sub setArcHiHokenshaGengou(ByRef e As Printing.PrintPageEventArgs, ByVal gengou As String)
        Dim width As Single = 51.2
        Dim height As Single = 11.7
        Dim masterLeft As Single = left + col3Width + col5Width + 5 * col4Width + (2 * col4Width - width) / 2
        Dim masterTop As Single = hihokenshaStartY + row1Height + row3Height - 0.3 * headerRegular8.Height + (row3Height - 4.0 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If gengou = "1" Then
            adjustY = 0
        ElseIf gengou = "2" Then
            adjustY = 0.9 * headerRegular8.Height
        ElseIf gengou = "3" Then
            adjustY = 1.8 * headerRegular8.Height
        ElseIf gengou = "4" Then
            adjustY = 2.7 * headerRegular8.Height
        ElseIf gengou = "5" Then
            adjustY = 3.6 * headerRegular8.Height
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles one of the three options that start at cell 15 in the third band, 1.5 headerRegular8
    ''' heights apart as the labels are.
    ''' </summary>
    Private Sub setArcHiHokenshaKubun(ByRef e As Printing.PrintPageEventArgs, ByVal kubun As String)
        Dim width As Single = 80.7
        Dim height As Single = 15.7
        ' Centred on the 3-cell span from cell 15: (84.3 - 80.7) / 2 = 1.8, so the ellipse starts
        ' 1.8 inside the span.
        Dim masterLeft As Single = left + col3Width + col5Width + 15 * col4Width + (3 * col4Width - width) / 2
        Dim masterTop As Single = hihokenshaStartY + row1Height + row3Height - 0.3 * headerRegular8.Height + (row3Height - 4.0 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If kubun = "1" Then
            adjustY = 0
        ElseIf kubun = "2" Then
            adjustY = 1.5 * headerRegular8.Height
        ElseIf kubun = "3" Then
            adjustY = 3.0 * headerRegular8.Height
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles one of the two options in cells 19–22 of the third band, which are 1.5
    ''' headerRegular8 heights apart.
    ''' </summary>
    Private Sub setArcHiHokenshaPartKubun(ByRef e As Printing.PrintPageEventArgs, ByVal part As String)
        Dim width As Single = 60
        Dim height As Single = 18
        ' Centred on a 2.5-cell span: (70.25 - 60) / 2 = 5.125 past cell 19.
        Dim masterLeft As Single = left + col3Width + col5Width + 19 * col4Width + (2.5 * col4Width - width) / 2
        Dim masterTop As Single = hihokenshaStartY + row1Height + row3Height - 0.3 * headerRegular8.Height + (row3Height - 2.5 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If part = "1" Then
            adjustY = 0
        ElseIf part = "2" Then
            adjustY = 1.5 * headerRegular8.Height
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' adjustX moves the ellipse right. Option 2 sits 108.3 to the right of option 1 on
    ''' the same line.
    ''' </summary>
    Private Sub setArcHiHokenshaJiki(ByRef e As Printing.PrintPageEventArgs, ByVal jiki As String)
        Dim width As Single = 90.6
        Dim height As Single = 19.7
        Dim adjust As Single = 9.8
        Dim masterLeft As Single = left + col3Width + col5Width + col4Width + adjust
        ' Uses the same vertical centring as the single-line option text in setKoumokuRow4, raised
        ' 0.3 heights, with a 19.7-tall ellipse.
        Dim masterTop As Single = hihokenshaStartY + row1Height + 2 * row3Height - 0.3 * headerRegular8.Height + (row3Height - headerRegular8.Height) / 2
        Dim adjustX As Single

        '左から数値をかんがえてみたよ
        If jiki = "1" Then
            adjustX = 0
        ElseIf jiki = "2" Then
            adjustX = 108.3
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX, masterTop, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' adjustX is a horizontal shift: option 2 is 92.6 to the right. Codes other than "1" and
    ''' "2" draw nothing.
    ''' </summary>
    Private Sub setArcHiHokenshaKaigo(ByRef e As Printing.PrintPageEventArgs, ByVal kaigohoken As String)
        Dim width As Single = 75.8
        Dim height As Single = 15.7
        Dim adjust As Single = 3.8
        Dim masterLeft As Single = left + col3Width + col5Width + 2 * col4Width + adjust
        ' Centred on row2Height in the fifth band and raised 0.25 heights; it starts 3.8 past cell
        ' 2, where the option text begins.
        Dim masterTop As Single = hihokenshaStartY + row1Height + 3 * row3Height - 0.25 * headerRegular8.Height + (row2Height - headerRegular8.Height) / 2
        Dim adjustX As Single

        '左から数値をかんがえてみたよ
        If kaigohoken = "1" Then
            adjustX = 0
        ElseIf kaigohoken = "2" Then
            adjustX = 92.6
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX, masterTop, width, height, startAngle, sweepAngle)
    End Sub
    ''' <summary>
    ''' adjustX is a horizontal shift: option 2 is 104.4 to the right of the first.
    ''' </summary>
    Private Sub setArcHiHokenshaShinsei(ByRef e As Printing.PrintPageEventArgs, ByVal sinsei As String)
        Dim width As Single = 78.7
        Dim height As Single = 15.7
        Dim adjust As Single = 0
        Dim masterLeft As Single = left + col3Width + col5Width + 15 * col4Width + adjust
        ' Same top as setArcHiHokenshaKaigo; only the left edge differs, at cell 15 with no inset.
        Dim masterTop As Single = hihokenshaStartY + row1Height + 3 * row3Height - 0.25 * headerRegular8.Height + (row2Height - headerRegular8.Height) / 2
        Dim adjustX As Single

        '左から数値をかんがえてみたよ
        If sinsei = "1" Then
            adjustX = 0
        ElseIf sinsei = "2" Then
            adjustX = 104.4
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX, masterTop, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Only codes "1" to "6" apply. Each step is 63.5 units to the right. "5" adds 6, and "6" adds
    ''' the width of a full-width "１", to follow the label text of setKoumokuRow6and7.
    ''' </summary>
    Private Sub setArcHiHokenshaKanyusha(ByRef e As Printing.PrintPageEventArgs, ByVal kanyusha As String)
        Dim width As Single = 66.9
        Dim height As Single = 21
        Dim adjust As Single = 7.1
        Dim masterLeft As Single = left + col3Width + col5Width + adjust
        ' Centred on the sixth band and raised 0.35 headerRegular9 heights; the ellipse starts 7.1
        ' past the first field column, where the option text begins.
        Dim masterTop As Single = hihokenshaStartY + row1Height + row2Height + 3 * row3Height - 0.35 * headerRegular9.Height + (row1Height - headerRegular9.Height) / 2
        Dim xPitchOneSide As Single = 63.5
        Dim adjustX As Single

        '左から数値をかんがえてみたよ
        If kanyusha = "1" Then
            adjustX = 0
        ElseIf kanyusha = "2" Then
            adjustX = 1.0 * xPitchOneSide
        ElseIf kanyusha = "3" Then
            adjustX = 2.0 * xPitchOneSide
        ElseIf kanyusha = "4" Then
            adjustX = 3.0 * xPitchOneSide
        ElseIf kanyusha = "5" Then
            adjustX = 4.0 * xPitchOneSide + 6
        ElseIf kanyusha = "6" Then
            adjustX = 5.0 * xPitchOneSide + e.Graphics.MeasureString("１", headerRegular9).Width
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX, masterTop, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles one of eight options in the seventh band. Codes 1 to 6 use the same pitch and
    ''' corrections as setArcHiHokenshaKanyusha, one row1Height lower. Code 7 adds another 63.5, and
    ''' code 8 adds 10 more and widens the ellipse to 86.6 for the longer last option; for example,
    ''' code 7 lands 381.0 plus a full-width digit's width past masterLeft.
    ''' </summary>
    Private Sub setArcHiHokenshaDattaisha(ByRef e As Printing.PrintPageEventArgs, ByVal dattaisha As String)
        Dim width As Single = 66.9
        Dim height As Single = 21
        Dim adjust As Single = 7.1
        Dim masterLeft As Single = left + col3Width + col5Width + adjust
        ' Raised 0.3 heights here against 0.35 in setArcHiHokenshaKanyusha, so the two bands'
        ' ellipses sit at slightly different heights relative to their text.
        Dim masterTop As Single = hihokenshaStartY + 2 * row1Height + row2Height + 3 * row3Height - 0.3 * headerRegular9.Height + (row1Height - headerRegular9.Height) / 2
        Dim xPitchOneSide As Single = 63.5
        Dim adjustX As Single

        '左から数値をかんがえてみたよ
        If dattaisha = "1" Then
            adjustX = 0
        ElseIf dattaisha = "2" Then
            adjustX = 1.0 * xPitchOneSide
        ElseIf dattaisha = "3" Then
            adjustX = 2.0 * xPitchOneSide
        ElseIf dattaisha = "4" Then
            adjustX = 3.0 * xPitchOneSide
        ElseIf dattaisha = "5" Then
            adjustX = 4.0 * xPitchOneSide + 6
        ElseIf dattaisha = "6" Then
            adjustX = 5.0 * xPitchOneSide + e.Graphics.MeasureString("１", headerRegular9).Width
        ElseIf dattaisha = "7" Then
            adjustX = 6.0 * xPitchOneSide + e.Graphics.MeasureString("１", headerRegular9).Width
        ElseIf dattaisha = "8" Then
            adjustX = 7.0 * xPitchOneSide + e.Graphics.MeasureString("１", headerRegular9).Width + 10
            width = 86.6
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX, masterTop, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Walks the eight dependent slots for this page and circles their options. The index i +
    ''' (pageNumber - 1) × 8 reads entries 0–7 on page 1 and 8–15 on page 2, so the list must hold
    ''' at least pageNumber × 8 entries or Item throws.
    ''' </summary>
    Private Sub setHiHuyoushaArcs(ByRef e As Printing.PrintPageEventArgs, ByVal _huyoushaList As ArrayList, ByVal pageNumber As Integer)
        Dim rowsCount As Integer = 8

        Dim i As Integer
        Dim huyousha As TyousahyouHiHuyousha

        For i = 0 To rowsCount - 1
            huyousha = CType(_huyoushaList.Item(i + ((pageNumber - 1) * rowsCount)), TyousahyouHiHuyousha)
            ' A slot gets ellipses only when its sex code is "1" or "2"; any other sex code means
            ' none of its five ellipses are drawn, even if its other codes are set. Each slot read
            ' here must hold an object, because its member is read directly.
            If huyousha.HiHuyoushaSeibetu = "1" Or huyousha.HiHuyoushaSeibetu = "2" Then
                setHiHuyoushaArc(e, huyousha, i)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Writes the dependents' values for this page, using the same slot arithmetic as
    ''' setHiHuyoushaArcs; slots that isNullHiHuyousha reports as empty are left blank.
    ''' </summary>
    Private Sub setHiHuyoushaValues(ByRef e As Printing.PrintPageEventArgs, ByVal _huyoushaList As ArrayList, ByVal pageNumber As Integer)
        Dim rowsCount As Integer = 8

        Dim i As Integer
        Dim huyousha As TyousahyouHiHuyousha

        For i = 0 To rowsCount - 1
            huyousha = CType(_huyoushaList.Item(i + ((pageNumber - 1) * rowsCount)), TyousahyouHiHuyousha)
            If Not (isNullHiHuyousha(huyousha)) Then
                setHiHuyoushaValue(e, huyousha, i)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns True for Nothing or when all eight fields equal ""; VB string comparison treats a
    ''' Nothing field as equal to "", so such a field also counts as empty. A single non-empty field
    ''' is enough for the entry to be printed.
    ''' </summary>
    Private Function isNullHiHuyousha(ByVal _huyousha As TyousahyouHiHuyousha) As Boolean
        If _huyousha Is Nothing Then Return True
        If _huyousha.HiHuyoushaSeibetu = "" And _
            _huyousha.HiHuyoushaSeinengetuNengou = "" And _
            _huyousha.HiHuyoushaSeinengetuNen = "" And _
            _huyousha.HiHuyoushaSeinengetuTuki = "" And _
            _huyousha.HiHuyoushaZokugara = "" And _
            _huyousha.HiHuyoushaFuyouKaishiJiki = "" And _
            _huyousha.HiHuyoushaKaigoHoken = "" And _
            _huyousha.HiHuyoushaTekiyouJogaiSentakujiCode = "" Then
            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Writes the three text values of one dependent row. nowYStart is the row top, 554.2 + 49.2 ×
    ''' rowNum; for example, rowNum 3 gives 701.8.
    ''' </summary>
    Private Sub setHiHuyoushaValue(ByRef e As Printing.PrintPageEventArgs, ByVal _huyusha As TyousahyouHiHuyousha, ByVal rowNum As Integer)
        'nowYStartは 被扶養者の行　の上揃えの原点を示す
        Dim nowYStart As Single = hihuyoushaStartY + row3Height + rowNum * row3Height
        Dim adjust As Single = 4.5

        e.Graphics.DrawString(_huyusha.HiHuyoushaSeinengetuNen, headerRegular9, Brushes.Black, left + col3Width + col5Width + 3 * col4Width + (2 * col4Width - e.Graphics.MeasureString(_huyusha.HiHuyoushaSeinengetuNen, headerRegular9).Width) / 2, nowYStart + (row3Height - headerRegular9.Height) / 2)
        e.Graphics.DrawString(_huyusha.HiHuyoushaSeinengetuTuki, headerRegular9, Brushes.Black, left + col3Width + col5Width + 6 * col4Width + (2 * col4Width - e.Graphics.MeasureString(_huyusha.HiHuyoushaSeinengetuTuki, headerRegular9).Width) / 2, nowYStart + (row3Height - headerRegular9.Height) / 2)
        ' The code goes inside the parentheses on the third line of the last column, using the
        ' same 3.0 and 3.5 height factors as that label in setKoumokuRow9to16, plus a 4.5 inset.
        e.Graphics.DrawString(_huyusha.HiHuyoushaTekiyouJogaiSentakujiCode, headerRegular8, Brushes.Black, left + col3Width + col5Width + 19 * col4Width + adjust + (3 * col4Width - e.Graphics.MeasureString(_huyusha.HiHuyoushaTekiyouJogaiSentakujiCode, headerRegular9).Width) / 2, nowYStart + 3.0 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2)
    End Sub
    ''' <summary>
    ''' Circles the five option groups of one dependent row; every helper gets the same row top and
    ''' draws nothing for a code it does not list.
    ''' </summary>
    Private Sub setHiHuyoushaArc(ByRef e As Printing.PrintPageEventArgs, ByVal _huyusha As TyousahyouHiHuyousha, ByVal rowNum As Integer)
        'nowYStartは 被扶養者の行　の上揃えの原点を示す
        Dim nowYStart As Single = hihuyoushaStartY + row3Height + rowNum * row3Height

        setArcHiHuyoushaSeibetu(e, _huyusha.HiHuyoushaSeibetu, nowYStart)
        setArcHiHuyoushaGengou(e, _huyusha.HiHuyoushaSeinengetuNengou, nowYStart)
        setArcHiHuyoushaZokugara(e, _huyusha.HiHuyoushaZokugara, nowYStart)
        setArcHiHuyoushaHuyoukaishiJiki(e, _huyusha.HiHuyoushaFuyouKaishiJiki, nowYStart)
        setArcHiHuyoushaKaigo(e, _huyusha.HiHuyoushaKaigoHoken, nowYStart)

    End Sub
    ''' <summary>
    ''' Same vertical placement as the insured person's sex ellipse, but narrower (29.5) and centred
    ''' in col5Width alone.
    ''' </summary>
    Private Sub setArcHiHuyoushaSeibetu(ByRef e As Printing.PrintPageEventArgs, ByVal seibetu As String, ByVal nowYStart As Single)
        Dim width As Single = 29.5
        Dim height As Single = 15.7
        Dim masterLeft As Single = left + col3Width + (col5Width - width) / 2
        Dim masterTop As Single = nowYStart - 0.25 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If seibetu = "1" Then
            adjustY = 0
        ElseIf seibetu = "2" Then
            adjustY = 2.5 * headerRegular8.Height
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles one era option in the two-column grid: codes 1–3 go down the left column at 0, 1.6
    ''' and 3.3 headerRegular7 heights, and codes 4 and 5 go in the right column, 1.5 cells (42.15)
    ''' over, at 0 and 1.6 heights.
    ''' </summary>
    Private Sub setArcHiHuyoushaGengou(ByRef e As Printing.PrintPageEventArgs, ByVal gengou As String, ByVal nowYStart As Single)
        Dim width As Single = 29.5
        Dim height As Single = 15.7
        Dim adjustX As Single = 5
        Dim adjustX2 As Single
        Dim masterLeft As Single = left + col3Width + col5Width + adjustX
        Dim masterTop As Single = nowYStart - 0.45 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If gengou = "1" Then
            adjustY = 0
            adjustX2 = 0
        ElseIf gengou = "2" Then
            adjustY = 1.6 * headerRegular7.Height
            adjustX2 = 0
        ElseIf gengou = "3" Then
            adjustY = 3.3 * headerRegular7.Height
            adjustX2 = 0
        ElseIf gengou = "4" Then
            adjustY = 0
            adjustX2 = 1.5 * col4Width
        ElseIf gengou = "5" Then
            adjustY = 1.6 * headerRegular7.Height
            adjustX2 = 1.5 * col4Width
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX2, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles one of four options laid out 2 × 2: codes 1 and 3 in the left column, 2 and 4
    ''' shifted right by 2.5 × 28.1 - 2 = 68.25, with 3 and 4 placed 2.5 headerRegular8 heights
    ''' lower.
    ''' </summary>
    Private Sub setArcHiHuyoushaZokugara(ByRef e As Printing.PrintPageEventArgs, ByVal zokugara As String, ByVal nowYStart As Single)
        Dim width As Single = 66.9
        Dim height As Single = 15.7
        Dim adjustX As Single = 5
        Dim adjustX2 As Single
        Dim masterLeft As Single = left + col3Width + col5Width + 9 * col4Width + adjustX
        Dim masterTop As Single = nowYStart - 0.25 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If zokugara = "1" Then
            adjustY = 0
            adjustX2 = 0
        ElseIf zokugara = "2" Then
            adjustY = 0
            adjustX2 = 2.5 * col4Width - 2
        ElseIf zokugara = "3" Then
            adjustY = 2.5 * headerRegular8.Height
            adjustX2 = 0
        ElseIf zokugara = "4" Then
            adjustY = 2.5 * headerRegular8.Height
            adjustX2 = 2.5 * col4Width - 2
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft + adjustX2, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles option 1 or 2 in the column at cells 14–19, centred on it: (140.5 - 98.4) / 2 =
    ''' 21.05 in from cell 14, with option 2 placed 2.5 heights lower.
    ''' </summary>
    Private Sub setArcHiHuyoushaHuyoukaishiJiki(ByRef e As Printing.PrintPageEventArgs, ByVal jiki As String, ByVal nowYStart As Single)
        Dim width As Single = 98.4
        Dim height As Single = 15.7
        Dim masterLeft As Single = left + col3Width + col5Width + 14 * col4Width + (5 * col4Width - width) / 2
        Dim masterTop As Single = nowYStart - 0.25 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If jiki = "1" Then
            adjustY = 0
        ElseIf jiki = "2" Then
            adjustY = 2.5 * headerRegular8.Height
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
    ''' <summary>
    ''' Circles option 1 or 2 in cells 19–22, 1.5 headerRegular8 heights apart as the labels are;
    ''' codes other than "1" and "2" draw nothing.
    ''' </summary>
    Private Sub setArcHiHuyoushaKaigo(ByRef e As Printing.PrintPageEventArgs, ByVal kaigo As String, ByVal nowYStart As Single)
        Dim width As Single = 78.7
        Dim height As Single = 15.7
        Dim masterLeft As Single = left + col3Width + col5Width + 19 * col4Width + (3 * col4Width - width) / 2
        Dim masterTop As Single = nowYStart - 0.25 * headerRegular8.Height + (row3Height - 3.5 * headerRegular8.Height) / 2
        Dim adjustY As Single

        '左から数値をかんがえてみたよ
        If kaigo = "1" Then
            adjustY = 0
        ElseIf kaigo = "2" Then
            adjustY = 1.5 * headerRegular8.Height
        Else
            Exit Sub
        End If

        e.Graphics.DrawArc(penBold, masterLeft, masterTop + adjustY, width, height, startAngle, sweepAngle)

    End Sub
#End Region
    Private Sub setFooter(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal pageNumver As Integer, ByVal totalPageCount As Integer)
        Dim key4_3 As String = "注） １. 数字を選択する箇所については、該当数字及び文字を○で囲むこと。"
        Dim key5_2 As String = "　 　２. 数字を記入する箇所については、算用数字で右詰めに記入すること。"
        ' The notes start at col1Width and sit komentStartYDefFromFooter (70.9) above the counter
        ' line; the second note line is 1.2 font heights below the first.
        e.Graphics.DrawString(key4_3, headerRegular9, Brushes.Black, left + col1Width, bottom - listRegular.Height - komentStartYDefFromFooter)
        e.Graphics.DrawString(key5_2, headerRegular9, Brushes.Black, left + col1Width, bottom - listRegular.Height - komentStartYDefFromFooter + 1.2 * headerRegular9.Height)

        Dim message As String = pageNumver & "　／　" & totalPageCount
        e.Graphics.DrawString(message, pageRegular, Brushes.Black, left + (width - e.Graphics.MeasureString(message, listRegular).Width) / 2, bottom - listRegular.Height)
    End Sub
End Class
