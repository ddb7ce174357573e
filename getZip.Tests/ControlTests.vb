Imports System.Drawing
Imports System.Reflection
Imports ZenvaVex.CustomControl
Imports ZenvaVex.CustomControl.DataBase.SQLite

''' <summary>
''' The library's controls on a form of their own.
''' </summary>
Public Class ControlTests

    <Fact>
    Public Sub ListView_ReadsRowsThroughFnmPwdSqlAndStretchesItsColumn()
        Using db As New TestDb, frm As New Form, lst As New cctListView
            frm.Controls.Add(lst)
            ' This width is what the stretched column's size is computed from.
            lst.Width = 500
            Dim typField(1) As cctListView.g_typField
            typField(0).setValue("コード", HorizontalAlignment.Right, 60, "colCode")
            typField(1).setValue("名称", HorizontalAlignment.Left, 100, "colName")
            lst.Fields = typField
            lst.AdjustColumn = 1
            frm.Show()
            lst.FNM = ".\zip.db"
            lst.PWD = TestDb.Password
            ' Setting SQL last starts the read once the file, key and query are all present. The
            ' two earlier sets read nothing while SQL is still empty.
            lst.SQL = "SELECT PREFCODE, PREFNAME FROM M_PREF WHERE PREFCODE BETWEEN 45 AND 47"

            Assert.Equal({"宮崎県", "鹿児島県", "沖縄県"}, lst.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.SubItems(1).Text).ToArray())
            ' Column 1 takes the width left after column 0's 60 and a 20-pixel allowance: 500 − 60
            ' − 20 = 420.
            Assert.Equal(500 - 60 - 20, lst.Columns(1).Width)

            ' A NULL cell is shown blank; 0 is shown as 0.
            lst.SQL = "SELECT NULL, USE_FLAG FROM M_PREF WHERE PREFCODE = 47"
            Assert.Equal({"", "0"}, {lst.Items(0).Text, lst.Items(0).SubItems(1).Text})
        End Using
    End Sub

    <Fact>
    Public Sub ComboBox_ListsColumnOneAndGivesColumnZeroAsCode()
        Using db As New TestDb, frm As New Form, ddl As New cctComboBoxSQLite
            frm.Controls.Add(ddl)
            frm.Show()
            ddl.FNM = ".\zip.db"
            ddl.PWD = TestDb.Password
            ddl.SQL = "SELECT PREFCODE, PREFNAME FROM M_PREF WHERE PREFCODE IN (0, 13, 47) ORDER BY PREFCODE"

            Assert.Equal(3, ddl.Items.Count)
            ' The first row, code 0, is selected as soon as the data source is set.
            Assert.Equal("全国", ddl.Text)
            ddl.Text = "沖縄県"
            ' Setting Text selects the matching item, and CODE returns that row's column 0. It is
            ' an Int64 boxed as Object, hence CInt.
            Assert.Equal(47, CInt(ddl.CODE))
        End Using
    End Sub

    <Fact>
    Public Sub TextBox_RefusesListedCharactersAndColoursItsFocus()
        Using frm As New Form, txt As New cctTextBox, txtOther As New cctTextBox
            txt.BlackList = "x"
            ' This white is the colour that Enter saves and Leave restores at the end of the test.
            txt.BackColor = Color.White
            frm.Controls.AddRange({txt, txtOther})
            frm.Show()
            txt.Focus()
            Assert.Equal(Color.Yellow, txt.BackColor)

            ' x is on the black list, so the key is refused and the box turns clrError's default
            ' pink.
            Assert.True(Press(txt, "x"c))
            Assert.Equal(Color.Pink, txt.BackColor)
            Assert.False(Press(txt, "a"c))
            Assert.Equal(Color.Yellow, txt.BackColor)

            txt.WhiteList = "0123456789"
            ' With a white list set, a letter outside it is refused even though the black list
            ' lacks it.
            Assert.True(Press(txt, "a"c))
            Assert.False(Press(txt, "7"c))

            txtOther.Focus()
            Assert.Equal(Color.White, txt.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' Types one character into the box; True when the box refused it.
    ''' </summary>
    Private Function Press(ByVal txt As cctTextBox, ByVal chr As Char) As Boolean
        Dim e As New KeyPressEventArgs(chr)
        ' OnKeyPress is protected, so it is called through reflection. It raises KeyPress, which
        ' cctTextBox handles by setting Handled.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txt, {e})
        Return e.Handled
    End Function

End Class
