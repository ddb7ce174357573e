Imports System.IO
Imports ZenvaVex.Database

' The tests share the current folder, the program's global connection and the display.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A temporary folder made the current one, holding a zip.db made from zip.sql with the program's
''' password, as the program finds it when started from its output folder.
''' </summary>
Public Class TestDb
    Implements IDisposable

    Public Const Password As String = "YOUR_DB_PASSWORD"
    Public ReadOnly Folder As String
    Private ReadOnly m_strOldFolder As String = Environment.CurrentDirectory

    Public Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "getZipTest" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim strSQL As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "zip.sql"))
        Assert.True(New conSQLite(Path.Combine(Folder, "zip.db"), Password, False).gfnc_blnExecute(strSQL))
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>
    ''' Runs SQL on the test's zip.db, for the rows a test starts from.
    ''' </summary>
    Public Sub Execute(ByVal strSQL As String)
        Assert.True(New conSQLite(Path.Combine(Folder, "zip.db"), Password, False).gfnc_blnExecute(strSQL))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = m_strOldFolder
        Directory.Delete(Folder, True)
    End Sub
End Class
