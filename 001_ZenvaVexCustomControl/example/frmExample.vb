Imports ZenvaVex.CustomControl
Imports ZenvaVex.CustomControl.DataBase.SQLite

''' <summary>
''' One short example of ZenvaVex.CustomControl:
''' ZenvaVexExample.exe &lt;SQLite file&gt; &lt;password&gt; &lt;SQL of a code and a name column&gt;
''' shows the rows in a cctListView and the names in a cctComboBoxSQLite, beside a cctTextBox.
''' </summary>
Public Class frmExample
    Inherits Form

    Private lstData As New cctListView
    Private ddlData As New cctComboBoxSQLite
    Private txtData As New cctTextBox

    Public Shared Sub Main(ByVal args() As String)
        Application.Run(New frmExample(args(0), args(1), args(2)))
    End Sub

    Public Sub New(ByVal strFile As String, ByVal strPassword As String, ByVal strSQL As String)
        Me.Text = "ZenvaVex.CustomControl"
        Me.ClientSize = New Size(400, 260)
        ddlData.SetBounds(8, 8, 180, 21)
        txtData.SetBounds(196, 8, 196, 20)
        lstData.SetBounds(8, 36, 384, 216)
        lstData.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.AddRange({ddlData, txtData, lstData})

        Dim typField(1) As cctListView.g_typField
        typField(0).setValue("コード", HorizontalAlignment.Right, 60, "colCode")
        typField(1).setValue("名称", HorizontalAlignment.Left, 100, "colName")
        lstData.Fields = typField
        lstData.AdjustColumn = 1

        lstData.FNM = strFile
        lstData.PWD = strPassword
        lstData.SQL = strSQL
        ddlData.FNM = strFile
        ddlData.PWD = strPassword
        ddlData.SQL = strSQL
    End Sub

End Class
