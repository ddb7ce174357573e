Imports Microsoft.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace Global.ZenvaVex.Database

    ''' <summary>
    ''' The CSV files of one folder, queried with the Jet text driver's SQL: the file named in
    ''' FROM [...] is read as Shift_JIS into an in-memory SQLite table of that name, with columns
    ''' F1, F2, ... as HDR=NO names them.
    ''' </summary>
    Public Class conCSV
        Inherits conSQLite

        Private m_strFolder As String

        ' Only HDR=NO files are read; the in-memory tables need the connection kept open whatever
        ' blnKeepOpen says.
        Public Sub New(ByVal strFolder As String, ByVal strHDR As String, ByVal blnKeepOpen As Boolean)
            MyBase.New(":memory:", True)
            m_strFolder = strFolder
        End Sub

        Public Overrides Function gfnc_getDataTable(ByVal strSQL As String) As DataTable
            gfnc_getDataTable = Nothing
            Try
                msub_setTable(Regex.Match(strSQL, "FROM\s+\[([^\]]+)\]", RegexOptions.IgnoreCase).Groups(1).Value)
                gfnc_getDataTable = MyBase.gfnc_getDataTable(mfnc_sqlToSQLite(strSQL))
            Catch ex As Exception
            End Try
        End Function

        Private Sub msub_setTable(ByVal strFile As String)
            Dim lstRows As New List(Of String())
            Dim intCols As Integer = 1
            Using tfp As New FileIO.TextFieldParser(IO.Path.Combine(m_strFolder, strFile), Text.Encoding.GetEncoding("Shift_JIS"))
                tfp.SetDelimiters(",")
                tfp.HasFieldsEnclosedInQuotes = True
                Do Until tfp.EndOfData
                    lstRows.Add(tfp.ReadFields())
                    intCols = Math.Max(intCols, lstRows(lstRows.Count - 1).Length)
                Loop
            End Using

            Dim aryCol(intCols - 1) As String
            Dim aryPrm(intCols - 1) As String
            For intIdx As Integer = 0 To intCols - 1
                aryCol(intIdx) = "F" & (intIdx + 1)
                aryPrm(intIdx) = "@F" & (intIdx + 1)
            Next

            msub_open()
            Using trn As SqliteTransaction = m_con.BeginTransaction(), cmd As SqliteCommand = m_con.CreateCommand()
                cmd.Transaction = trn
                cmd.CommandText = "DROP TABLE IF EXISTS [" & strFile & "]; CREATE TABLE [" & strFile & "] (" & String.Join(", ", aryCol) & ")"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "INSERT INTO [" & strFile & "] VALUES (" & String.Join(", ", aryPrm) & ")"
                For Each aryField As String() In lstRows
                    cmd.Parameters.Clear()
                    For intIdx As Integer = 0 To intCols - 1
                        ' Short rows are padded with "" so joined columns never become NULL.
                        cmd.Parameters.AddWithValue(aryPrm(intIdx), If(intIdx < aryField.Length, aryField(intIdx), ""))
                    Next
                    cmd.ExecuteNonQuery()
                Next
                trn.Commit()
            End Using
        End Sub

        ''' <summary>
        ''' Outside quoted literals, Jet's &amp; becomes ||, LEFT(x, n) substr(x, 1, n) and MID(x, n)
        ''' substr(x, n): in SQLite &amp; is a bitwise AND and LEFT a keyword.
        ''' </summary>
        Private Function mfnc_sqlToSQLite(ByVal strSQL As String) As String
            ' Splitting on the literals keeps them at the odd indices.
            Dim arySQL() As String = Regex.Split(strSQL, "('(?:[^']|'')*')")
            For intIdx As Integer = 0 To arySQL.Length - 1 Step 2
                arySQL(intIdx) = arySQL(intIdx).Replace("&", "||")
                arySQL(intIdx) = Regex.Replace(arySQL(intIdx), "\bLEFT\(([^,]*),", "substr($1, 1,", RegexOptions.IgnoreCase)
                arySQL(intIdx) = Regex.Replace(arySQL(intIdx), "\bMID\(", "substr(", RegexOptions.IgnoreCase)
            Next
            Return String.Join("", arySQL)
        End Function

    End Class

End Namespace
