' Drives the prefecture selection dialog from two SQLite tables through the shared g_objSQLite
' object. On load, rows of T_DISTRICT_PREF joined to M_PREF set the 47 prefecture boxes, plus any
' region box whose prefectures are all in use. Each box that becomes ticked is coloured by how old
' its GET_DATE is. Region boxes copy their state onto their own prefecture boxes, which then
' recolour themselves, so one click can raise up to eight further events. Saving runs two separate
' transactions in order: first the USE_FLAG updates built from the boxes, then, only after that
' commits, the download pass, which reads USE_FLAG back from M_PREF rather than from the boxes.
' Archives are fetched with WebClient and unpacked by LhaExtractArchive through the unlha32 DLL
' declared in the class, and any exception it throws rolls the second transaction back.
Imports System.IO

''' <summary>
''' Dialog where the user ticks prefectures one by one or by region. Saving writes USE_FLAG to
''' M_PREF for all 47 codes ('299912' as GET_DATE of unticked ones), then downloads and extracts the
''' archive of each ticked prefecture, stamping its GET_DATE, and deletes the files of each unticked
''' one.
''' </summary>
Public Class frmPref

    '---プロパティ------------------------------------------------------------------
    Const mcst_strProgramName As String = "都道府県選択"

    '---Win32API定義---------------------------------------------------------------
    Private Declare Function UnlhaGetVersion Lib "unlha32" Alias "UnlhaGetVersion" () As UShort
    ' バージョン情報の取得
    Private Declare Function UnlhaGetRunning Lib "unlha32" Alias "UnlhaGetRunning" () As Boolean
    'DLLの常駐の有無を返す
    Private Declare Function UnlhaCheckArchive Lib "unlha32" Alias "UnlhaCheckArchive" (ByVal szFileName As String, ByVal iMode As Integer) As Boolean
    'アーカイバファイルのファイル形式を調べて、LZHファイルか否かを返す
    '第一引数に書庫名を指定し、第二引数にモードを指定する
    'モードは0です。後は予約のため0を指定
    'LZHファイルであればTrue、LZHファイル以外であればFalseを返す
    Private Declare Function Unlha Lib "unlha32" Alias "Unlha" (ByVal hwnd As Integer, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Integer) As Integer
    '解凍するためのAPI宣言

    '---フォームロード時の処理-----------------------------------------------------
    Private Sub frmPref_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = mcst_strProgramName                                               'キャプションセット

        '-----------------------------------------------------------------------------
        If Not mfnc_blnGetData() Then                                               '選択都道府県選択DB取得
            ' A failed read, including an exception shown by mfnc_blnGetData, closes the dialog
            ' while it is loading.
            Me.Close()                                                              'エラーの場合Formを閉じる
        End If

    End Sub

    '選択都道府県選択DB取得
    Private Function mfnc_blnGetData() As Boolean
        ' Stays False unless every row is processed without an exception; a Nothing table still
        ' counts as success and leaves the boxes untouched.
        Dim blnRtn As Boolean = False

        Try
            Dim objData As DataTable                                                'DataTableオブジェクト
            ' The rows arrive ordered by district and then prefecture, which the grouping below
            ' needs: a district's rows must be contiguous for its region box to be judged once.
            objData = g_objSQLite.gfnc_getDataTable(mfnc_sqlGetData())              '選択都道府県選択DB取得
            If Not objData Is Nothing Then

                ' Holds the district of the group being read; 0 means no group has started yet, so
                ' the first row's change of district ticks nothing.
                Dim intTempDistCode As Integer = 0                                  '地方コードTemp
                ' Stays True while every row seen in the current district has USE_FLAG 1, and
                ' drops to False at the first other value.
                Dim blnIsChecked As Boolean = True                                  '地方内のﾁｪｯｸBox.checkedチェック用
                Dim blnTempChk As Boolean = False                                   'ﾁｪｯｸボックス操作用Temp
                Dim intTempCode As Integer                                          'チェックボックス操作用Temp

                With objData

                    Dim intIdx As Integer
                    For intIdx = 0 To .Rows.Count - 1                               'オブジェクトデータテーブル値実行
                        'チェックボックス値表示
                        If intTempDistCode <> .Rows(intIdx).Item(0) Then
                            ' A new district starts here, so the previous one is complete.
                            ' Example: if all rows for district 1 carry USE_FLAG 1, the first
                            ' district-2 row finds the flag True and ticks chkTohoku, whose
                            ' handler sets chk01–chk07 True; they are already ticked, so no
                            ' further events fire.
                            If blnIsChecked And intTempDistCode <> 0 Then           '初期値を飛ばしてcheckedの値を操作する
                                Select Case intTempDistCode
                                    Case Is = 1
                                        chkTohoku.Checked = True
                                    Case Is = 2
                                        chkKanto.Checked = True
                                    Case Is = 3
                                        chkHokuriku.Checked = True
                                    Case Is = 4
                                        chkTokai.Checked = True
                                    Case Is = 5
                                        chkKinki.Checked = True
                                    Case Is = 6
                                        chkChugoku.Checked = True
                                    Case Is = 7
                                        chkShikoku.Checked = True
                                    Case Is = 8
                                        chkKyusyu.Checked = True
                                End Select
                            Else
                                ' Either way the flag starts True for the new district; in the
                                ' ticking branch it is already True.
                                blnIsChecked = True
                            End If
                            intTempDistCode = .Rows(intIdx).Item(0)
                        End If

                        ' USE_FLAG is the fourth column; any value other than 1 unticks the box
                        ' and marks the whole district as not fully in use.
                        If .Rows(intIdx).Item(3) = 1 Then
                            blnTempChk = True
                        Else
                            blnTempChk = False
                            blnIsChecked = False
                        End If

                        'チェックボックス操作
                        intTempCode = .Rows(intIdx).Item(1)     '取得したPREFCODE
                        ' Ticking a box raises chk01_CheckedChanged, which runs one M_PREF query
                        ' to pick the colour. Setting False on a box that is already unticked
                        ' raises nothing. A PREFCODE outside 1–47 gives Nothing here; the
                        ' exception's message is shown, and the dialog closes.
                        Me.mfnc_objCheckBox(intTempCode).Checked = blnTempChk
                    Next intIdx
                    ' No group follows the last one (九州・沖縄), so it is judged here.
                    If blnIsChecked And intTempDistCode = 8 Then chkKyusyu.Checked = True

                End With
            End If
            blnRtn = True
        Catch e As Exception
            ' The error is shown here, and the False return makes the Load handler close the form.
            MsgBox(e.Message, MsgBoxStyle.Critical, mcst_strProgramName)
        End Try

        Return blnRtn
    End Function

    '選択都道府県選択DB取得SQL
    Private Function mfnc_sqlGetData() As String
        Dim strSQL As String = ""
        ' Inner join, so a prefecture with no T_DISTRICT_PREF row is not set on load; the column
        ' order 0–3 is what mfnc_blnGetData reads by index.
        strSQL &= "SELECT   T.DISTRICTCODE" & vbCrLf
        strSQL &= "        ,T.PREFCODE" & vbCrLf
        strSQL &= "        ,P.GET_DATE" & vbCrLf
        strSQL &= "        ,P.USE_FLAG" & vbCrLf
        strSQL &= "FROM     T_DISTRICT_PREF T" & vbCrLf
        strSQL &= "        ,M_PREF          P" & vbCrLf
        strSQL &= "WHERE    T.PREFCODE = P.PREFCODE" & vbCrLf
        strSQL &= "ORDER BY T.DISTRICTCODE" & vbCrLf
        strSQL &= "        ,T.PREFCODE"
        mfnc_sqlGetData = strSQL
    End Function

    '---ツリーボタンチェック変更----------------------------------------------------
    '北海道・東北
    Private Sub chkTohoku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTohoku.CheckedChanged
        ' The eight groups use fixed ranges 1–7, 8–14, 15–20, 21–24, 25–30, 31–35, 36–39 and
        ' 40–47, while mfnc_blnGetData ticks a region box from T_DISTRICT_PREF's grouping, so the
        ' two must agree. Unticking a single prefecture box does not feed back into its region
        ' box.
        chk01.Checked = chkTohoku.Checked
        chk02.Checked = chkTohoku.Checked
        chk03.Checked = chkTohoku.Checked
        chk04.Checked = chkTohoku.Checked
        chk05.Checked = chkTohoku.Checked
        chk06.Checked = chkTohoku.Checked
        chk07.Checked = chkTohoku.Checked
    End Sub
    '関東
    Private Sub chkKanto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKanto.CheckedChanged
        chk08.Checked = chkKanto.Checked
        chk09.Checked = chkKanto.Checked
        chk10.Checked = chkKanto.Checked
        chk11.Checked = chkKanto.Checked
        chk12.Checked = chkKanto.Checked
        chk13.Checked = chkKanto.Checked
        chk14.Checked = chkKanto.Checked
    End Sub
    '甲信越・北陸
    Private Sub chkHokuriku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHokuriku.CheckedChanged
        chk15.Checked = chkHokuriku.Checked
        chk16.Checked = chkHokuriku.Checked
        chk17.Checked = chkHokuriku.Checked
        chk18.Checked = chkHokuriku.Checked
        chk19.Checked = chkHokuriku.Checked
        chk20.Checked = chkHokuriku.Checked
    End Sub
    '東海
    Private Sub chkTokai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTokai.CheckedChanged
        chk21.Checked = chkTokai.Checked
        chk22.Checked = chkTokai.Checked
        chk23.Checked = chkTokai.Checked
        chk24.Checked = chkTokai.Checked
    End Sub
    '近畿
    Private Sub chkKinki_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKinki.CheckedChanged
        chk25.Checked = chkKinki.Checked
        chk26.Checked = chkKinki.Checked
        chk27.Checked = chkKinki.Checked
        chk28.Checked = chkKinki.Checked
        chk29.Checked = chkKinki.Checked
        chk30.Checked = chkKinki.Checked
    End Sub
    '中国
    Private Sub chkChugoku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChugoku.CheckedChanged
        chk31.Checked = chkChugoku.Checked
        chk32.Checked = chkChugoku.Checked
        chk33.Checked = chkChugoku.Checked
        chk34.Checked = chkChugoku.Checked
        chk35.Checked = chkChugoku.Checked
    End Sub
    '四国
    Private Sub chkShikoku_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShikoku.CheckedChanged
        chk36.Checked = chkShikoku.Checked
        chk37.Checked = chkShikoku.Checked
        chk38.Checked = chkShikoku.Checked
        chk39.Checked = chkShikoku.Checked
    End Sub
    '九州・沖縄
    Private Sub chkKyusyu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKyusyu.CheckedChanged
        chk40.Checked = chkKyusyu.Checked
        chk41.Checked = chkKyusyu.Checked
        chk42.Checked = chkKyusyu.Checked
        chk43.Checked = chkKyusyu.Checked
        chk44.Checked = chkKyusyu.Checked
        chk45.Checked = chkKyusyu.Checked
        chk46.Checked = chkKyusyu.Checked
        chk47.Checked = chkKyusyu.Checked
    End Sub

    '---個別ボタンチェック変更------------------------------------------------------
    Private Sub chk01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk01.CheckedChanged, chk02.CheckedChanged, chk03.CheckedChanged, chk04.CheckedChanged, chk05.CheckedChanged _
        , chk06.CheckedChanged, chk07.CheckedChanged, chk08.CheckedChanged, chk09.CheckedChanged, chk10.CheckedChanged, chk11.CheckedChanged _
        , chk12.CheckedChanged, chk13.CheckedChanged, chk14.CheckedChanged, chk15.CheckedChanged, chk16.CheckedChanged, chk17.CheckedChanged _
        , chk18.CheckedChanged, chk19.CheckedChanged, chk20.CheckedChanged, chk21.CheckedChanged, chk22.CheckedChanged, chk23.CheckedChanged _
        , chk24.CheckedChanged, chk25.CheckedChanged, chk26.CheckedChanged, chk27.CheckedChanged, chk28.CheckedChanged, chk29.CheckedChanged _
        , chk30.CheckedChanged, chk31.CheckedChanged, chk32.CheckedChanged, chk33.CheckedChanged, chk34.CheckedChanged, chk35.CheckedChanged _
        , chk36.CheckedChanged, chk37.CheckedChanged, chk38.CheckedChanged, chk39.CheckedChanged, chk40.CheckedChanged, chk41.CheckedChanged _
        , chk42.CheckedChanged, chk43.CheckedChanged, chk44.CheckedChanged, chk45.CheckedChanged, chk46.CheckedChanged, chk47.CheckedChanged

        ' sender is late-bound, which needs Option Strict Off; its Tag is converted to the Integer
        ' PREFCODE for the colour query, so each tick costs one database read.
        If sender.checked Then
            sender.backcolor = mfnc_clrChkData(sender.tag)
        Else
            ' Nothing for a Color is Color.Empty, which returns the box to its default background.
            sender.backcolor = Nothing
        End If

    End Sub

    '---登録ボタンClick------------------------------------------------------------
    Private Sub cmdEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntry.Click
        ' Receives each UPDATE's result; if the loop stops early it stays False and drives the
        ' rollback below.
        Dim blnIsExecuted As Boolean = False                                    '実行可否用

        ' If the transaction cannot begin, the click does nothing and shows no message.
        If g_objSQLite.gfnc_blnBeginTransaction() = True Then                   'トランザクション開始
            '反映用のSQL文を実行
            Dim i As Integer
            ' Codes 1–47 all map to a box in mfnc_objCheckBox, so every statement has a box to
            ' read.
            For i = 1 To 47
                blnIsExecuted = g_objSQLite.gfnc_blnExecute(mfnc_sqlRepData(i)) '反映するSQL文実行
                If Not blnIsExecuted Then
                    Exit For
                End If
            Next i

            ' Both must hold: the end call's own result and that all 47 updates ran. After a
            ' rollback the dialog stays open with no message from this method.
            If g_objSQLite.gfnc_blnEndTransaction(blnIsExecuted) And blnIsExecuted Then 'Commit・Rollback
                'DB更新成功の場合データファイルの取得を行う
                If mfnc_blnDownload() Then
                    Me.Close()
                Else
                    ' The USE_FLAG changes stay committed when this fails; the dialog stays open,
                    ' so Save can be pressed again.
                    MsgBox("データファイルの取得に失敗しました。", MsgBoxStyle.Critical, mcst_strProgramName)
                End If

            End If
        End If
    End Sub

    '---キャンセルボタンClick------------------------------------------------------
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    '---選択都道府県選択日付チェックデータカラー取得処理--------------------------
    Private Function mfnc_clrChkData(ByVal intPrefCode As Integer) As Color

        ' DarkGray is also the result when the query returns no table.
        Dim chkColor As Color = Drawing.Color.DarkGray                  'ﾁｪｯｸｶﾗｰ
        Dim DateVal As Object                                           'ﾃﾞｰﾀﾊﾟﾗﾒｰﾀ

        '出力ｵﾌﾞｼﾞｪｸﾄ(ﾃﾞｰﾀﾃｰﾌﾞﾙ)
        Dim objData As DataTable                                        'データテーブルオブジェクト

        '都道府県選択日付チェックデータ取得
        objData = g_objSQLite.gfnc_getDataTable(mfnc_sqlChkData(intPrefCode))

        If Not objData Is Nothing Then
            '都道府県選択取得日比較
            DateVal = objData.Rows(0).Item(0)
            ' Example: a GET_DATE equal to this month's yyyyMM string gets no colour, one equal to
            ' last month's gets Salmon, and an older one gets Sienna. A later value, such as the
            ' '299912' written for unticked prefectures, fails all three tests and gets DarkGray.
            If DateVal = Format(Now(), "yyyyMM") Then
                chkColor = Nothing                               '更新対象ではない
            ElseIf DateVal = Format(DateAdd(DateInterval.Month, -1, Now), "yyyyMM") Then
                ' DateAdd by -1 month crosses the year, so in January this compares with December
                ' of the previous year.
                chkColor = Drawing.Color.Salmon                                   '先月分
            ElseIf DateVal < Format(DateAdd(DateInterval.Month, -1, Now), "yyyyMM") Then
                ' Both sides are six-digit yyyyMM values, so less-than orders them by month.
                chkColor = Drawing.Color.Sienna                                   '先々月以前
            Else
                chkColor = Drawing.Color.DarkGray                                 'データなし
            End If
        End If

        Return chkColor
    End Function

    '---選択都道府県選択日付チェックデータ取得SQL生成処理-------------------------
    Private Function mfnc_sqlChkData(ByVal intPrefCode As Integer) As String
        Dim strSQL As String = ""
        strSQL &= "SELECT   GET_DATE" & vbCrLf
        strSQL &= "FROM     M_PREF" & vbCrLf
        ' The Integer code is concatenated directly; the PREFCODE <> 0 condition matches the row
        ' filter in mfnc_sqlDownload.
        strSQL &= "WHERE    PREFCODE = " & intPrefCode & vbCrLf     '反映を行うためのﾊﾟﾗﾒｰﾀ設定
        strSQL &= " AND     PREFCODE <> 0"
        mfnc_sqlChkData = strSQL
    End Function

    '---反映SQL生成----------------------------------------------------------------
    Private Function mfnc_sqlRepData(ByVal intPrefCode As Integer) As String
        Dim strSQL As String = ""

        strSQL &= "UPDATE M_PREF" & vbCrLf
        ' Reads the box's state at the moment Save is pressed, so the statement reflects what is
        ' on screen.
        If mfnc_objCheckBox(intPrefCode).Checked Then
            ' GET_DATE is kept: mfnc_blnDownload stamps this month only after the extraction.
            strSQL &= "SET    USE_FLAG = 1" & vbCrLf
        Else
            strSQL &= "SET    USE_FLAG = 0" & vbCrLf
            strSQL &= "      ,GET_DATE = '299912'" & vbCrLf
        End If
        strSQL &= "WHERE  PREFCODE = " & intPrefCode  '反映を行うためのﾊﾟﾗﾒｰﾀ設定

        mfnc_sqlRepData = strSQL
    End Function

    '---チェックボックスオブジェクト取得------------------------------------------
    Function mfnc_objCheckBox(ByVal intTag As Integer) As CheckBox

        ' Codes 1–47 map to chk01–chk47 in order; callers pass PREFCODE values from M_PREF rows or
        ' from the save loop.
        Select Case intTag
            Case 1
                mfnc_objCheckBox = chk01
            Case 2
                mfnc_objCheckBox = chk02
            Case 3
                mfnc_objCheckBox = chk03
            Case 4
                mfnc_objCheckBox = chk04
            Case 5
                mfnc_objCheckBox = chk05
            Case 6
                mfnc_objCheckBox = chk06
            Case 7
                mfnc_objCheckBox = chk07
            Case 8
                mfnc_objCheckBox = chk08
            Case 9
                mfnc_objCheckBox = chk09
            Case 10
                mfnc_objCheckBox = chk10
            Case 11
                mfnc_objCheckBox = chk11
            Case 12
                mfnc_objCheckBox = chk12
            Case 13
                mfnc_objCheckBox = chk13
            Case 14
                mfnc_objCheckBox = chk14
            Case 15
                mfnc_objCheckBox = chk15
            Case 16
                mfnc_objCheckBox = chk16
            Case 17
                mfnc_objCheckBox = chk17
            Case 18
                mfnc_objCheckBox = chk18
            Case 19
                mfnc_objCheckBox = chk19
            Case 20
                mfnc_objCheckBox = chk20
            Case 21
                mfnc_objCheckBox = chk21
            Case 22
                mfnc_objCheckBox = chk22
            Case 23
                mfnc_objCheckBox = chk23
            Case 24
                mfnc_objCheckBox = chk24
            Case 25
                mfnc_objCheckBox = chk25
            Case 26
                mfnc_objCheckBox = chk26
            Case 27
                mfnc_objCheckBox = chk27
            Case 28
                mfnc_objCheckBox = chk28
            Case 29
                mfnc_objCheckBox = chk29
            Case 30
                mfnc_objCheckBox = chk30
            Case 31
                mfnc_objCheckBox = chk31
            Case 32
                mfnc_objCheckBox = chk32
            Case 33
                mfnc_objCheckBox = chk33
            Case 34
                mfnc_objCheckBox = chk34
            Case 35
                mfnc_objCheckBox = chk35
            Case 36
                mfnc_objCheckBox = chk36
            Case 37
                mfnc_objCheckBox = chk37
            Case 38
                mfnc_objCheckBox = chk38
            Case 39
                mfnc_objCheckBox = chk39
            Case 40
                mfnc_objCheckBox = chk40
            Case 41
                mfnc_objCheckBox = chk41
            Case 42
                mfnc_objCheckBox = chk42
            Case 43
                mfnc_objCheckBox = chk43
            Case 44
                mfnc_objCheckBox = chk44
            Case 45
                mfnc_objCheckBox = chk45
            Case 46
                mfnc_objCheckBox = chk46
            Case 47
                mfnc_objCheckBox = chk47
        End Select

    End Function

    '---データ取得処理------------------------------------------------------------
    Private Function mfnc_blnDownload() As Boolean
        ' Stays False when the query returns no table, the transaction cannot begin, or any row
        ' fails.
        Dim blnRtn As Boolean = False

        'データ取得対象ｵﾌﾞｼﾞｪｸﾄ(ﾃﾞｰﾀﾃｰﾌﾞﾙ)
        Dim objData As DataTable                                            'データテーブルオブジェクト
        ' USE_FLAG comes from the database, which cmdEntry_Click has just committed, not from the
        ' boxes.
        objData = g_objSQLite.gfnc_getDataTable(mfnc_sqlDownload())         'ダウンロードデータレコードセット

        If Not objData Is Nothing Then
            Dim intIdx As Integer                                           'ループカウンタ

            '郵便ＵＲＬと取得ﾌｧｲﾙ名取得
            Dim strUrl As String = gfnc_strGetSystem("郵政省ＵＲＬ")         '郵便ＵＲＬ取得ＳＱＬ
            ' Three settings come from gfnc_strGetSystem: the archive base URL, the folder
            ' archives are saved to, and the folder they are extracted into.
            Dim strWork As String = gfnc_strGetSystem("ワークフォルダー")     'ワークフォルダー取得ＳＱＬ
            Dim strDir As String = gfnc_strGetSystem("データフォルダー")      'データフォルダー取得ＳＱＬ
            Dim strLhaFile As String = ""                                   '本体ファイル
            Dim strCsvFile As String = ""                                   '本体ファイル
            '選択可否ﾌﾗｸﾞ1で本体ファイルをワークフォルダに取得する

            If g_objSQLite.gfnc_blnBeginTransaction() = True Then
                ' Set False at the first failing row; later rows are then not visited, and the
                ' value chooses commit or rollback.
                Dim blnCommit As Boolean = True  'Commit・Rollback用
                With objData
                    For intIdx = 0 To .Rows.Count - 1

                        '本体ファイル名取得
                        strLhaFile = .Rows(intIdx).Item(1).ToString()
                        strCsvFile = .Rows(intIdx).Item(2).ToString()

                        '郵便ＵＲＬからファイルを取得(選択可否ﾌﾗｸﾞ1のみ指定ﾌｫﾙﾀﾞに取得)
                        If .Rows(intIdx).Item(3) = 1 Then
                            Dim wc As System.Net.WebClient = New System.Net.WebClient
                            Try
                                ' The URL is the base plus '/' and the LZH_FILE name, and the
                                ' archive is saved under the same name in the work folder.
                                wc.DownloadFile(strUrl & "/" & strLhaFile, strWork & "\" & strLhaFile)
                                ' Extraction runs only after the download finished; every ticked
                                ' prefecture is fetched again on each save, whatever its GET_DATE.
                                LhaExtractArchive(strWork & "\" & strLhaFile, strDir)
                            Catch ex As Exception
                                ' A failed download or extraction ends the loop and marks the
                                ' transaction for rollback, as a failed update does.
                                blnCommit = False
                                Exit For
                            Finally
                                ' Finally also runs when Exit For leaves the Try, so the client is
                                ' disposed on both paths.
                                wc.Dispose()
                            End Try
                            ' GET_DATE is stamped only after a successful download and extraction,
                            ' inside the same transaction. Files already written for earlier rows
                            ' stay on disk if the transaction is later rolled back.
                            If Not g_objSQLite.gfnc_blnExecute(mfnc_sqlRepPref(.Rows(intIdx).Item(0))) Then
                                blnCommit = False
                                Exit For
                            End If

                        Else
                            '取得しない選択都道府県のファイルが存在する場合削除
                            If Dir(strWork & "\" & strLhaFile, FileAttribute.Normal) <> "" Then
                                ' Dir returns an empty string when the path is missing, so only
                                ' existing files are deleted: the archive from the work folder and
                                ' the CSV from the data folder.
                                Kill(strWork & "\" & strLhaFile)
                            End If
                            If Dir(strDir & "\" & strCsvFile, FileAttribute.Normal) <> "" Then
                                Kill(strDir & "\" & strCsvFile)
                            End If
                        End If
                    Next intIdx
                End With

                ' The end call's result and blnCommit must both be True; a rollback makes
                ' cmdEntry_Click show its failure message.
                If g_objSQLite.gfnc_blnEndTransaction(blnCommit) And blnCommit Then
                    blnRtn = True
                Else
                    blnRtn = False
                End If
            End If
        End If
        Return blnRtn
    End Function

    '---取得データ更新ＳＱＬ-------------------------------------------------------
    Private Function mfnc_sqlRepPref(ByVal intPrefCode As Integer) As String
        Dim strSQL As String = ""

        strSQL &= "UPDATE M_PREF" & vbCrLf
        ' Now is read when the statement is built, so the stamp is the month at that moment.
        strSQL &= "SET    GET_DATE = '" & Format(Now(), "yyyyMM") & "'" & vbCrLf
        strSQL &= "WHERE  PREFCODE = " & intPrefCode

        mfnc_sqlRepPref = strSQL

    End Function

    '---データ取得対象取得---------------------------------------------------------
    Private Function mfnc_sqlDownload() As String
        Dim strSQL As String = ""
        ' PREFCODE 0 is excluded, and the column order (code, archive name, CSV name, USE_FLAG) is
        ' what mfnc_blnDownload reads by index.
        strSQL &= "SELECT   PREFCODE" & vbCrLf
        strSQL &= "        ,LZH_FILE" & vbCrLf
        strSQL &= "        ,CSV_FILE" & vbCrLf
        strSQL &= "        ,USE_FLAG" & vbCrLf
        strSQL &= "        ,GET_DATE" & vbCrLf
        strSQL &= "FROM     M_PREF" & vbCrLf
        strSQL &= "WHERE    PREFCODE <> 0" & vbCrLf
        strSQL &= "ORDER BY PREFCODE"
        mfnc_sqlDownload = strSQL
    End Function

    '---書庫解凍-------------------------------------------------------------------
    Public Shared Sub LhaExtractArchive(ByVal archiveFile As String, ByVal extractDir As String)
        'ファイルが見つからない時は例外発生
        If File.Exists(archiveFile) = False Then
            Throw New ApplicationException("ファイルが見つかりません")
        End If

        ' Each check below raises an ApplicationException. mfnc_blnDownload's Catch takes any
        ' exception and rolls back, so a failure here also undoes that row's GET_DATE stamp.
        Dim ret As Integer

        'バージョン情報変数
        Dim version As UShort
        ' Calling UnlhaGetVersion first loads the DLL; if it cannot be loaded, the call throws and
        ' is reported as the DLL not being installed. The version is written only to the console.
        Try
            'バージョン情報取得
            version = UnlhaGetVersion()
            System.Console.WriteLine("バージョン：{0}", version)
        Catch
            'インストールされていない時は例外発生
            Throw New ApplicationException("Unlha32.dllがインストールされていません")
        End Try

        ' Refuses to start while the DLL reports that it is already running.
        If UnlhaGetRunning() = True Then
            'DLLが動作している時は例外発生
            Throw New ApplicationException("DLLが動作中")
        End If

        ' Mode 0 is passed as the declaration comments describe; a file that is not an LZH archive
        ' stops here before any extraction.
        If UnlhaCheckArchive(archiveFile, 0) = False Then
            '対応書庫ではない時は例外発生
            Throw New ApplicationException("対応書庫ではありません")
        End If

        'ファイル名にスペースが含まれているなら""で括る
        If archiveFile.IndexOf(" "c) > 0 Then archiveFile = """" + archiveFile + """"
        'ディレクトリ名に\が含まれていないなら最後に追加
        If extractDir.EndsWith("\") = False Then extractDir &= "\"
        'ディレクトリにスペースが含まれているなら""で括る
        If extractDir.IndexOf(" "c) > 0 Then extractDir = """" + extractDir + """"

        ' Paths containing a space are quoted. The folder gets its trailing backslash before
        ' quoting, so the quotes enclose it. The command extracts every entry matching "*". No
        ' output buffer is used (an empty one of size 0: Mono cannot pass Nothing for a Declare's
        ' String), and any non-zero return is an error.
        ret = Unlha(0, String.Format("x {0} {1} *", archiveFile, extractDir), "", 0)
        If ret <> 0 Then
            '0以外は何らかのエラー
            Throw New ApplicationException("書庫の展開に失敗しました")
        End If
    End Sub

End Class
