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

    ''' <summary>
    ''' Calls open, which shows a modal dialog of type T, and runs inDialog on that newest form from a
    ''' timer inside its loop; inDialog must close it. What inDialog throws is thrown here.
    ''' </summary>
    Public Shared Sub OnDialog(Of T As Form)(ByVal open As Action, ByVal inDialog As Action(Of T))
        Dim exThrown As Exception = Nothing
        Using tmr As New Timer
            AddHandler tmr.Tick, Sub()
                                     tmr.Stop()
                                     Dim frm As T = CType(Application.OpenForms(Application.OpenForms.Count - 1), T)
                                     Try
                                         inDialog(frm)
                                     Catch ex As Exception
                                         exThrown = ex
                                         frm.Close()
                                     End Try
                                 End Sub
            tmr.Start()
            open()
        End Using
        If exThrown IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(exThrown).Throw()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = m_strOldFolder
        Directory.Delete(Folder, True)
    End Sub
End Class
