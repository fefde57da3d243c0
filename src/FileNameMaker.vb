''' <summary>
''' Names of the data files, built from the settings (clsMyIni) and the calendar (dtCalender).
''' Each is a bare file name that the caller appends to a folder path ending with a separator.
''' </summary>
Public Class FileNameMaker

    ''' <summary>
    ''' Short era name and year of the settings, for example "R08".
    ''' </summary>
    Private Shared Function getEraYear() As String
        Return dtCalender.Rows.Find(clsMyIni.Nengo)(4).ToString & clsMyIni.Nendo
    End Function

    ''' <summary>
    ''' 添付書データファイル名 (HJ_R08_TenpuData.txt)
    ''' </summary>
    Public Shared Function getTenpuhyouInputFileName() As String
        Return SYSTEMABBR & getEraYear() & ATTACHFILENAME
    End Function

    ''' <summary>
    ''' 調査票データファイル名: the same file that clsSurveyData reads and writes (HJ_R08_CyosaData.txt)
    ''' </summary>
    Public Shared Function getTyousahyouInputFileName() As String
        Return SYSTEMABBR & getEraYear() & SURVEYFILENAME
    End Function

    ''' <summary>
    ''' 提出用ファイル名 (HJ_R08_130110001.csv: prefecture, association and lodge of the settings)
    ''' </summary>
    Public Shared Function getOutputFileName() As String
        Return SYSTEMABBR & getEraYear() & "_" & clsMyIni.PrefectureNo & clsMyIni.AssocNo & clsMyIni.LodgeNo & ".csv"
    End Function

End Class
