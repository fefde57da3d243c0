' Draws one printed page of a two-column list of survey form entries, with a centred two-line
' title, an identification box at the top right and a page counter at the bottom. create reads the
' header record, the entry list (an ArrayList of string arrays), the page number and the total
' page count from the hashtable. It then draws, in order, the title, the header box, the empty
' grids of both columns, that page's entries and the footer. A page holds 100 entries, 50 per
' column. Each entry is numbered by its position in the whole list, so numbering carries on across
' pages.
Option Explicit On

Imports System.Drawing.Printing

''' <summary>
''' Implements ReportCreater so a print loop can call create once per page. Pens, fonts and page
''' edges such as left, right, center, top, bottom and width are used through Me but are not
''' declared in this class.
''' </summary>
Public Class TyousahyouSakuseiItiranReport
    Inherits Report
    Implements ReportCreater

#Region " 定数 "
    Private headerCol1Width As Single = 90 '項目名称列の幅
    Private headerCol2Width As Single = 63 '内容列の幅
    ''' <summary>
    ''' Top edge of the header box; setHeader splits its 64.7 height into three equal rows.
    ''' </summary>
    Private headerStartY As Single = 116.2 'ヘッダー領域の開始位置
    ''' <summary>
    ''' Top edge shared by both list grids; entry rows begin listHederHeight below it.
    ''' </summary>
    Private listStartY As Single = 207 'リストの開始位置

    ''' <summary>
    ''' Left edge of the right-hand grid, while the left grid starts at the page's left edge; each
    ''' grid is 301.2 wide.
    ''' </summary>
    Private listStartXright As Single = 425.8

    ''' <summary>
    ''' setTyousahyouValues switches to the right column at half this value. Because / yields a
    ''' Double, keep it even so the half can equal the integer counter.
    ''' </summary>
    Private maxRowsPer1Page As Integer = 100 '一覧の1ページあたりの最大行数

    ''' <summary>
    ''' The four list column widths sum to 301.2 (51.2 + 74.8 + 82.7 + 92.5), which equals listWidth
    ''' in setList, so the last column ends on the grid's right border.
    ''' </summary>
    Private listCol1Width As Single = 51.2 'リストの列1の幅
    Private listCol2Width As Single = 74.8 'リストの列2の幅
    Private listCol3Width As Single = 82.7 'リストの列3の幅
    Private listCol4Width As Single = 92.5 'リストの列4の幅
    ''' <summary>
    ''' Vertical step between entry rows, used for both the grid lines and the text positions, so
    ''' the two stay aligned.
    ''' </summary>
    Private listRowHeight As Single = 15.7 'リストの行の高さ
    Private listHederHeight As Single = 23.6 'リストのヘッダーの高さ
#End Region

#Region " メソッド "
    ''' <summary>
    ''' Expects the keys "Tenpuhyou", "Tyousahyou" (ArrayList of String arrays), "pageNumber"
    ''' (1-based) and "TotalPageCount". setPoints(e) runs first because every later step positions
    ''' itself from left, right, center, top, bottom and width.
    ''' </summary>
    Public Sub create(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _table As System.Collections.Hashtable) Implements ReportCreater.create
        Dim tenpuhyou As Tenpuhyou = CType(_table("Tenpuhyou"), Tenpuhyou)

        ' page points set
        setPoints(e)

        ' set Title
        setTitle(e, tenpuhyou)

        ' set header
        setHeader(e, tenpuhyou)

        ' Set Detail list
        setLists(e)

        ' Set Detail data
        setTyousahyouValues(e, CType(_table("Tyousahyou"), ArrayList), CType(_table("pageNumber"), Integer))

        ' Set Footer
        setFooter(e, CType(_table("pageNumber"), Integer), CType(_table("TotalPageCount"), Integer))

    End Sub

    '---------------------------------------------
    'タイトル文字列を返す1
    '---------------------------------------------
    Private Function getTitleSring1(ByVal _tenpuhyou As Tenpuhyou) As String
        ' Builds the first title line from the Tenpuhyou's era name and year, wrapped in
        ' full-width parentheses followed by 年度.
        getTitleSring1 = "健康保険被保険者実態調査 （ " & _tenpuhyou.TyousaNendoGengouWamei & _tenpuhyou.TyousaNendoNen & "年度 ）"
    End Function

    '---------------------------------------------
    'タイトル文字列を返す2
    '---------------------------------------------
    Private Function getTitleSring2() As String
        getTitleSring2 = "調査票作成一覧確認リスト"
    End Function


    '---------------------------------------------
    'タイトルを設定
    '---------------------------------------------
    Private Sub setTitle(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _tenpuhyou As Tenpuhyou)
        Dim startX As Single
        Dim strSize As New SizeF

        'タイトル1段目
        strSize = e.Graphics.MeasureString(getTitleSring1(_tenpuhyou), Me.titleFont17)
        ' Centres the text on the page: startX = center - width / 2, so a 200-wide title with
        ' center 300 starts at 200.
        startX = center - strSize.Width / 2
        e.Graphics.DrawString(getTitleSring1(_tenpuhyou), Me.titleFont17, Brushes.Black, startX, top)

        'タイトル2段目
        strSize = e.Graphics.MeasureString(getTitleSring2, Me.titleFont17)
        startX = center - strSize.Width / 2
        ' The second line sits 1.2 font heights below top, which leaves a gap under the first
        ' line.
        e.Graphics.DrawString(getTitleSring2, Me.titleFont17, Brushes.Black, startX, top + titleFont17.Height * 1.2)
    End Sub


    '---------------------------------------------
    'ヘッダーを設定
    '---------------------------------------------
    Private Sub setHeader(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal tenpuhyou As Tenpuhyou)
        ' Split into three rows of 64.7 / 3 ≈ 21.57 for the prefecture, association and branch.
        Dim headerHeight As Single = 64.7 'ヘッダー領域の高さ
        Dim rightWidth As Single = 425 '右半分の幅
        Dim i As Integer
        ' Right-aligns the box: it spans the last 425 units before the page's right edge.
        Dim startX As Single = Me.right - rightWidth
        Dim paddingX As Single = 5
        Dim paddingY As Single = 4
        Dim shibuMei As String
        Dim kumiaiMei As String

        ' Names longer than 20 characters are cut to their first 20 to fit the name column, which
        ' is 425 - 90 - 63 = 272 wide.
        Dim maxColumn As Integer = 20
        If tenpuhyou.KenkouHokenKumiaiMei.Length > maxColumn Then
            kumiaiMei = tenpuhyou.KenkouHokenKumiaiMei.Substring(0, maxColumn)
        Else
            kumiaiMei = tenpuhyou.KenkouHokenKumiaiMei
        End If

        If tenpuhyou.ShibuMei.Length > maxColumn Then
            shibuMei = tenpuhyou.ShibuMei.Substring(0, maxColumn)
        Else
            shibuMei = tenpuhyou.ShibuMei
        End If

        '罫線の描写
        For i = 0 To 3
            ' i = 0..3 gives four horizontal lines: the top, two row separators and the bottom.
            e.Graphics.DrawLine(Me.penBold, startX, Me.headerStartY + i * headerHeight / 3, Me.right, Me.headerStartY + i * headerHeight / 3)
        Next
        e.Graphics.DrawLine(Me.penBold, startX, Me.headerStartY, startX, headerStartY + headerHeight)
        e.Graphics.DrawLine(Me.penBold, startX + headerCol1Width, Me.headerStartY, startX + headerCol1Width, headerStartY + headerHeight)
        ' Only the line between the code and name columns uses the fine pen; the outer border and
        ' the label-column divider are bold.
        e.Graphics.DrawLine(Me.penFine, startX + headerCol1Width + headerCol2Width, Me.headerStartY, startX + headerCol1Width + headerCol2Width, headerStartY + headerHeight)
        e.Graphics.DrawLine(Me.penBold, startX + rightWidth, Me.headerStartY, startX + rightWidth, Me.headerStartY + headerHeight)

        'テキスト（区分）の描写
        e.Graphics.DrawString("都道府県", headerBold, Brushes.Black, startX + paddingX, Me.headerStartY + paddingY)
        e.Graphics.DrawString("健康保険組合", headerBold, Brushes.Black, startX + paddingX, Me.headerStartY + headerHeight / 3 + paddingY)
        e.Graphics.DrawString("支部", headerBold, Brushes.Black, startX + paddingX, headerStartY + 2 * headerHeight / 3 + paddingY)

        'テキスト（記号）の描写
        e.Graphics.DrawString(tenpuhyou.TodoufukenBangou, headerRegular9, Brushes.Black, startX + headerCol1Width + (headerCol2Width - e.Graphics.MeasureString(tenpuhyou.TodoufukenBangou, headerRegular9).Width) / 2, Me.headerStartY + paddingY)
        e.Graphics.DrawString(tenpuhyou.KumiaiCode, headerRegular9, Brushes.Black, startX + headerCol1Width + (headerCol2Width - e.Graphics.MeasureString(tenpuhyou.KumiaiCode, headerRegular9).Width) / 2, Me.headerStartY + headerHeight / 3 + paddingY)
        e.Graphics.DrawString(tenpuhyou.ShibuCode, headerRegular9, Brushes.Black, startX + headerCol1Width + (headerCol2Width - e.Graphics.MeasureString(tenpuhyou.ShibuCode, headerRegular9).Width) / 2, Me.headerStartY + 2 * headerHeight / 3 + paddingY)

        'テキスト（名称）の描写
        e.Graphics.DrawString(tenpuhyou.TodoufukenMei, headerRegular9, Brushes.Black, startX + headerCol1Width + headerCol2Width + paddingX, Me.headerStartY + paddingY)
        e.Graphics.DrawString(kumiaiMei, headerRegular9, Brushes.Black, startX + headerCol1Width + headerCol2Width + paddingX, Me.headerStartY + headerHeight / 3 + paddingY)
        e.Graphics.DrawString(shibuMei, headerRegular9, Brushes.Black, startX + headerCol1Width + headerCol2Width + paddingX, Me.headerStartY + 2 * headerHeight / 3 + paddingY)
    End Sub


    '---------------------------------------------
    '一覧を設定
    '---------------------------------------------
    Private Sub setLists(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
        ' Both grids are identical; only their x origin differs.
        setList(e, left, listStartY)
        setList(e, listStartXright, listStartY)

    End Sub

    Private Sub setList(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal startX As Single, ByVal startY As Single)
        ' Full grid height measured from startY, including the 23.6 heading band.
        Dim listRowsHeight As Single = 811 '一覧の行の高さ
        Dim listWidth As Single = 301.2 '1つのリストの幅
        Dim i As Integer
        ' 49 separators below the heading divide the body into 50 rows, one per entry in a column
        ' (half of maxRowsPer1Page).
        Dim rowCount As Integer = 49 '描画する行数
        Dim paddingX As Single = 7


        '罫線の描写
        e.Graphics.DrawLine(Me.penBold, startX, startY, startX + listWidth, startY)
        e.Graphics.DrawLine(Me.penBold, startX, startY + Me.listHederHeight, startX + listWidth, startY + Me.listHederHeight)
        e.Graphics.DrawLine(Me.penBold, startX, startY + listRowsHeight, startX + listWidth, startY + listRowsHeight)
        e.Graphics.DrawLine(Me.penBold, startX, startY, startX, startY + listRowsHeight)
        e.Graphics.DrawLine(Me.penBold, startX + listWidth, startY, startX + listWidth, startY + listRowsHeight)
        ' Heading dividers are bold and span only the heading band; lines further down draw the
        ' body dividers with the fine pen.
        e.Graphics.DrawLine(Me.penBold, startX + listCol1Width, startY, startX + listCol1Width, startY + listHederHeight)
        e.Graphics.DrawLine(Me.penBold, startX + listCol1Width + listCol2Width, startY, startX + listCol1Width + listCol2Width, startY + listHederHeight)
        e.Graphics.DrawLine(Me.penBold, startX + listCol1Width + listCol2Width + listCol3Width, startY, startX + listCol1Width + listCol2Width + listCol3Width, startY + listHederHeight)
        For i = 1 To rowCount
            e.Graphics.DrawLine(Me.penFine, startX, startY + Me.listHederHeight + i * Me.listRowHeight, startX + listWidth, startY + listHederHeight + i * Me.listRowHeight)
        Next
        e.Graphics.DrawLine(Me.penFine, startX + listCol1Width, startY + Me.listHederHeight, startX + listCol1Width, startY + listRowsHeight)
        e.Graphics.DrawLine(Me.penFine, startX + listCol1Width + listCol2Width, startY + Me.listHederHeight, startX + listCol1Width + listCol2Width, startY + listRowsHeight)
        e.Graphics.DrawLine(Me.penFine, startX + listCol1Width + listCol2Width + listCol3Width, startY + Me.listHederHeight, startX + listCol1Width + listCol2Width + listCol3Width, startY + listRowsHeight)

        '一覧の見出しの描写
        e.Graphics.DrawString("項番", Me.listBold, Brushes.Black, startX + (listCol1Width - e.Graphics.MeasureString("項番", Me.listBold).Width) / 2, startY + paddingX)
        e.Graphics.DrawString("記号", Me.listBold, Brushes.Black, startX + listCol1Width + (listCol2Width - e.Graphics.MeasureString("記号", Me.listBold).Width) / 2, startY + paddingX)
        e.Graphics.DrawString("番号", Me.listBold, Brushes.Black, startX + listCol1Width + listCol2Width + (listCol3Width - e.Graphics.MeasureString("番号", Me.listBold).Width) / 2, startY + paddingX)
        e.Graphics.DrawString("被保険者区分", Me.listBold, Brushes.Black, startX + listCol1Width + listCol2Width + listCol3Width + (listCol4Width - e.Graphics.MeasureString("被保険者区分", Me.listBold).Width) / 2, startY + paddingX)

    End Sub


    '---------------------------------------------
    'リスト内容をセット
    '---------------------------------------------
    Private Sub setTyousahyouValues(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal tyousahyou As ArrayList, ByVal pageNumber As Integer)
        Dim tyousahyouCount As Integer
        Dim startRowCount As Integer = 0
        Dim endRowCount As Integer

        ' First entry index for the page: page 2 gives (2 - 1) * 100 = 100, with endRowCount 200.
        tyousahyouCount = Me.maxRowsPer1Page * (pageNumber - 1)
        endRowCount = tyousahyouCount + Me.maxRowsPer1Page
        Dim startX As Single = Me.left

        ' Stops at the end of the list or the end of the page, so the last page may be partly
        ' filled and an empty list draws no rows.
        While tyousahyouCount < tyousahyou.Count And tyousahyouCount < endRowCount

            ' On page 2 this fires at index 200 - 50 = 150, moving output to the right grid and
            ' restarting the row counter at its top.
            If tyousahyouCount = endRowCount - Me.maxRowsPer1Page / 2 Then
                startX = Me.listStartXright
                startRowCount = 0
            End If

            ' Row y = listStartY + heading + row * 15.7; row 3 lands at 207 + 23.6 + 47.1 = 277.7.
            Call Me.setTyousahyouValue(e, CType(tyousahyou(tyousahyouCount), String()), tyousahyouCount, startX, Me.listStartY + Me.listHederHeight + startRowCount * Me.listRowHeight)

            tyousahyouCount = tyousahyouCount + 1
            startRowCount = startRowCount + 1
        End While
    End Sub

    ''' <summary>
    ''' value needs at least three elements: 0 is the symbol, 1 the number and 2 the insured-person
    ''' category. index is the 0-based position in the whole list and is printed as index + 1.
    ''' </summary>
    Private Sub setTyousahyouValue(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal value As String(), ByVal index As Integer, ByVal x As Single, ByVal y As Single)

        ' The symbol and number are right-aligned 8 units inside their column's right edge, x +
        ' colStart + (colWidth - 8 - textWidth). The category is left-aligned 8 units in.
        Dim padding As Single = 8
        Dim paddingY As Single = 2

        '項番
        e.Graphics.DrawString((index + 1).ToString, Me.listRegular, Brushes.Black, x + (listCol1Width - e.Graphics.MeasureString((index + 1).ToString, Me.listRegular).Width) / 2, y + paddingY)

        '記号
        e.Graphics.DrawString(value(0).ToString, Me.listRegular, Brushes.Black, x + listCol1Width + (listCol2Width - padding - e.Graphics.MeasureString(value(0).ToString, Me.listRegular).Width), y + paddingY)

        '番号
        e.Graphics.DrawString(value(1).ToString, Me.listRegular, Brushes.Black, x + listCol1Width + listCol2Width + (listCol3Width - padding - e.Graphics.MeasureString(value(1).ToString, Me.listRegular).Width), y + paddingY)

        '被保険者区分
        e.Graphics.DrawString(value(2).ToString, Me.listRegular, Brushes.Black, x + listCol1Width + listCol2Width + listCol3Width + padding, y + paddingY)

    End Sub

    '---------------------------------------------
    'フッターを設定
    '---------------------------------------------
    Private Sub setFooter(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal pageNumver As Integer, ByVal totalPageCount As Integer)

        Dim tmpString As String

        tmpString = CStr(pageNumver) & "　／　" & CStr(totalPageCount)

        ' Centred across the printable width from left, one listRegular line height above the
        ' bottom edge.
        e.Graphics.DrawString(tmpString, Me.pageBold, Brushes.Black, Me.left + (Me.width - e.Graphics.MeasureString(tmpString, Me.pageBold).Width) / 2, Me.bottom - Me.listRegular.Height)
    End Sub
#End Region
End Class
