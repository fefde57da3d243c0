''' <summary>
''' Values shared by the screens.
''' </summary>
Public Class clsMyVariable

    ''' <summary>
    ''' 操作ID: the edit mode that frmSearchData hands to frmSurvey.
    ''' </summary>
    Public Enum OperationId
        Insert = 0
        Update = 1
        Delete = 2
    End Enum

End Class
