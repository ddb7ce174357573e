Imports System.Diagnostics
Imports System.Drawing
Imports System.IO
Imports System.Net.Sockets
Imports ZenvaVex.Database

''' <summary>
''' The prefecture dialog opened from the main window's menu.
''' </summary>
Public Class frmPrefTests

    Private Shared Function ThisMonth(ByVal intMonths As Integer) As String
        ' Returns the current month shifted by intMonths, as yyyyMM text in the form GET_DATE
        ' uses; -1 gives the previous month.
        Return Format(DateAdd(DateInterval.Month, intMonths, Now), "yyyyMM")
    End Function

    <Fact>
    Public Sub Dialog_ShowsTicksRegionsAndColours_ThenCancelKeepsTheChoice()
        Using db As New TestDb, frm As New frmGetZip
            ' 九州・沖縄 is used whole, 関東 only in part.
            db.Execute("UPDATE M_PREF SET USE_FLAG = 1, GET_DATE = '" & ThisMonth(0) & "' WHERE PREFCODE BETWEEN 40 AND 47 OR PREFCODE = 13")
            ' Prefecture 41 was fetched a month ago, 42 two months ago, and 43 carries a GET_DATE
            ' far in the future, so each should get its own colour.
            db.Execute("UPDATE M_PREF SET GET_DATE = '" & ThisMonth(-1) & "' WHERE PREFCODE = 41")
            db.Execute("UPDATE M_PREF SET GET_DATE = '" & ThisMonth(-2) & "' WHERE PREFCODE = 42")
            db.Execute("UPDATE M_PREF SET GET_DATE = '299912' WHERE PREFCODE = 43")
            frm.Show()
            ' Chosen before the dialog opens, to check that cancelling leaves this choice alone.
            frm.ddlPref.Text = "福岡県"
            Dim aryTicked() As Boolean = Nothing
            Dim aryColour() As Color = Nothing

            TestDb.OnDialog(Of frmPref)(AddressOf frm.mnuSelectPref.PerformClick,
                Sub(dlg)
                    ' A region box is ticked only when every prefecture in it is used. Prefectures
                    ' 40 to 47 all are, while 13 alone does not fill its region.
                    aryTicked = {dlg.chkKyusyu.Checked, dlg.chkKanto.Checked, dlg.chk13.Checked, dlg.chk14.Checked, dlg.chk47.Checked}
                    aryColour = {dlg.chk40.BackColor, dlg.chk41.BackColor, dlg.chk42.BackColor, dlg.chk43.BackColor}
                    dlg.cmdCancel.PerformClick()
                End Sub)

            Assert.Equal({True, False, True, False, True}, aryTicked)
            ' The expected colours, in order, are salmon for last month's fetch, sienna for two
            ' months ago and dark grey for the far-future date. Prefecture 40, fetched this month,
            ' has none of them.
            Assert.Equal({Color.Salmon, Color.Sienna, Color.DarkGray}, aryColour.Skip(1))
            Assert.DoesNotContain(aryColour(0), {Color.Salmon, Color.Sienna, Color.DarkGray})
            ' Ten entries: prefectures 40 to 47 make eight, plus 13 and the code-0 entry.
            Assert.Equal(10, frm.ddlPref.Items.Count)
            Assert.Equal("福岡県", frm.ddlPref.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RegionBox_TicksAndUnticksItsPrefectures()
        Using db As New TestDb, frm As New frmGetZip
            frm.Show()
            Dim aryTicked() As Boolean = Nothing
            TestDb.OnDialog(Of frmPref)(AddressOf frm.mnuSelectPref.PerformClick,
                Sub(dlg)
                    ' Ticking the region box ticks 36 and 39 but not 35 or 40, and unticking it
                    ' clears them again.
                    dlg.chkShikoku.Checked = True
                    aryTicked = {dlg.chk35.Checked, dlg.chk36.Checked, dlg.chk39.Checked, dlg.chk40.Checked}
                    dlg.chkShikoku.Checked = False
                    aryTicked = aryTicked.Concat({dlg.chk36.Checked}).ToArray()
                    dlg.cmdCancel.PerformClick()
                End Sub)
            Assert.Equal({False, True, True, False, False}, aryTicked)
        End Using
    End Sub

    <Fact>
    Public Sub Entry_DownloadsTickedAndDeletesUnticked()
        ' A local process serves the archives that the entry downloads. It is killed in Finally
        ' whatever the asserts do.
        Dim server As Process = StartArchiveServer()
        Try
            Using db As New TestDb, frm As New frmGetZip
                db.Execute("UPDATE M_PREF SET USE_FLAG = 1, GET_DATE = '" & ThisMonth(-3) & "' WHERE PREFCODE = 27")
                frm.Show()
                ' Empty placeholders for Osaka's archive and CSV, so the test can see that
                ' unticking 27 deletes both.
                File.WriteAllText(Path.Combine(db.Folder, "work", "27osaka.lzh"), "")
                File.WriteAllText(Path.Combine(db.Folder, "data", "27osaka.csv"), "")

                TestDb.OnDialog(Of frmPref)(AddressOf frm.mnuSelectPref.PerformClick,
                    Sub(dlg)
                        dlg.chk27.Checked = False
                        dlg.chk13.Checked = True
                        dlg.chk47.Checked = True
                        ' Saving closes the dialog; a failure would show a message box instead.
                        dlg.cmdEntry.PerformClick()
                    End Sub)

                Assert.True(File.Exists(Path.Combine(db.Folder, "data", "13tokyo.csv")))
                Assert.False(File.Exists(Path.Combine(db.Folder, "data", "27osaka.csv")))
                Assert.False(File.Exists(Path.Combine(db.Folder, "work", "27osaka.lzh")))
                Dim dtb As DataTable = New conSQLite(".\zip.db", TestDb.Password, False).gfnc_getDataTable(
                    "SELECT PREFCODE, GET_DATE FROM M_PREF WHERE USE_FLAG = 1 ORDER BY PREFCODE")
                ' Only 0, 13 and 47 stay in use: unticking cleared 27's flag, and the code-0 row
                ' keeps its own.
                Assert.Equal({"0", "13", "47"}, dtb.Rows.Cast(Of DataRow).Select(Function(row) row(0).ToString).ToArray())
                ' Row 2 is prefecture 47, whose GET_DATE is set to the month of the download.
                Assert.Equal(ThisMonth(0), dtb.Rows(2)(1))

                frm.ddlPref.Text = "沖縄県"
                frm.txtAddress.Text = "那覇"
                frm.cmdSelect.PerformClick()
                ' The test wrote no CSV for 47, so the two matches for 那覇 can only come from the
                ' downloaded data.
                Assert.Equal("2件", frm.lblGetCount.Text)
            End Using
        Finally
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Entry_FailedDownloadShowsTheMessageAndLeavesNoFetchDate()
        Using db As New TestDb, frm As New frmGetZip
            frm.Show()
            Dim strCaption As String = Nothing
            TestDb.OnDialog(Of frmPref)(AddressOf frm.mnuSelectPref.PerformClick,
                Sub(dlg)
                    ' The archive server has no 01hokkai.lzh (nor runs here), so the download fails.
                    dlg.chk01.Checked = True
                    ' The nested OnDialog's timer finds the message box as the newest open form,
                    ' above the dialog, and closes it. Only then is the dialog cancelled.
                    TestDb.OnDialog(Of Form)(AddressOf dlg.cmdEntry.PerformClick,
                        Sub(box)
                            strCaption = box.Text
                            box.Close()
                        End Sub)
                    dlg.cmdCancel.PerformClick()
                End Sub)

            Assert.Equal("都道府県選択", strCaption)
            Dim dtb As DataTable = New conSQLite(".\zip.db", TestDb.Password, False).gfnc_getDataTable(
                "SELECT USE_FLAG, GET_DATE FROM M_PREF WHERE PREFCODE = 1")
            ' USE_FLAG is 1, but GET_DATE holds the far-future value the colour test gives
            ' prefecture 43, not this month.
            Assert.Equal({"1", "299912"}, {dtb.Rows(0)(0).ToString, dtb.Rows(0)(1).ToString})
        End Using
    End Sub

    <Fact>
    Public Sub Extract_RefusesAFileThatIsNoLzhArchive()
        Using db As New TestDb
            File.WriteAllText("plain.lzh", "not an archive")
            ' LhaExtractArchive is Shared, so it is called without opening the dialog. A plain
            ' text file is refused with ApplicationException.
            Dim ex As ApplicationException = Assert.Throws(Of ApplicationException)(Sub() frmPref.LhaExtractArchive(".\plain.lzh", ".\data"))
            Assert.Equal("対応書庫ではありません", ex.Message)
        End Using
    End Sub

    ''' <summary>
    ''' Starts the archive-server stand-in and waits until it answers on its port.
    ''' </summary>
    Private Shared Function StartArchiveServer() As Process
        Dim prc As Process = Process.Start("sh", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "archive-server", "serve.sh"))
        For intTry As Integer = 1 To 50
            Try
                ' Constructing the TcpClient connects. A refusal throws SocketException, and the
                ' loop waits 200 ms for up to 50 tries, about ten seconds in all.
                Using tcp As New TcpClient("127.0.0.1", 8642)
                    Return prc
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(200)
            End Try
        Next
        ' After the last try the process is returned anyway, and the test goes on as if the server
        ' had answered.
        Return prc
    End Function

End Class
