Public Class cls_Hj_Datacheck_Data
    Public Property Data As String()
    Public Property CheckYear As String
    Public Property ErrNo As String()
    Public Function errCheck_Data() As Boolean
        Return False
    End Function
End Class
