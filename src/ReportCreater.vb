' Contract for drawing one printed page from a Hashtable of report data.
Imports System.Drawing.Printing

''' <summary>
''' 帳票作成インターフェース
''' </summary>
Public Interface ReportCreater
    Sub create(ByRef e As PrintPageEventArgs, ByVal _table As Hashtable)
End Interface
