' Looks up one setting value by its name in the M_SYSTEM table through the shared SQLite
' connection, which must be assigned to g_objSQLite before gfnc_strGetSystem is called; the query
' text comes from the private statement helper.
Imports ZenvaVex.Database

' ========================================================================
' Modul Name  : mbas_getZip.vb
' Erstellt am : 13.02.2007
' ========================================================================
Module mbas_getZip


#Region " Netzlaufwerke und Datenbanken "

    '------------------------------------------------------
    'Globale Variablen

    Public g_objSQLite As conSQLite  '' ADO SQLite database object


#End Region

#Region " Funktionen mit SELECT "

    ' ------------------------------------------------------
    ' Funktion Name     : gfnc_strGetSystem()
    ' Erstellt am       : 16.02.2006
    ' Argument0 : Schlüsselwort
    ' ------------------------------------------------------
    Public Function gfnc_strGetSystem(ByVal strKeyWord As String) As String
        Dim strResult As String = ""
        Dim dtData As System.Data.DataTable

        dtData = g_objSQLite.gfnc_getDataTable(mfnc_sqlGetSystem(strKeyWord))
        ' A missing table or zero rows leaves the empty string as the result, and only the first
        ' column of the first row is read, so duplicate names give the first row returned.
        If Not dtData Is Nothing AndAlso dtData.Rows.Count > 0 Then
            strResult = dtData.Rows(0).Item(0).ToString
        End If

        Return strResult
    End Function

#End Region

#Region " Statement-Funktionen "

    Private Function mfnc_sqlGetSystem(ByVal strKeyWord As String) As String
        Dim strSQL As String = ""
        strSQL &= "SELECT   VALUE" & vbCrLf
        strSQL &= "FROM     M_SYSTEM" & vbCrLf
        ' Doubling single quotes keeps the key word inside one SQL string literal, e.g. it's
        ' becomes 'it''s'.
        strSQL = strSQL & "WHERE    NAME = '" & Replace(strKeyWord, "'", "''") & "'"

        Return strSQL
    End Function

#End Region

End Module
