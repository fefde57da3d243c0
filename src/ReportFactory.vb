''' <summary>
''' Returns a new report object on each call, typed as ReportCreater, so callers only need create to
''' print a page.
''' </summary>
Public Class ReportFactory

	Public Shared Function getTyousahyouSakuseiItiran() As ReportCreater
		Return New TyousahyouSakuseiItiranReport
	End Function

	Public Shared Function getTyousahyouReport() As ReportCreater
		Return New TyousahyouReport
	End Function

	Public Shared Function getTyousahyouErrorList() As ReportCreater
		Return New TyousahyouErrorList
	End Function

	Public Shared Function getAttachReport() As ReportCreater
		Return New AttachReport
	End Function
End Class
