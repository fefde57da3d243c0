' Reads and writes keys of one INI file, whose path is fixed at construction, through the Win32
' ANSI profile functions. GetIni and SetIni are protected, so only derived classes reach them.
Imports System.Runtime.InteropServices

Public Class clsIni

  Private Const BUFLEN As Integer = 255
  Private _strFileName As String

  ''' <summary>
  ''' Ansi marshaling converts strings to the system code page, so characters outside it do not
  ''' survive a round trip.
  ''' </summary>
  Private Declare Ansi Function GetPrivateProfileString Lib "KERNEL32.DLL" _
                   Alias "GetPrivateProfileStringA" ( _
                         ByVal lpSecName As String, _
                         ByVal lpKeyName As String, _
                         ByVal lpDefault As String, _
                         ByVal lpReturnString As String, _
                         ByVal nSize As Integer, _
                         ByVal lpFileName As String _
                   ) As Integer
  Private Declare Ansi Function WritePrivateProfileString Lib "KERNEL32.DLL" _
                    Alias "WritePrivateProfileStringA" ( _
                          ByVal lpSecName As String, _
                          ByVal lpKeyName As String, _
                          ByVal lpString As String, _
                          ByVal lpFileName As String _
                    ) As Integer
  '**********************************************************************************
  '* 機能　：インスタンスを生成する
  '**********************************************************************************
  Public Sub New(ByVal strIniFileName As String)
    _strFileName = strIniFileName
  End Sub

  Public Sub Close()
    Me.Finalize()
  End Sub

  Protected Function GetIni(ByVal SecName As String, _
                            ByVal KeyName As String, _
                            Optional ByVal Defaults As String = "") As String
    Dim Buf As String = Space(BUFLEN)
    ' The API copies at most 254 characters and a terminating null into the space-filled buffer,
    ' and Left keeps the text before the first null. A missing key yields Defaults.
    Call GetPrivateProfileString(SecName, KeyName, Defaults, Buf, Len(Buf), _strFileName)
    GetIni = Left(Buf, InStr(Buf, vbNullChar) - 1)
  End Function

  Protected Function SetIni(ByVal SecName As String, _
                            ByVal KeyName As String, _
                            ByVal Param As String) As Boolean
    ' The API returns nonzero on success, so True means the value was written.
    SetIni = CBool(WritePrivateProfileString(SecName, KeyName, Param, _strFileName))
  End Function

End Class
