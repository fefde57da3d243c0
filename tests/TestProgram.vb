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
