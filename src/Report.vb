''' <summary>
''' Holds the fonts, pens and page geometry that the report classes draw with. Field initializers
''' build the fonts and pens once per instance. The geometry fields stay zero until setPoints is
''' called with a page's event args; after that, left, top and center position the drawing.
''' setPoints also changes the page unit and scale when the graphics has an empty clip and a Display
''' unit.
''' </summary>
Public Class Report
	''' <summary>
	''' Field initializers run in declaration order, so these name and size fields must stay above
	''' the fonts built from them.
	''' </summary>
	Protected fontNameMin As String = "ＭＳ 明朝"
	Protected fontNameGo As String = "ＭＳ ゴシック"
	Protected listFontSize As Integer = 9
	Protected pageFontSize As Integer = 10
	Protected titleFont17 As Font = New Font(fontNameMin, 17, FontStyle.Bold)
	Protected titleFont14 As Font = New Font(fontNameMin, 14, FontStyle.Bold)
	Protected titleFont13 As Font = New Font(fontNameMin, 13, FontStyle.Bold)
	Protected titleFont12 As Font = New Font(fontNameMin, 12, FontStyle.Bold)
	Protected headerBold As Font = New Font(fontNameMin, 9, FontStyle.Bold)
	Protected headerRegular11 As Font = New Font(fontNameMin, 11, FontStyle.Regular)
	Protected headerRegular9 As Font = New Font(fontNameMin, 9, FontStyle.Regular)
	Protected headerRegular8 As Font = New Font(fontNameMin, 8, FontStyle.Regular)
	Protected headerRegular7 As Font = New Font(fontNameMin, 7, FontStyle.Regular)
	Protected Regular14 As Font = New Font(fontNameMin, 14, FontStyle.Regular)
	Protected Regular12 As Font = New Font(fontNameMin, 12, FontStyle.Regular)
	Protected listBold As Font = New Font(fontNameMin, listFontSize, FontStyle.Bold)
	Protected listRegular As Font = New Font(fontNameMin, listFontSize, FontStyle.Regular)
	Protected pageBold As Font = New Font(fontNameGo, pageFontSize, FontStyle.Bold)
	Protected pageRegular As Font = New Font(fontNameGo, pageFontSize, FontStyle.Regular)
	''' <summary>
	''' Pen widths are in the graphics' page units, so their printed thickness follows the unit that
	''' setPoints sets.
	''' </summary>
	Protected penFine As Pen = New Pen(Color.Black, 0.1)
	Protected penRegular As Pen = New Pen(Color.Black, 0.7)
	Protected penBold As Pen = New Pen(Color.Black, 1.3)
	Protected left As Single
	Protected top As Single
	Protected right As Single
	Protected bottom As Single
	Protected width As Single
	Protected height As Single
	Protected center As Single

	' =========================
	' common
	' =========================
	Public Sub setPoints(ByRef e As System.Drawing.Printing.PrintPageEventArgs)
		' Mono's printer graphics (libgdiplus PostScript, the one with empty visible bounds) places
		' text in points but lines in hundredths of an inch; points scaled by 0.72 put both in
		' hundredths. The graphics keeps this for the next pages.
		If e.Graphics.VisibleClipBounds.IsEmpty AndAlso e.Graphics.PageUnit = GraphicsUnit.Display Then
			' After this change PageUnit is Point, so a later call on the same graphics fails the
			' Display test and does not scale a second time.
			e.Graphics.PageUnit = GraphicsUnit.Point
			e.Graphics.ScaleTransform(0.72F, 0.72F)
		End If
		' Geometry comes from MarginBounds, in hundredths of an inch. For example, margins 100 and
		' 727 give width 627 and center 100 + 313.5 = 413.5.
		left = e.MarginBounds.Left
		top = e.MarginBounds.Top
		right = e.MarginBounds.Right
		bottom = e.MarginBounds.Bottom
		width = right - left
		height = bottom - top
		center = width / 2 + left
	End Sub


End Class
