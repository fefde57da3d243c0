' Creates the survey file readers and writers, each call returning a new instance. Six of the
' seven hand it back as FileReader or FileWriter, while getTyousahyouInputFileReader returns its
' own class.
Option Strict Off
Option Explicit On

Public Class SurveyFilesAccessersFactory

    Public Shared Function getOutPutFileReaderTenpuAndTyousa() As FileReader
        Return New OutPutFileReaderTenpuAndTyousa()
    End Function

    Public Shared Function getOutPutFileReaderTyousaOnly() As FileReader
        Return New OutPutFileReaderTyousaOnly()
    End Function

    Public Shared Function getTenpuhyouInputFileReader() As FileReader
        Return New TenpuhyouInputFileReader()
    End Function
    Public Shared Function getTyousahyouInputFileReader() As TyousahyouInputFileReader
        Return New TyousahyouInputFileReader()
    End Function

    Public Shared Function getOutputFileWriter() As FileWriter
        Return New OuPutFileWriter()
    End Function
    Public Shared Function getTenpuhyouInputFileWriter() As FileWriter
        Return New TenpuhyouInputFileWriter()
    End Function
    Public Shared Function getTyousahyouInputFileWriter() As FileWriter
        Return New TyousahyouInputFileWriter()
    End Function

End Class
