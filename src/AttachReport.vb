' Prints one page of a survey attachment form from a Tenpuhyou object stored in the hashtable
' under the key "Tenpuhyou". create first calls setPoints from the Report base class to fix the
' margin-based left, top and center fields. It then draws four bands from top to bottom: the
' title, the base information boxes, the main count boxes and a status choice box. Each band is
' placed at top plus its own constant offset, so a band can be moved by changing only its
' constants. Grid lines use penBold, and most cell text goes through drawStringCenter, which
' centers a string inside a given rectangle.
Imports hj_KumiaiMenu.mdlUtility

''' <summary>
''' Takes its fonts, pens and margin fields from Report, and ReportFactory.getAttachReport hands it
''' out as a ReportCreater.
''' </summary>
Public Class AttachReport
	Inherits Report
	Implements ReportCreater

	' =========================
	' Const
	' =========================
	' タイトル
	Const title_top As Single = 43.3
	' 基本情報
	Const baseinfo_top As Single = 145.7
	Const baseinfo_left As Single = 0
	Const baseinfo_rowheight As Single = 43.3
	''' <summary>
	''' Box 1 columns total 114.2 + 244.1 + 114.2 = 472.5, the width of the code box.
	''' </summary>
	Const baseinfo_box1_col1width As Single = 114.2
	Const baseinfo_box1_col2width As Single = 244.1
	Const baseinfo_box1_col3width As Single = 114.2
	''' <summary>
	''' Box 2 totals 358.3 + 238.2 = 596.5. Its first column equals box 1's first two columns
	''' together (358.3), so drawBaseInfo can place box 2's divider using the box 1 widths.
	''' </summary>
	Const baseinfo_box2_col1width As Single = 358.3
	Const baseinfo_box2_col2width As Single = 238.2
	' 主要項目
	Const maininfo_top As Single = 389.8
	Const maininfo_left As Single = 0
	Const maininfo_rowheight As Single = 43.3
	''' <summary>
	''' Main box 1 is 267.7 + 173.2 = 440.9 wide, and drawStatus also puts its divider at 440.9.
	''' </summary>
	Const maininfo_box1_col1width As Single = 267.7
	Const maininfo_box1_col2width As Single = 173.2
	''' <summary>
	''' Main box 2 is 177.2 + 90.6 + 177.2 + 86.6 = 531.6 wide, with the two halves split at 177.2 +
	''' 90.6 = 267.8.
	''' </summary>
	Const maininfo_box2_col1width As Single = 177.2
	Const maininfo_box2_col2width As Single = 90.6
	Const maininfo_box2_col3width As Single = 177.2
	Const maininfo_box2_col4width As Single = 86.6
	' ステータス
	Const status_top As Single = 740.2
	Const status_left As Single = 0
	''' <summary>
	''' Taller than the other rows so three option lines fit, each 70.9 / 3 ≈ 23.6 apart.
	''' </summary>
	Const status_rowheight As Single = 70.9
	Const status_col1width As Single = 358.3
	''' <summary>
	''' The value cell starts at 440.9 and, with this 155.6 width, ends at 596.5, the right edge of
	''' the status box.
	''' </summary>
	Const status_col2width As Single = 155.6

	' =========================
	' ReportCreater#create
	' =========================
	Public Sub create(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal _table As System.Collections.Hashtable) Implements ReportCreater.create
		' Filled from the hashtable entry. A missing key gives Nothing, so the first member access
		' in drawTitle throws, and the Catch below passes that exception on to the print caller.
		Dim _data As Tenpuhyou
		Try
			' データ取得
			_data = _table("Tenpuhyou")
			' Must run before any draw call, because the draw methods read left, top and center,
			' which it sets from this page's margins.
			setPoints(e)
			' タイトル
			drawTitle(e, _data)
			' 基本情報
			drawBaseInfo(e, _data)
			' 主要項目
			drawMainInfo(e, _data)
			' ステータス
			drawStatus(e, _data)
		Catch exp As Exception
			' Rethrows unchanged; every draw method here uses the same pattern, so a failure in
			' any band stops the page and reaches the caller of create.
			Throw
		End Try
	End Sub

	' =========================
	' getTitleString
	' =========================
	Private Function getTitleString() As String
		Return "健康保険被保険者実態調査添付書"
	End Function

	' =========================
	' drawStringCenter
	' =========================
	Private Sub drawStringCenter(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal argTxt As String, _
																ByVal font As Font, ByVal brush As Brush, _
																ByVal left As Single, ByVal top As Single, _
																ByVal width As Single, ByVal height As Single)
		' Offsets the text by half the spare space in each direction. For example, a cell 114.2
		' wide with a string measured at 80 starts 17.1 in. A string wider than the cell gets a
		' negative offset and spills evenly past both edges.
		e.Graphics.DrawString(argTxt, font, brush, left + (width - e.Graphics.MeasureString(argTxt, font).Width) / 2, top + (height - font.Height) / 2)
	End Sub


	' =========================
	' drawTitle
	' =========================
	Private Sub drawTitle(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal argData As Tenpuhyou)
		Dim titleTxt As String
		Dim titleSize As SizeF
		Dim titleX As Single
		Try
			titleSize = New SizeF
			' 調査年度
			titleTxt = argData.TyousaNendoGengouWamei & argData.TyousaNendoNen & "年度"
			titleSize = e.Graphics.MeasureString(titleTxt, titleFont17)
			' Centers on the page: half the measured width to the left of center. For example,
			' center 413.5 and width 300 give x = 263.5.
			titleX = center - (titleSize.Width / 2)
			e.Graphics.DrawString(titleTxt, titleFont17, Brushes.Black, titleX, top)
			' タイトル
			titleTxt = getTitleString()
			titleSize = e.Graphics.MeasureString(titleTxt, titleFont17)
			titleX = center - (titleSize.Width / 2)
			e.Graphics.DrawString(titleTxt, titleFont17, Brushes.Black, titleX, top + title_top)

		Catch exp As Exception
			Throw
		End Try
	End Sub

	' =========================
	' drawBaseInfo
	' =========================
	Private Sub drawBaseInfo(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal argData As Tenpuhyou)
		Dim y As Single
		Dim x As Single
		Dim dispString As String
		Dim width As Single
		Try
			'=== 基本情報 ===		
			y = top + baseinfo_top
			x = left + baseinfo_left
			' !zone
			width = baseinfo_box1_col1width + baseinfo_box1_col2width + baseinfo_box1_col3width
			' The height is two rows of 43.3, 86.6 in all: a header row
			' and a data row.
			e.Graphics.DrawRectangle(penBold, x, y, width, 2 * baseinfo_rowheight)
			e.Graphics.DrawLine(penBold, x, y + baseinfo_rowheight, x + width, y + baseinfo_rowheight)
			' Column dividers at 114.2 and 114.2 + 244.1 = 358.3 run through both rows.
			e.Graphics.DrawLine(penBold, x + baseinfo_box1_col1width, y, x + baseinfo_box1_col1width, y + 2 * baseinfo_rowheight)
			e.Graphics.DrawLine(penBold, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y + 2 * baseinfo_rowheight)
			' ヘッダ行
			drawStringCenter(e, "都道府県番号", titleFont13, Brushes.Black, x, y, baseinfo_box1_col1width, baseinfo_rowheight)
			drawStringCenter(e, "組合コード", titleFont13, Brushes.Black, x + baseinfo_box1_col1width, y, baseinfo_box1_col2width, baseinfo_rowheight)
			drawStringCenter(e, "支部コード", titleFont13, Brushes.Black, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y, baseinfo_box1_col3width, baseinfo_rowheight)
			' １行目
			y = y + baseinfo_rowheight
			With argData
				drawStringCenter(e, .TodoufukenBangou, Regular12, Brushes.Black, x, y, baseinfo_box1_col1width, baseinfo_rowheight)
				drawStringCenter(e, .KumiaiCode, Regular12, Brushes.Black, x + baseinfo_box1_col1width, y, baseinfo_box1_col2width, baseinfo_rowheight)
				drawStringCenter(e, .ShibuCode, Regular12, Brushes.Black, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y, baseinfo_box1_col3width, baseinfo_rowheight)
			End With

			' Box 2 begins right under box 1, at 145.7 + 86.6 = 232.3 below the top margin, and
			' shares its left edge.
			y = top + baseinfo_top + 2 * baseinfo_rowheight
			x = left + baseinfo_left
			' !zone
			width = baseinfo_box2_col1width + baseinfo_box2_col2width
			e.Graphics.DrawRectangle(penBold, x, y, width, 2 * baseinfo_rowheight)
			e.Graphics.DrawLine(penBold, x, y + baseinfo_rowheight, x + width, y + baseinfo_rowheight)
			' This divider is placed with the box 1 widths, 114.2 + 244.1 = 358.3, which matches
			' baseinfo_box2_col1width.
			e.Graphics.DrawLine(penBold, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y + 2 * baseinfo_rowheight)
			' ヘッダ行
			drawStringCenter(e, "健康保険組合", titleFont13, Brushes.Black, x, y, baseinfo_box1_col1width + baseinfo_box1_col2width, baseinfo_rowheight)
			drawStringCenter(e, "本・支部名", titleFont13, Brushes.Black, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y, baseinfo_box2_col2width, baseinfo_rowheight)
			' １行目
			y = y + baseinfo_rowheight
			With argData
				' Short names (trimmed length under 18) are centered in the full 43.3 row. Longer
				' names are cut with MidB at 19 * 2 = 38 and from position 39 onward, and each
				' piece is centered in a half row of 21.65.
				If .KenkouHokenKumiaiMei.Trim.Length < 18 Then
					drawStringCenter(e, .KenkouHokenKumiaiMei.Trim, Regular12, Brushes.Black, x, y, baseinfo_box1_col1width + baseinfo_box1_col2width, baseinfo_rowheight)
				Else
					dispString = MidB(.KenkouHokenKumiaiMei.Trim, 1, 19 * 2)
					drawStringCenter(e, dispString, Regular12, Brushes.Black, x, y, baseinfo_box1_col1width + baseinfo_box1_col2width, baseinfo_rowheight / 2)
					dispString = MidB(.KenkouHokenKumiaiMei.Trim, 19 * 2 + 1, -1)
					drawStringCenter(e, dispString, Regular12, Brushes.Black, x, y + baseinfo_rowheight / 2, baseinfo_box1_col1width + baseinfo_box1_col2width, baseinfo_rowheight / 2)
				End If
				' The branch name follows the same rule with a limit of 12 and a cut at 13 * 2 =
				' 26, inside the 238.2 column that starts at 358.3.
				If .ShibuMei.Trim.Length < 12 Then
					drawStringCenter(e, .ShibuMei.Trim, Regular12, Brushes.Black, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y, baseinfo_box2_col2width, baseinfo_rowheight)
				Else
					dispString = MidB(.ShibuMei.Trim, 1, 13 * 2)
					drawStringCenter(e, dispString, Regular12, Brushes.Black, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y, baseinfo_box2_col2width, baseinfo_rowheight / 2)
					dispString = MidB(.ShibuMei.Trim, 13 * 2 + 1, -1)
					drawStringCenter(e, dispString, Regular12, Brushes.Black, x + baseinfo_box1_col1width + baseinfo_box1_col2width, y + baseinfo_rowheight / 2, baseinfo_box2_col2width, baseinfo_rowheight / 2)
				End If
			End With

		Catch exp As Exception
			Throw
		End Try
	End Sub

	' =========================
	' drawMainInfo
	' =========================
	Private Sub drawMainInfo(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal argData As Tenpuhyou)
		Dim y As Single
		Dim x As Single
		Dim width As Single
		Try
			'=== 主要項目１ ===		
			y = top + maininfo_top
			x = left + maininfo_left
			' !zone
			width = maininfo_box1_col1width + maininfo_box1_col2width
			e.Graphics.DrawRectangle(penBold, x, y, width, 3 * maininfo_rowheight)
			e.Graphics.DrawLine(penBold, x, y + maininfo_rowheight, x + width, y + maininfo_rowheight)
			e.Graphics.DrawLine(penBold, x, y + 2 * maininfo_rowheight, x + width, y + 2 * maininfo_rowheight)
			' The divider at 267.7 starts at the second row, so the heading row stays one merged
			' cell.
			e.Graphics.DrawLine(penBold, x + maininfo_box1_col1width, y + maininfo_rowheight, x + maininfo_box1_col1width, y + 2 * maininfo_rowheight + maininfo_rowheight)
			' ヘッダ行
			drawStringCenter(e, "被保険者", titleFont13, Brushes.Black, x, y, width, maininfo_rowheight)
			drawStringCenter(e, "被保険者総数", titleFont13, Brushes.Black, x, y + maininfo_rowheight, maininfo_box1_col1width, maininfo_rowheight)
			drawStringCenter(e, "調査票枚数", titleFont13, Brushes.Black, x + maininfo_box1_col1width, y + maininfo_rowheight, maininfo_box1_col2width, maininfo_rowheight)
			' データ行
			y = y + 2 * maininfo_rowheight
			With argData
				' Counts are formatted with the #,##0 pattern before they are centered.
				drawStringCenter(e, formatNumber(.HiHokenshaSousuu, "#,##0"), Regular12, Brushes.Black, x, y, maininfo_box1_col1width, maininfo_rowheight)
				drawStringCenter(e, formatNumber(.HiHokenshaMaisuu, "#,##0"), Regular12, Brushes.Black, x + maininfo_box1_col1width, y, maininfo_box1_col2width, maininfo_rowheight)
			End With

			'=== 主要項目２ ===		
			y = top + maininfo_top + 2 * maininfo_rowheight + maininfo_rowheight
			x = left + maininfo_left
			' !zone
			width = maininfo_box2_col1width + maininfo_box2_col2width + maininfo_box2_col3width + maininfo_box2_col4width
			e.Graphics.DrawRectangle(penBold, x, y, width, 3 * maininfo_rowheight)
			e.Graphics.DrawLine(penBold, x, y + maininfo_rowheight, x + width, y + maininfo_rowheight)
			e.Graphics.DrawLine(penBold, x, y + 2 * maininfo_rowheight, x + width, y + 2 * maininfo_rowheight)
			e.Graphics.DrawLine(penBold, x + maininfo_box2_col1width, y + maininfo_rowheight, x + maininfo_box2_col1width, y + 2 * maininfo_rowheight + maininfo_rowheight)
			' Only the divider at 177.2 + 90.6 = 267.8 starts at the first row, splitting the
			' heading into two halves; the other dividers start at the second row.
			e.Graphics.DrawLine(penBold, x + maininfo_box2_col1width + maininfo_box2_col2width, y, x + maininfo_box2_col1width + maininfo_box2_col2width, y + 2 * maininfo_rowheight + maininfo_rowheight)
			' The divider lands at 177.2 + 90.6 + 177.2 = 445.0.
			e.Graphics.DrawLine(penBold, x + maininfo_box2_col1width + maininfo_box2_col2width + maininfo_box2_col3width, y + maininfo_rowheight, x + maininfo_box2_col1width + maininfo_box2_col2width + maininfo_box2_col3width, y + 2 * maininfo_rowheight + maininfo_rowheight)
			' ヘッダ行
			drawStringCenter(e, "加入者", titleFont13, Brushes.Black, x, y, maininfo_box2_col1width + maininfo_box2_col2width, maininfo_rowheight)
			drawStringCenter(e, "脱退者", titleFont13, Brushes.Black, x + maininfo_box2_col1width + maininfo_box2_col2width, y, maininfo_box2_col3width + maininfo_box2_col4width, maininfo_rowheight)
			' ヘッダ行２
			drawStringCenter(e, "加入者総数", titleFont13, Brushes.Black, x, y + maininfo_rowheight, maininfo_box2_col1width, maininfo_rowheight)
			' The narrow 90.6 and 86.6 columns use titleFont12 instead of titleFont13 for the same
			' label.
			drawStringCenter(e, "調査票枚数", titleFont12, Brushes.Black, x + maininfo_box2_col1width, y + maininfo_rowheight, maininfo_box2_col2width, maininfo_rowheight)
			drawStringCenter(e, "脱退者総数", titleFont13, Brushes.Black, x + maininfo_box2_col1width + maininfo_box2_col2width, y + maininfo_rowheight, maininfo_box2_col3width, maininfo_rowheight)
			drawStringCenter(e, "調査票枚数", titleFont12, Brushes.Black, x + maininfo_box2_col1width + maininfo_box2_col2width + maininfo_box2_col3width, y + maininfo_rowheight, maininfo_box2_col4width, maininfo_rowheight)

			' データ行
			y = y + 2 * maininfo_rowheight
			With argData
				drawStringCenter(e, formatNumber(.KanyuushaSousuu, "#,##0"), Regular12, Brushes.Black, x, y, maininfo_box2_col1width, maininfo_rowheight)
				drawStringCenter(e, formatNumber(.KanyuushaMaisuu, "#,##0"), Regular12, Brushes.Black, x + maininfo_box2_col1width, y, maininfo_box2_col2width, maininfo_rowheight)
				drawStringCenter(e, formatNumber(.DattaishaSousuu, "#,##0"), Regular12, Brushes.Black, x + maininfo_box2_col1width + maininfo_box2_col2width, y, maininfo_box2_col3width, maininfo_rowheight)
				drawStringCenter(e, formatNumber(.DattaishaMaisuu, "#,##0"), Regular12, Brushes.Black, x + maininfo_box2_col1width + maininfo_box2_col2width + maininfo_box2_col3width, y, maininfo_box2_col4width, maininfo_rowheight)
			End With

		Catch exp As Exception
			Throw
		End Try
	End Sub

	' =========================
	' drawStatus
	' =========================
	Private Sub drawStatus(ByRef e As System.Drawing.Printing.PrintPageEventArgs, ByVal argData As Tenpuhyou)
		Dim y As Single
		Dim x As Single
		Dim yIndent As Single
		Dim width As Single
		Try
			'=== ステータス選択 ===		
			yIndent = 5
			y = top + status_top
			x = left + status_left
			' !zone
			width = baseinfo_box2_col1width + baseinfo_box2_col2width
			e.Graphics.DrawRectangle(penBold, x, y, width, status_rowheight)
			' Divider at 267.7 + 173.2 = 440.9, where the value cell begins.
			e.Graphics.DrawLine(penBold, x + maininfo_box1_col1width + maininfo_box1_col2width, y, x + maininfo_box1_col1width + maininfo_box1_col2width, y + status_rowheight)


			'   【選択文字列】
			e.Graphics.DrawString("１．　支部があるが、一括調査をしている本部である。", headerBold, Brushes.Black, x, y + yIndent)
			e.Graphics.DrawString("２．　支部がない本部又はそれぞれで調査をしている本部・支部である。", headerBold, Brushes.Black, x, y + yIndent + status_rowheight / 3)
			e.Graphics.DrawString("３．　本部で一括調査をしている支部である。", headerBold, Brushes.Black, x, y + yIndent + status_rowheight / 3 * 2)
			' The selected value is centered in the 155.6-wide cell from 440.9 to 596.5, across
			' the full row height.
			drawStringCenter(e, argData.IkkatuTyousaSakuseiUmu, Regular12, Brushes.Black, x + maininfo_box1_col1width + maininfo_box1_col2width, y, status_col2width, status_rowheight)
		Catch exp As Exception
			Throw
		End Try
	End Sub

End Class
