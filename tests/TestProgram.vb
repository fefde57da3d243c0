Imports System.Reflection

''' <summary>
''' Starts the program's own state as its startup does (MyApplication.readFiles: the settings, the
''' master tables and validateIni) and gives each test an empty DATA folder.
''' </summary>
Public Module TestProgram

    Public ReadOnly ExeDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
    Public ReadOnly DataDir As String = Path.GetFullPath(Path.Combine(ExeDir, "..", "DATA"))
    Private ReadOnly IniText As String = File.ReadAllText(Path.Combine(ExeDir, "hj_hf.ini"))

    Public Sub Start()
        File.WriteAllText(Path.Combine(ExeDir, "hj_hf.ini"), IniText)
        If Directory.Exists(DataDir) Then Directory.Delete(DataDir, True)
        Directory.CreateDirectory(DataDir)
        Dim appType As Type = GetType(clsKumiaiIni).Assembly.GetType("hj_KumiaiMenu.My.MyApplication")
        Dim app As Object = Activator.CreateInstance(appType, True)
        Dim ok As Boolean = appType.GetMethod("readFiles", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        If Not ok Then Throw New InvalidOperationException("readFiles failed")
    End Sub

End Module

''' <summary>
''' Answers the message boxes that the program opens while it is in use (a WinForms timer runs
''' inside their modal loop), in the order given, then with OK; keeps each text that was shown.
''' </summary>
Public Class MessageBoxAnswerer
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly _answers As Queue(Of DialogResult)
    Private WithEvents _timer As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers() As DialogResult)
        _answers = New Queue(Of DialogResult)(answers)
        _timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                Shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                box.DialogResult = If(_answers.Count > 0, _answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class
