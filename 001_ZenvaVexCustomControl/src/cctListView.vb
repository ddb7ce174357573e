''' <summary>
''' A details-view list that fills its rows from a DataTable and keeps one column stretched to fill
''' the control's width. The DataTable is either passed in directly or fetched by running the SQL
''' text against a file through the conSQLite class. Column headers come from the Fields array of
''' g_typField values. gsub_setData turns each table row into one item, with the first column as the
''' item's text. Resizing the control, changing another column's width, or setting AdjustColumn or
''' Fields recomputes the stretched column, and setting FNM, PWD or SQL reloads the rows at once.
''' </summary>
<System.Drawing.ToolboxBitmap("cctListView.bmp")> Public Class cctListView
    Inherits System.Windows.Forms.ListView

    Public Sub New()
        MyBase.New()

        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10, FontStyle.Regular)

        MyBase.View = System.Windows.Forms.View.Details
        MyBase.Scrollable = True
        MyBase.FullRowSelect = True
        MyBase.MultiSelect = False
        ' With ascending sorting, items are ordered by their Text, which is the first DataTable
        ' column, and not by row order.
        MyBase.Sorting = System.Windows.Forms.SortOrder.Ascending

        ' With no columns yet, this call changes nothing; the width is applied again once Fields
        ' adds columns or the control is resized.
        msub_setMeSize()
    End Sub

    Private Sub cctListView_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles MyBase.ColumnWidthChanged
        ' Setting the stretched column's width raises this event itself, so that column is skipped
        ' to keep the handler from reacting to its own change, while a width change on any other
        ' column re-stretches it.
        If e.ColumnIndex <> m_intAdjustColumn Then msub_setMeSize()
    End Sub

    Private Sub cctListView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        msub_setMeSize()
    End Sub

    Private Sub msub_setMeSize()
        msub_setColWidth()
    End Sub

    Private Sub msub_setColWidth()
        If MyBase.Columns.Count > 0 Then

            ' -1 means no column has been chosen, so the last column is picked the first time
            ' columns exist and then kept, and columns added later do not move the choice.
            If m_intAdjustColumn = -1 Then
                m_intAdjustColumn = MyBase.Columns.Count - 1
            End If

            Dim lngColWidth As Long = 0
            For intIdx As Integer = 0 To MyBase.Columns.Count - 1
                If intIdx <> m_intAdjustColumn Then
                    lngColWidth += MyBase.Columns(intIdx).Width
                End If
            Next

            ' The stretched column gets the control width minus all other columns and a fixed 20;
            ' e.g. width 500 with other columns of 100 and 150 gives 500-250-20 = 230, and a
            ' result of zero or less leaves the width unchanged.
            If Me.Width - lngColWidth - 20 > 0 Then
                MyBase.Columns(m_intAdjustColumn).Width = Me.Width - lngColWidth - 20
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds one ColumnHeader per g_typField and appends them in a single AddRange; existing
    ''' columns are not removed, and a null or empty array adds nothing.
    ''' </summary>
    Private Sub msub_setTitle(ByVal aryFields() As g_typField)
        If Not aryFields Is Nothing Then
            If aryFields.Length > 0 Then
                Dim arylvhFields(aryFields.Length - 1) As System.Windows.Forms.ColumnHeader
                For intIdx As Integer = 0 To aryFields.Length - 1
                    arylvhFields(intIdx) = New System.Windows.Forms.ColumnHeader()
                    arylvhFields(intIdx).Text = aryFields(intIdx).strText
                    arylvhFields(intIdx).Width = aryFields(intIdx).intWidth
                    arylvhFields(intIdx).Name = aryFields(intIdx).strName
                    arylvhFields(intIdx).TextAlign = aryFields(intIdx).enmTextAlign
                Next

                MyBase.Columns.AddRange(arylvhFields)
            End If
        End If
    End Sub

    Public Sub gsub_setData(ByVal objDataTable As System.Data.DataTable)

        ' Items are cleared first, so a null table, as returned by a failed or skipped query,
        ' leaves the list empty; column headers are never touched here.
        MyBase.Items.Clear()

        If Not objDataTable Is Nothing Then

            For intIdxRow As Integer = 0 To objDataTable.Rows.Count - 1
                Dim lvi As New System.Windows.Forms.ListViewItem
                ' Cell values arrive as Object and go to the Object overload of NVL; each column
                ' after the first becomes a subitem in column order.
                lvi.Text = NVL(objDataTable.Rows(intIdxRow).Item(0))

                For intIdxCol As Integer = 1 To objDataTable.Columns.Count - 1
                    lvi.SubItems.Add(NVL(objDataTable.Rows(intIdxRow).Item(intIdxCol)))
                Next

                MyBase.Items.Add(lvi)
            Next
        End If

    End Sub

    ''' <summary>
    ''' An empty string also compares equal to Nothing in VB, so both Nothing and "" give "".
    ''' </summary>
    Private Function NVL(ByVal strValue As String) As String
        NVL = ""
        Try
            If Not strValue = Nothing Then NVL = strValue
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' An Integer compared with Nothing is compared with 0, so NVL(0) returns -9 and every other
    ''' value is returned unchanged.
    ''' </summary>
    Private Function NVL(ByVal intValue As Integer) As Integer
        NVL = -9
        Try
            If Not intValue = Nothing Then NVL = intValue
        Catch ex As Exception
        End Try
    End Function

    Private Function NVL(ByVal datValue As DateTime) As DateTime
        NVL = Nothing
        Try
            If Not datValue = Nothing Then NVL = datValue
        Catch ex As Exception

        End Try
    End Function


    ' A database NULL (or Nothing) gives ""; any other value, 0, False and "" among them, is kept.
    Private Function NVL(ByVal objValue As Object) As Object
        NVL = ""
        Try
            If Not objValue Is Nothing AndAlso Not IsDBNull(objValue) Then NVL = objValue
        Catch ex As Exception

        End Try
    End Function

    Public WriteOnly Property ViewData() As System.Data.DataTable
        Set(ByVal value As System.Data.DataTable)
            gsub_setData(value)
        End Set
    End Property

    Private m_intAdjustColumn As Integer = -1
    Public Property AdjustColumn() As Integer
        Get
            Return m_intAdjustColumn
        End Get
        Set(ByVal value As Integer)
            ' Setting AdjustColumn re-stretches at once; once columns exist, the value must be a
            ' valid column index, because msub_setColWidth indexes Columns with it.
            m_intAdjustColumn = value
            msub_setMeSize()
        End Set
    End Property

    Private m_aryFields() As g_typField
    Public Property Fields() As g_typField()
        Get
            Return m_aryFields
        End Get
        Set(ByVal value() As g_typField)
            ' The stored array is only handed back by the getter, while the visible headers are
            ' built from it by msub_setTitle.
            m_aryFields = value
            msub_setTitle(value)
            msub_setMeSize()
        End Set
    End Property

    Private m_strFNM As String = ""
    Private m_strPWD As String = ""
    Private m_strSQL As String = ""

    ''' <summary>
    ''' Returns Nothing unless both the file name and the SQL text are non-blank; any exception from
    ''' opening or querying is swallowed and also gives Nothing, which gsub_setData shows as an
    ''' empty list.
    ''' </summary>
    Private Function mfnc_objDataTable() As System.Data.DataTable
        mfnc_objDataTable = Nothing

        If Not m_strFNM.Trim = "" And Not m_strSQL.Trim = "" Then
            Try
                Dim objSQLite As Global.ZenvaVex.Database.conSQLite
                ' An empty password selects the constructor that takes no password.
                If m_strPWD = "" Then
                    objSQLite = New Global.ZenvaVex.Database.conSQLite(m_strFNM, False)
                Else
                    objSQLite = New Global.ZenvaVex.Database.conSQLite(m_strFNM, m_strPWD, False)
                End If

                mfnc_objDataTable = objSQLite.gfnc_getDataTable(m_strSQL)
            Catch ex As Exception
            End Try
        End If
    End Function

    Public WriteOnly Property FNM() As String
        Set(ByVal value As String)
            m_strFNM = value
            ' Each of FNM, PWD and SQL reruns the query as soon as it is set, so assigning all
            ' three triggers up to three loads, and only those made while FNM and SQL are both
            ' non-blank reach the database.
            gsub_setData(mfnc_objDataTable)
        End Set
    End Property

    Public WriteOnly Property PWD() As String
        Set(ByVal value As String)
            m_strPWD = value
            gsub_setData(mfnc_objDataTable)
        End Set
    End Property

    Public WriteOnly Property SQL() As String
        Set(ByVal value As String)
            m_strSQL = value
            gsub_setData(mfnc_objDataTable)
            ' Assigning Nothing gives Color.Empty, which clears any explicit background color set
            ' on the control.
            Me.BackColor = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Describes one column header: its text, alignment, width in pixels and Name; the fields are
    ''' Friend, so code outside this assembly fills them through setValue.
    ''' </summary>
    Public Structure g_typField
        Friend strText As String
        Friend enmTextAlign As System.Windows.Forms.HorizontalAlignment
        Friend intWidth As Integer
        Friend strName As String

        Public Sub setValue(ByVal Text As String, ByVal TextAlign As System.Windows.Forms.HorizontalAlignment, _
                            ByVal Width As Integer, ByVal Name As String)
            Me.strText = Text
            Me.enmTextAlign = TextAlign
            Me.intWidth = Width
            Me.strName = Name
        End Sub
    End Structure

End Class
