Imports ZenvaVex.Database

Public Class ConSQLiteTests

    <Fact>
    Public Sub WrongPassword_ReadsNothing()
        Using db As New TestDb
            ' A wrong key fails inside gfnc_getDataTable, which returns Nothing rather than
            ' throwing.
            Assert.Null(New conSQLite(".\zip.db", "wrong", True).gfnc_getDataTable("SELECT * FROM M_PREF"))
            Assert.Equal(48, New conSQLite(".\zip.db", TestDb.Password, True).gfnc_getDataTable("SELECT * FROM M_PREF").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RolledBackTransaction_LeavesTheRows()
        Using db As New TestDb
            Dim con As New conSQLite(".\zip.db", TestDb.Password, True)
            Assert.True(con.gfnc_blnBeginTransaction())
            Assert.True(con.gfnc_blnExecute("UPDATE M_PREF SET USE_FLAG = 1"))
            Assert.True(con.gfnc_blnEndTransaction(False))
            ' After the rollback the count is still 1, not the 48 rows the update had set. The
            ' expected value is 1L because COUNT(*) arrives as an Int64 in the Object-typed
            ' column.
            Assert.Equal(1L, con.gfnc_getDataTable("SELECT COUNT(*) FROM M_PREF WHERE USE_FLAG = 1").Rows(0)(0))
        End Using
    End Sub

End Class
