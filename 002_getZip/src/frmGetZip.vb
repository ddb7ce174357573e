' Looks up postal codes. Prefecture data comes from the M_PREF table in a database file opened
' through conSQLite, while the postal records are read from one CSV file per prefecture in a
' configured data folder, using SQL built from the three search boxes. Load creates the shared
' g_objSQLite object and the folders, then sets up the dropdown and the list. A search looks up
' each prefecture's CSV file name in M_PREF, runs the built query through a conCSV object and
' shows the rows in lstZip. Clicking a row fills six caption buttons, and clicking any of those
' buttons copies its caption to the clipboard.
Imports ZenvaVex
Imports ZenvaVex.Database
Imports ZenvaVex.CustomControl
Imports ZenvaVex.CustomControl.DataBase.SQLite

Public Class frmGetZip

    Private Const mcst_strProgramID As String = "getZip"
    Private Const mcst_strProgramName As String = "郵便番号検索"
    ''' <summary>
    ''' The same file name and password are given both to the shared g_objSQLite object and to the
    ''' ddlPref control, so the two read the same database.
    ''' </summary>
    Private Const mcst_strFileName As String = ".\zip.db"
    Private Const mcst_strPassword As String = "YOUR_DB_PASSWORD"

    ''' <summary>
    ''' Holds the dropdown text while the prefecture dialog is open, so the selection can be put
    ''' back after the list is rebuilt.
    ''' </summary>
    Private m_strSelectedPref As String            '選択都道府県名を退避
    ''' <summary>
    ''' Created again on each search for the data folder that is current at that moment.
    ''' </summary>
    Private m_objCSV As conCSV

    '---------------------------------------------
    '発生イベント：フォーム（MDIの場合、メンバ）   
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：
    '---------------------------------------------
    Private Sub frmGetZip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load creates g_objSQLite before anything else, because the search methods and
        ' mfnc_strCsvFileName query through it.
        Dim strFolder As String
        Dim strWork As String

        Me.Text = mcst_strProgramName

        '必要なオブジェクトをインスタンス化
        g_objSQLite = New conSQLite(mcst_strFileName, mcst_strPassword, True)

        Call msub_setDdl()                             '対象検索項目のドロップダウンリストを初期化
        Call msub_setListView()

        'システムから参照するフォルダーが存在しない場合は生成
        strWork = gfnc_strGetSystem("ワークフォルダー")
        ' Dir with the Directory attribute returns an empty result when the folder does not exist,
        ' so only a missing folder is created. Each folder path comes from the system settings by
        ' its key.
        If Dir(strWork, FileAttribute.Directory) = "" Then
            MkDir(strWork)
        End If

        strFolder = gfnc_strGetSystem("データフォルダー")
        If Dir(strFolder, FileAttribute.Directory) = "" Then
            MkDir(strFolder)
        End If
    End Sub

    '---------------------------------------------
    '発生イベント：一覧   
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：検索用一覧ボックスの設定
    '---------------------------------------------
    Private Sub msub_setListView()
        ' Sets up five columns in the same order as the five columns that mfnc_sqlGetData selects:
        ' zip, full place name, reading, city onward, and place only. The last two have width 0,
        ' so they stay hidden but can still be read from SubItems in lstZip_Click.
        Dim typField() As cctListView.g_typField = Nothing
        ReDim typField(4)

        'フィールド（項目）設定
        '    (ヘッダー,                  表示位置,                          幅, データフィールド名
        typField(0).setValue("郵便番号", HorizontalAlignment.Center, 50, "colZip")
        typField(1).setValue("地名", HorizontalAlignment.Left, 300, "colAdrs")
        typField(2).setValue("フリガナ", HorizontalAlignment.Left, 200, "colRuby")
        typField(3).setValue("市区町村名から", HorizontalAlignment.Left, 0, "colAdrs")    '非表示フィールド
        typField(4).setValue("地名のみ", HorizontalAlignment.Left, 0, "colAdrs")    '非表示フィールド

        lstZip.Fields = typField
        lstZip.AdjustColumn = 1
    End Sub

    '---------------------------------------------
    '発生イベント：オプションorショートカットキー   
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：対象都道府県選択画面表示
    '---------------------------------------------
    Private Sub mnuSelectPref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectPref.Click
        '選択中の都道府県名を退避
        m_strSelectedPref = ddlPref.Text
        '低層画面のアイコンは、同じアイコン
        frmPref.Icon = Me.Icon

        'フォーム表示
        frmPref.ShowDialog()
        ' The dialog is shown modally, so Dispose runs only after it closes. The form is then
        ' rebuilt from scratch on its next use.
        frmPref.Dispose()

        '再描画するのはドロップダウンリストだけ・・・
        Call msub_setDdl()

        'クライアント上部にある対象検索項目を初期化
        ddlPref.Text = m_strSelectedPref
    End Sub

    '---------------------------------------------
    '発生イベント：終了ボタン
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：クライアント終了
    '---------------------------------------------
    Private Sub mnuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
        Me.Close()
    End Sub

    '---------------------------------------------
    '発生イベント：バージョン情報
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：共通部品に制御を移し終了
    '---------------------------------------------
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frm As New frmAbout

        frm.Icon = Me.Icon

        frm.ProgramName = mcst_strProgramName
        frm.Version = "3.0.0"
        frm.VersionLink = "http://blog.example/entry-62.html"
        frm.Copyright = "ZENVAVEX 2009-2011"
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：対象都道府県ドロップダウンリストを設定
    '---------------------------------------------
    Private Sub msub_setDdl()

        ' This query has no PREFCODE >= 1 filter. Any code-0 row with USE_FLAG = 1 therefore
        ' appears in the dropdown, and choosing it sends mfnc_blnGetData down the all-prefecture
        ' branch.
        ddlPref.FNM = mcst_strFileName
        ddlPref.PWD = mcst_strPassword
        ddlPref.SQL = mfnc_sqlGetPref()
    End Sub

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：なし
    '戻り概要　　：対象都道府県ドロップダウンリスト用SELECT文
    '解説　　　　：
    '---------------------------------------------
    Private Function mfnc_sqlGetPref() As String
        Dim strWork As String = ""

        'SELECT文を作成
        strWork &= "SELECT   PREFCODE" & vbCrLf
        strWork &= "        ,PREFNAME" & vbCrLf
        strWork &= "FROM     M_PREF" & vbCrLf
        strWork &= "WHERE    USE_FLAG = 1" & vbCrLf
        strWork &= "ORDER BY PREFCODE"

        Return strWork
    End Function

    '---------------------------------------------
    '発生イベント：クリアボタン
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：入力内容および抽出リストのクリア
    '---------------------------------------------
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        '入力項目クリア
        txtZip.Text = ""
        txtAddress.Text = ""
        txtRuby.Text = ""

        '抽出結果クリア(郵便番号貼り付けボタン)
        cmdZip0.Text = "〒123-4567"
        cmdZip1.Text = "123-4567"
        cmdZip2.Text = "123"
        cmdZip3.Text = "4567"
        cmdPref.Text = "都道府県から"
        cmdCity.Text = "市区町村から"

        '抽出結果クリア(郵便番号リスト)
        lstZip.ViewData = Nothing

        '抽出件数クリア
        lblGetCount.Text = "未検索"
    End Sub

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：郵便番号情報抽出
    '---------------------------------------------
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        '数字を入力した項目が1件もない場合は警告して終了
        If txtZip.Text.Trim.Length + txtAddress.Text.Trim.Length + txtRuby.Text.Trim.Length <= 0 Then
            ' The three trimmed lengths are added up, so the search is refused only when every box
            ' is empty or holds only spaces.
            MsgBox("膨大なデータが抽出されてしまいます。" & vbCrLf & "何らかの条件を指定してください", vbCritical, mcst_strProgramName)
            Exit Sub
        End If

        'データ取得
        If mfnc_blnGetData() Then
            '正常取得であれば抽出件数表示
            lblGetCount.Text = Format(lstZip.Items.Count, "#,##0") & "件"
        Else
            '異常
            lblGetCount.Text = "データ取得失敗"
        End If
    End Sub

    '---------------------------------------------
    '発生イベント：なし 
    '引渡し概要　：なし
    '戻り概要　　：True:成功 False:失敗
    '解説　　　　：検索条件リストから抽出して表示リスト作成
    '---------------------------------------------
    Private Function mfnc_blnGetData() As Boolean
        Dim idxPref As Integer                'ループカウンタ
        Dim idxData As Integer                'ループカウンタ
        Dim blnRtn As Boolean = False

        Dim strFolder As String             '郵便番号CSVファイル格納フォルダー名
        Dim dtbPref As DataTable            '対象都道府県コードテーブル
        Dim dtbAll As DataTable             '全都道府県まとめテーブル
        Dim dtbGet As DataTable             '都道府県テーブル
        Dim rowAdd As DataRow

        '郵便番号CSVファイル格納フォルダー名を取得して確認
        strFolder = gfnc_strGetSystem("データフォルダー")

        Try
            ' If the data folder is missing, nothing is read and the function returns False.
            If Dir(strFolder, FileAttribute.Directory) <> "" Then
                'オブジェクトインスタンス化
                m_objCSV = New conCSV(strFolder, "NO", False)

                '選択中の都道府県コードを取得
                If ddlPref.CODE = 0 Then
                    '全都道府県が対象の場合について、個別に都道府県データ取得後、まとめて一覧表示
                    dtbGet = Nothing
                    dtbAll = Nothing

                    '対象都道府県コードビュー作成
                    dtbPref = g_objSQLite.gfnc_getDataTable(mfnc_sqlGetPrefCode)

                    '個別都道府県ごとにループ
                    For idxPref = 0 To dtbPref.Rows.Count - 1
                        '都道府県データを取得
                        dtbGet = m_objCSV.gfnc_getDataTable(mfnc_sqlGetData(dtbPref.Rows(idxPref)(0)))

                        ' A prefecture whose query returns Nothing is skipped.
                        If Not dtbGet Is Nothing Then
                            '2件目以降の取得時は追加
                            If dtbAll Is Nothing Then
                                '初回取得であれば参照
                                dtbAll = dtbGet
                            Else
                                '取得データの件数分追加
                                For idxData = 0 To dtbGet.Rows.Count - 1
                                    rowAdd = dtbAll.NewRow
                                    rowAdd(0) = dtbGet.Rows(idxData)(0)
                                    rowAdd(1) = dtbGet.Rows(idxData)(1)
                                    rowAdd(2) = dtbGet.Rows(idxData)(2)
                                    rowAdd(3) = dtbGet.Rows(idxData)(3)
                                    rowAdd(4) = dtbGet.Rows(idxData)(4)

                                    dtbAll.Rows.Add(rowAdd)
                                Next
                            End If
                        End If
                    Next

                    ' If no prefecture returned a table, dtbAll is still Nothing and the list is
                    ' cleared.
                    lstZip.ViewData = dtbAll
                Else
                    '選択された都道府県の郵便データを表示
                    lstZip.ViewData = m_objCSV.gfnc_getDataTable(mfnc_sqlGetData(ddlPref.CODE))
                End If

                ' Any exception thrown while reading is caught above and ignored, so the caller
                ' sees only False.
                blnRtn = True
            End If
        Catch ex As Exception

        End Try

        Return blnRtn
    End Function

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：対象都道府県コード抽出用SQL
    '---------------------------------------------
    Private Function mfnc_sqlGetPrefCode() As String
        Dim strSql As String = ""

        strSql &= "SELECT   PREFCODE" & vbCrLf
        strSql &= "FROM     M_PREF" & vbCrLf
        strSql &= "WHERE    USE_FLAG = 1" & vbCrLf
        ' Excludes codes below 1, so the all-prefecture entry is never queried as a file of its
        ' own.
        strSql &= " AND     PREFCODE >= 1" & vbCrLf
        strSql &= "ORDER BY PREFCODE"

        Return strSql
    End Function

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：対象都道府県コード
    '戻り概要　　：検索用ビューから該当レコード抽出
    '解説　　　　：カンマ区切りのCSVを郵便番号順で並び替えて取得
    '---------------------------------------------
    Private Function mfnc_sqlGetData(ByVal intPrefCode As Integer) As String
        Dim idx As Integer
        Dim arrayStrWord() As String = Nothing
        Dim strSql As String = ""
        Dim strWork As String = ""

        ' Turns the seven-digit code into the form with a hyphen: "1234567" becomes "123-4567".
        ' lstZip_Click depends on that hyphen to split the code.
        strSql &= "SELECT   LEFT([F3], 3) & '-' & MID([F3], 4)" & vbCrLf
        strSql &= "        ,[F7] & [F8] & [F9]" & vbCrLf
        strSql &= "        ,[F4] & [F5] & [F6]" & vbCrLf
        strSql &= "        ,[F8] & [F9]" & vbCrLf             '市区町村名のみ（市区町村名から表示用）
        strSql &= "        ,[F9]" & vbCrLf                    '地名（地名のみ表示用）
        ' The table name is the CSV file name stored in M_PREF for the given prefecture.
        strSql &= "FROM     [" & mfnc_strCsvFileName(intPrefCode) & "]" & vbCrLf

        'テキストボックスに入力があれば制限を付加
        If txtZip.Text.Trim.Length > 0 Then
            ' Every condition starts with the same nine-character prefix, " AND" plus five spaces,
            ' and single quotes in user text are doubled so they stay inside the literal.
            strWork &= " AND     [F3] LIKE '%" & txtZip.Text.Trim.Replace("'", "''") & "%'" & vbCrLf
        End If

        '複数検索対応のため、スペース（半角、全角）で区切られた単語ごとに検索
        If txtAddress.Text.Trim.Length > 0 Then
            '全角スペースを半角に読み替え
            arrayStrWord = txtAddress.Text.Trim.Replace("　", " ").Split(" "c)

            '”AND”によるSQL文の生成
            For idx = 0 To arrayStrWord.Length - 1
                strWork &= " AND     [F7] & [F8] & [F9] LIKE '%" & arrayStrWord(idx).Replace("'", "''") & "%'" & vbCrLf
            Next
        End If

        '複数検索対応のため、スペース（半角、全角）で区切られた単語ごとに検索
        If txtRuby.Text.Trim.Length > 0 Then
            '全角スペースを半角に読み替え
            arrayStrWord = txtRuby.Text.Trim.Replace("　", " ").Split(" "c)

            '”AND”によるSQL文の生成
            For idx = 0 To arrayStrWord.Length - 1
                strWork &= " AND     [F4] & [F5] & [F6] LIKE '%" & arrayStrWord(idx).Replace("'", "''") & "%'" & vbCrLf
            Next
        End If

        ' Mid from position 9 drops the first eight characters, " AND" and four spaces. For
        ' example, " AND     [F3] LIKE..." becomes " [F3] LIKE...", which is then added after
        ' WHERE.
        If strWork.Length > 0 Then
            '検索条件を作成
            strSql &= "WHERE    " & Mid(strWork, 9)
        End If

        strSql &= "ORDER BY [F3]"

        Return strSql
    End Function

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：対象都道府県コード
    '戻り概要　　：CSVファイル名
    '解説　　　　：対象都道府県のCSVファイル名取得
    '---------------------------------------------
    Private Function mfnc_strCsvFileName(ByVal intPrefCode As Integer) As String
        Dim dtbGet As DataTable
        Dim strFileName As String = ""

        dtbGet = g_objSQLite.gfnc_getDataTable(mfnc_sqlCsvFileName(intPrefCode))

        If Not dtbGet Is Nothing Then
            ' Uses the first column of the first row only.
            strFileName = dtbGet.Rows(0)(0).ToString
        End If

        Return strFileName
    End Function

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：対象都道府県コード
    '戻り概要　　：対象都道府県CSVファイル名検索用SELECT文
    '解説　　　　：
    '---------------------------------------------
    Private Function mfnc_sqlCsvFileName(ByVal intPrefCode As Integer) As String
        Dim strSql As String = ""

        strSql &= "SELECT   CSV_FILE" & vbCrLf
        strSql &= "FROM     M_PREF" & vbCrLf
        ' The code is an Integer, so it is placed into the SQL as a plain number without quotes.
        strSql &= "WHERE    PREFCODE = " & intPrefCode

        Return strSql
    End Function

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：リスト選択時に切り貼りボタンに反映
    '---------------------------------------------
    Private Sub lstZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstZip.Click

        Dim strArray() As String = Nothing
        '郵便番号切り貼りボタンを設定

        '全角
        cmdZip0.Text = "〒" & lstZip.SelectedItems(0).SubItems(0).Text

        '桁毎
        cmdZip1.Text = lstZip.SelectedItems(0).SubItems(0).Text

        '上3桁、下4桁に分割
        strArray = lstZip.SelectedItems(0).SubItems(0).Text.Split("-")
        cmdZip2.Text = strArray(0)
        cmdZip3.Text = strArray(1)

        '都道府県
        cmdPref.Text = lstZip.SelectedItems(0).SubItems(1).Text

        '市区町村まで
        cmdCity.Text = lstZip.SelectedItems(0).SubItems(3).Text
    End Sub

    '---------------------------------------------
    '発生イベント：なし
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：未使用
    '---------------------------------------------
    Private Sub mnuGetData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    '---------------------------------------------
    '発生イベント：なし(ブログ)
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：ご意見ご要望先ブログの表示
    '---------------------------------------------
    Private Sub mnuDemand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDemand.Click
        ' Opens the feedback page in the browser that the system uses by default.
        System.Diagnostics.Process.Start("http://blog.example/entry-62.html")
    End Sub

    '---------------------------------------------
    '発生イベント：目次
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：操作マニュアル表示
    '---------------------------------------------
    Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContents.Click
        ' Opens the manual with the program the system associates with that address.
        System.Diagnostics.Process.Start("http://help.example/getZip_2_0/getZip_Manual_2_0.pdf")
    End Sub

    '---------------------------------------------
    '発生イベント：郵便番号切り貼りボタン
    '引渡し概要　：なし
    '戻り概要　　：なし
    '解説　　　　：クリックされた郵便番号をクリップボードにコピー
    '---------------------------------------------
    Private Sub cmdZip0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                              Handles cmdZip0.Click, cmdZip1.Click, cmdZip2.Click, cmdZip3.Click, cmdPref.Click, cmdCity.Click

        'クリップボードにコピー
        Clipboard.SetDataObject(sender.Text)
    End Sub
End Class
