Imports Microsoft.Data.Sqlite

Namespace Global.ZenvaVex.Database

    ''' <summary>
    ''' SQLite file, opened with its password as the SQLCipher key. Failed calls return Nothing or
    ''' False instead of throwing.
    ''' </summary>
    Public Class conSQLite

        ''' <summary>
        ''' Protected so conCSV can build its in-memory tables through the same connection that it
        ''' later queries.
        ''' </summary>
        Protected m_con As SqliteConnection
        ''' <summary>
        ''' Holds the transaction begun by gfnc_blnBeginTransaction. While it is set, the commands
        ''' of gfnc_getDataTable and gfnc_blnExecute join it, and msub_close leaves the connection
        ''' open.
        ''' </summary>
        Private m_trn As SqliteTransaction
        ' True keeps the connection open for the object's life (the program's g_objSQLite);
        ' False opens and closes it around each call (the controls' one-off queries).
        Private m_blnKeepOpen As Boolean

        Public Sub New(ByVal strFileName As String, ByVal blnKeepOpen As Boolean)
            ' Chains to the full constructor with an empty password.
            Me.New(strFileName, "", blnKeepOpen)
        End Sub

        Public Sub New(ByVal strFileName As String, ByVal strPassword As String, ByVal blnKeepOpen As Boolean)
            Dim csb As New SqliteConnectionStringBuilder
            ' SQLite sees the raw path, so .\zip.db needs slashes outside Windows.
            csb.DataSource = strFileName.Replace("\", "/")
            csb.Password = strPassword
            ' With pooling off, Close releases the file instead of keeping the connection in a
            ' pool for reuse.
            csb.Pooling = False
            m_con = New SqliteConnection(csb.ToString)
            m_blnKeepOpen = blnKeepOpen
        End Sub

        Protected Sub msub_open()
            ' Each public call opens here first. An already open connection is left as it is.
            If m_con.State <> ConnectionState.Open Then m_con.Open()
        End Sub

        Private Sub msub_close()
            ' Closes only a per-call connection with no pending transaction, so a begun
            ' transaction outlives the calls made inside it.
            If Not m_blnKeepOpen And m_trn Is Nothing Then m_con.Close()
        End Sub

        Public Overridable Function gfnc_getDataTable(ByVal strSQL As String) As DataTable
            gfnc_getDataTable = Nothing
            Try
                msub_open()
                Using cmd As New SqliteCommand(strSQL, m_con, m_trn), rdr As SqliteDataReader = cmd.ExecuteReader()
                    Dim dtb As New DataTable
                    For intIdx As Integer = 0 To rdr.FieldCount - 1
                        ' Every column is typed Object, so each cell keeps the reader's own type:
                        ' a SQLite integer stays Int64 and NULL becomes DBNull.
                        dtb.Columns.Add(rdr.GetName(intIdx), GetType(Object))
                    Next
                    While rdr.Read()
                        Dim aryValue(rdr.FieldCount - 1) As Object
                        rdr.GetValues(aryValue)
                        dtb.Rows.Add(aryValue)
                    End While
                    ' Set only after the last row is read, so a failure partway through returns
                    ' Nothing rather than a partial table.
                    gfnc_getDataTable = dtb
                End Using
            Catch ex As Exception
            Finally
                msub_close()
            End Try
        End Function

        Public Function gfnc_blnExecute(ByVal strSQL As String) As Boolean
            gfnc_blnExecute = False
            Try
                msub_open()
                Using cmd As New SqliteCommand(strSQL, m_con, m_trn)
                    cmd.ExecuteNonQuery()
                End Using
                gfnc_blnExecute = True
            Catch ex As Exception
            Finally
                msub_close()
            End Try
        End Function

        Public Function gfnc_blnBeginTransaction() As Boolean
            gfnc_blnBeginTransaction = False
            Try
                msub_open()
                ' On success the connection is not closed. It stays open until
                ' gfnc_blnEndTransaction.
                m_trn = m_con.BeginTransaction()
                gfnc_blnBeginTransaction = True
            Catch ex As Exception
                msub_close()
            End Try
        End Function

        ''' <summary>
        ''' Commits when blnCommit is True, otherwise rolls back.
        ''' </summary>
        Public Function gfnc_blnEndTransaction(ByVal blnCommit As Boolean) As Boolean
            gfnc_blnEndTransaction = False
            Try
                ' If no transaction was begun, m_trn is Nothing, this line throws, and the
                ' function returns False.
                If blnCommit Then m_trn.Commit() Else m_trn.Rollback()
                gfnc_blnEndTransaction = True
            Catch ex As Exception
            Finally
                ' Cleared even when Commit or Rollback fails, so later commands run outside the
                ' transaction and msub_close can close again.
                m_trn = Nothing
                msub_close()
            End Try
        End Function

    End Class

End Namespace
