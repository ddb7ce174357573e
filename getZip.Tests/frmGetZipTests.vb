Imports System.IO

Public Class frmGetZipTests

    <Fact>
    Public Sub Start_FillsDropdownAndListAndMakesFolders()
        Using db As New TestDb, frm As New frmGetZip
            frm.Show()

            Assert.Equal("郵便番号検索", frm.Text)
            Assert.Equal("全国", frm.ddlPref.Text)
            Assert.Equal(0, CInt(frm.ddlPref.CODE))
            Assert.Equal(5, frm.lstZip.Columns.Count)
            Assert.True(Directory.Exists(Path.Combine(db.Folder, "work")))
            Assert.True(Directory.Exists(Path.Combine(db.Folder, "data")))
        End Using
    End Sub

    <Fact>
    Public Sub Quit_ClosesTheWindow()
        Using db As New TestDb, frm As New frmGetZip
            frm.Show()
            frm.mnuQuit.PerformClick()
            Assert.True(frm.IsDisposed)
        End Using
    End Sub

End Class
