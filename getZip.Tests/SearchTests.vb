Imports System.IO
Imports System.Reflection
Imports System.Text

''' <summary>
''' Search, pick, copy and clear through frmGetZip, on Tokyo and Osaka used and their CSV files in
''' the data folder.
''' </summary>
Public Class SearchTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets its own database, form and CSV
    ''' files, all disposed after it.
    ''' </summary>
    Private ReadOnly db As New TestDb
    Private ReadOnly frm As frmGetZip

    Public Sub New()
        ' The flags are set before frmGetZip is created, so the form starts with Tokyo (13) and
        ' Osaka (27) in use.
        db.Execute("UPDATE M_PREF SET USE_FLAG = 1 WHERE PREFCODE IN (13, 27)")
        frm = New frmGetZip
        frm.Show()
        Dim sjis As Encoding = Encoding.GetEncoding("Shift_JIS")
        ' The files are written after Show, because showing the form is what makes the data
        ' folder. Each row has fifteen unheaded Shift_JIS fields, with the postcode third and the
        ' address split over the seventh to ninth.
        File.WriteAllText(Path.Combine(db.Folder, "data", "13tokyo.csv"),
            "13101,""100  "",""1000001"",""ﾄｳｷｮｳﾄ"",""ﾁﾖﾀﾞｸ"",""ﾁﾖﾀﾞ"",""東京都"",""千代田区"",""千代田"",0,0,0,0,0,0" & vbCrLf &
            "13101,""101  "",""1010021"",""ﾄｳｷｮｳﾄ"",""ﾁﾖﾀﾞｸ"",""ｿﾄｶﾝﾀﾞ"",""東京都"",""千代田区"",""外神田"",0,0,1,0,0,0" & vbCrLf &
            "13104,""160  "",""1600022"",""ﾄｳｷｮｳﾄ"",""ｼﾝｼﾞｭｸｸ"",""ｼﾝｼﾞｭｸ"",""東京都"",""新宿区"",""新宿"",0,0,1,0,0,0" & vbCrLf, sjis)
        File.WriteAllText(Path.Combine(db.Folder, "data", "27osaka.csv"),
            "27127,""530  "",""5300001"",""ｵｵｻｶﾌ"",""ｵｵｻｶｼｷﾀｸ"",""ｳﾒﾀﾞ"",""大阪府"",""大阪市北区"",""梅田"",0,0,1,0,0,0" & vbCrLf &
            "27128,""540  "",""5400002"",""ｵｵｻｶﾌ"",""ｵｵｻｶｼﾁｭｳｵｳｸ"",""ｵｵｻｶｼﾞｮｳ"",""大阪府"",""大阪市中央区"",""大阪城"",0,0,0,0,0,0" & vbCrLf, sjis)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        db.Dispose()
    End Sub

    Private Function Search(ByVal strPref As String, ByVal strZip As String, ByVal strAddress As String, ByVal strRuby As String) As String
        frm.ddlPref.Text = strPref
        frm.txtZip.Text = strZip
        frm.txtAddress.Text = strAddress
        frm.txtRuby.Text = strRuby
        frm.cmdSelect.PerformClick()
        Return frm.lblGetCount.Text
    End Function

    <Fact>
    Public Sub Search_OnePrefectureByPostcode()
        ' Of the Tokyo postcodes, 1000001 and 1010021 contain 100 but 1600022 does not, so two
        ' rows are counted.
        Assert.Equal("2件", Search("東京都", "100", "", ""))
        Assert.Equal(13, CInt(frm.ddlPref.CODE))
        ' The seven digits are shown as 3-4 with a hyphen, and the address joins the seventh to
        ' ninth fields.
        Assert.Equal("100-0001", frm.lstZip.Items(0).Text)
        Assert.Equal("東京都千代田区千代田", frm.lstZip.Items(0).SubItems(1).Text)
        Assert.Equal("101-0021", frm.lstZip.Items(1).Text)
    End Sub

    <Fact>
    Public Sub Search_AllPrefecturesByAddressWords_EveryWordMustMatch()
        ' A full-width space splits the words; 新宿区新宿 and 大阪市中央区大阪城 lack 田.
        Assert.Equal("3件", Search("全国", "", "区　田", ""))
        Assert.Equal({"100-0001", "101-0021", "530-0001"}, frm.lstZip.Items.Cast(Of ListViewItem).Select(Function(lvi) lvi.Text).ToArray())
    End Sub

    <Fact>
    Public Sub Search_ByReadingWords()
        ' A half-width space splits the reading words. ﾁﾖﾀﾞ fits both 千代田区 rows, but ｿﾄ fits only
        ' the 外神田 one, leaving one.
        Assert.Equal("1件", Search("全国", "", "", "ﾁﾖﾀﾞ ｿﾄ"))
        Assert.Equal("101-0021", frm.lstZip.Items(0).Text)
    End Sub

    <Fact>
    Public Sub Search_QuoteInAWordStaysInsideItsLiteral()
        ' If the quote were not kept inside the literal, the OR would match every row. A count of
        ' zero shows the text was searched for as written.
        Assert.Equal("0件", Search("全国", "", "区' OR '1' LIKE '1", ""))
    End Sub

    <Fact>
    Public Sub Search_WithAllBoxesBlank_WarnsAndLeavesTheList()
        Dim strCaption As String = Nothing
        ' A half-width and a full-width space both count as blank, so the form shows its warning
        ' box instead of searching.
        TestDb.OnDialog(Of Form)(Sub() Search("全国", " ", "", "　"),
            Sub(box)
                strCaption = box.Text
                box.Close()
            End Sub)
        Assert.Equal("郵便番号検索", strCaption)
        Assert.Equal("未検索", frm.lblGetCount.Text)
    End Sub

    <Fact>
    Public Sub Search_WithoutDataFolder_Fails()
        Directory.Delete(Path.Combine(db.Folder, "data"), True)
        ' With no data folder no CSV can be read, and the label shows the failure text instead of
        ' a count.
        Assert.Equal("データ取得失敗", Search("全国", "", "区", ""))
    End Sub

    <Fact>
    Public Sub PickCopyAndClear()
        Search("大阪府", "", "中央区", "")
        frm.lstZip.Items(0).Selected = True
        ' ListView has no PerformClick, so its protected OnClick is invoked to act on the selected
        ' row.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.lstZip, {EventArgs.Empty})
        ' The buttons hold the postcode with and without its mark, its two halves, the full
        ' address, and the address without the prefecture.
        Assert.Equal({"〒540-0002", "540-0002", "540", "0002", "大阪府大阪市中央区大阪城", "大阪市中央区大阪城"},
                     {frm.cmdZip0.Text, frm.cmdZip1.Text, frm.cmdZip2.Text, frm.cmdZip3.Text, frm.cmdPref.Text, frm.cmdCity.Text})

        frm.cmdCity.PerformClick()
        Assert.Equal("大阪市中央区大阪城", Clipboard.GetText())

        frm.cmdClear.PerformClick()
        Assert.Equal({"", "", "", "〒123-4567", "都道府県から", "市区町村から", "未検索"},
                     {frm.txtZip.Text, frm.txtAddress.Text, frm.txtRuby.Text, frm.cmdZip0.Text, frm.cmdPref.Text, frm.cmdCity.Text, frm.lblGetCount.Text})
        Assert.Equal(0, frm.lstZip.Items.Count)
    End Sub

End Class
