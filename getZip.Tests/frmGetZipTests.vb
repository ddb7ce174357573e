Imports System.IO

Public Class frmGetZipTests

    <Fact>
    Public Sub Start_FillsDropdownAndListAndMakesFolders()
        ' Each test makes its own zip.db folder the current one, so the form finds its database
        ' there and creates its folders there.
        Using db As New TestDb, frm As New frmGetZip
            frm.Show()

            Assert.Equal("郵便番号検索", frm.Text)
            Assert.Equal("全国", frm.ddlPref.Text)
            ' The drop-down starts on the entry whose code is 0.
            Assert.Equal(0, CInt(frm.ddlPref.CODE))
            Assert.Equal(5, frm.lstZip.Columns.Count)
            ' Starting the form creates the work and data folders under the current folder.
            Assert.True(Directory.Exists(Path.Combine(db.Folder, "work")))
            Assert.True(Directory.Exists(Path.Combine(db.Folder, "data")))
        End Using
    End Sub

    <Fact>
    Public Sub Quit_ClosesTheWindow()
        Using db As New TestDb, frm As New frmGetZip
            frm.Show()
            frm.mnuQuit.PerformClick()
            ' The quit item closes the form, and closing a form shown modelessly disposes it.
            Assert.True(frm.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheFourValues()
        Using db As New TestDb, frm As New frmGetZip
            Dim aryShown() As String = Nothing
            frm.Show()
            TestDb.OnDialog(Of ZenvaVex.frmAbout)(AddressOf frm.mnuAbout.PerformClick,
                Sub(frmAbout)
                    aryShown = {frmAbout.Controls("lblProgramName").Text, frmAbout.Controls("lblVersion").Text,
                                frmAbout.Controls("lnkVersionLink").Text, frmAbout.Controls("lblCopyright").Text}
                    ' Clicking OK closes the dialog, so the modal call inside OnDialog returns.
                    CType(frmAbout.Controls("cmdOK"), Button).PerformClick()
                End Sub)

            Assert.Equal({"郵便番号検索", "Version 3.0.0", "http://blog.example/entry-62.html", "Copyright (C) ZENVAVEX 2009-2011"}, aryShown)
        End Using
    End Sub

End Class
