Namespace DataBase.SQLite

    ''' <summary>
    ''' Drop-down list filled from an SQLite query: column 1 is shown and column 0 of the chosen row
    ''' is its CODE.
    ''' </summary>
    Public Class cctComboBoxSQLite
        Inherits System.Windows.Forms.ComboBox

        Private m_strFNM As String = ""
        Private m_strPWD As String = ""
        Private m_strSQL As String = ""

        ''' <summary>
        ''' Reloads the items; a failed query leaves the list empty.
        ''' </summary>
        Private Sub msub_setData()
            Dim objDataTable As System.Data.DataTable = Nothing
            ' As in cctListView, nothing is read until the file and the SQL are both set.
            If Not m_strFNM.Trim = "" And Not m_strSQL.Trim = "" Then
                objDataTable = New Global.ZenvaVex.Database.conSQLite(m_strFNM, m_strPWD, False).gfnc_getDataTable(m_strSQL)
            End If

            MyBase.DataSource = Nothing
            If Not objDataTable Is Nothing Then
                MyBase.DisplayMember = objDataTable.Columns(1).ColumnName
                MyBase.ValueMember = objDataTable.Columns(0).ColumnName
                MyBase.DataSource = objDataTable
            End If
        End Sub

        ''' <summary>
        ''' Each of FNM, PWD and SQL reloads on set, as cctListView's do.
        ''' </summary>
        Public WriteOnly Property FNM() As String
            Set(ByVal value As String)
                m_strFNM = value
                msub_setData()
            End Set
        End Property

        Public WriteOnly Property PWD() As String
            Set(ByVal value As String)
                m_strPWD = value
                msub_setData()
            End Set
        End Property

        Public WriteOnly Property SQL() As String
            Set(ByVal value As String)
                m_strSQL = value
                msub_setData()
            End Set
        End Property

        Public ReadOnly Property CODE() As Object
            Get
                Return MyBase.SelectedValue
            End Get
        End Property

    End Class

End Namespace
