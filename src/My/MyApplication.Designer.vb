Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        Private _msgOut As cls_Hj_MsgOutPut = New cls_Hj_MsgOutPut
        Private _strErr As String

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = False
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmMenu
        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                'ディレクトリの存在チェック
                If Not checkDirectoryExist() Then
                    'チェックNGの場合
                    e.Cancel = True
                    Exit Sub
                End If

                'ファイルの存在チェック
                If Not checkFileExist() Then
                    'チェックNGの場合
                    e.Cancel = True
                    Exit Sub
                End If

                'マスタデータ読み込み
                If Not readFiles() Then
                    '失敗
                    e.Cancel = True
                    Exit Sub
                End If
            Catch ex As Exception
                _msgOut.gl_DispMsgbox("M03004", ex, ex.Message, "", "")
                e.Cancel = True
            End Try
        End Sub

        ''' <summary>
        ''' ディレクトリ存在チェック
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function checkDirectoryExist() As Boolean
            Try
                Dim msg As String = ""
                Dim id As String = ""

                Select Case False
                    Case System.IO.Directory.Exists(My.Application.Info.DirectoryPath + PATH_MASTER)
                        id = "M02001"          'ディレクトリの存在チェック
                        msg = My.Application.Info.DirectoryPath + PATH_MASTER
                    Case System.IO.Directory.Exists(My.Application.Info.DirectoryPath + PATH_ERRMSG)
                        id = "M02001"          'ディレクトリの存在チェック
                        msg = My.Application.Info.DirectoryPath + PATH_ERRMSG
                End Select

                'データパスがない場合
                If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath + PATH_DATA) Then
                    '作成する
                    System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath + PATH_DATA)
                End If

                If (String.IsNullOrEmpty(id) = False) Then
                    _msgOut.gl_DispMsgbox("1", "2", id, _strErr, msg, "", "")
                End If

                Return String.IsNullOrEmpty(id)

            Catch ex As Exception
                'エラーが発生した時の処理を書く。
                _msgOut.gl_DispMsgbox("1", "2", "M03001", _strErr, ex.Message, "", "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' ファイル存在チェック
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function checkFileExist() As Boolean
            Try
                Dim msg As String = ""
                Dim id As String = ""

                Select Case False
                    Case System.IO.File.Exists(My.Application.Info.DirectoryPath + INIFILENAME)
                        id = "M02001"          'ファイルの存在チェック
                        msg = My.Application.Info.DirectoryPath + INIFILENAME
                    Case System.IO.File.Exists(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_CALENDER)
                        id = "M02001"          'ファイルの存在チェック
                        msg = My.Application.Info.DirectoryPath + PATH_MASTER + FILE_CALENDER
                    Case System.IO.File.Exists(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_ASSOC)
                        id = "M02001"          'ファイルの存在チェック
                        msg = My.Application.Info.DirectoryPath + PATH_MASTER + FILE_ASSOC
                    Case System.IO.File.Exists(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_CODE)
                        id = "M02001"          'ファイルの存在チェック
                        msg = My.Application.Info.DirectoryPath + PATH_MASTER + FILE_CODE
                    Case System.IO.File.Exists(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_ERRATTACH)
                        id = "M02001"          'ファイルの存在チェック
                        msg = My.Application.Info.DirectoryPath + PATH_MASTER + FILE_ERRATTACH
                    Case System.IO.File.Exists(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_ERRSURVEY)
                        id = "M02001"          'ファイルの存在チェック
                        msg = My.Application.Info.DirectoryPath + PATH_MASTER + FILE_ERRSURVEY
                    Case System.IO.File.Exists(My.Application.Info.DirectoryPath + "\..\TABLE\承認番号_承認期限.txt")
                        id = "M02001"          'ファイルの存在チェック
                        msg = My.Application.Info.DirectoryPath + "\..\TABLE\承認番号_承認期限.txt"
                End Select

                If (String.IsNullOrEmpty(id) = False) Then
                    _msgOut.gl_DispMsgbox("1", "2", id, _strErr, msg, "", "")
                End If

                Return String.IsNullOrEmpty(id)

            Catch ex As Exception
                'エラーが発生した時の処理を書く。
                _msgOut.gl_DispMsgbox("1", "2", "M03001", _strErr, ex.Message, "", "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' ファイル読み込み
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function readFiles() As Boolean
            Try
                clsMyIni = New clsKumiaiIni

                Dim reader As New clsReadMaster
                dtCalender = reader.read(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_CALENDER, TBL_CALENDER, cols_calender)
                dtAssoc = reader.read(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_ASSOC, TBL_ASSOC, cols_assoc)

                'ハッシュテーブル
                Dim readerAt As New clsReadAccept
                htbAccept = readerAt.read(My.Application.Info.DirectoryPath + "\..\TABLE\承認番号_承認期限.txt", cols_accept)

                'コードマスタデータセット
                Dim readerCode As New clsReadCode
                dsCode = readerCode.read(My.Application.Info.DirectoryPath + PATH_MASTER + FILE_CODE, DATASET_CODE, cols_code)

                'Iniファイルをチェックする
                validateIni(clsMyIni)

                Return True

            Catch ex As Exception
                _msgOut.gl_DispMsgbox("M03004", ex, ex.Message, "", "")
                Return False
            End Try
        End Function


    End Class


End Namespace
