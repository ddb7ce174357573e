<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPref
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkTohoku = New System.Windows.Forms.CheckBox
        Me.chkKanto = New System.Windows.Forms.CheckBox
        Me.chkHokuriku = New System.Windows.Forms.CheckBox
        Me.chkTokai = New System.Windows.Forms.CheckBox
        Me.chkKinki = New System.Windows.Forms.CheckBox
        Me.chkChugoku = New System.Windows.Forms.CheckBox
        Me.chkShikoku = New System.Windows.Forms.CheckBox
        Me.chkKyusyu = New System.Windows.Forms.CheckBox
        Me.chk01 = New System.Windows.Forms.CheckBox
        Me.chk02 = New System.Windows.Forms.CheckBox
        Me.chk03 = New System.Windows.Forms.CheckBox
        Me.chk04 = New System.Windows.Forms.CheckBox
        Me.chk05 = New System.Windows.Forms.CheckBox
        Me.chk06 = New System.Windows.Forms.CheckBox
        Me.chk07 = New System.Windows.Forms.CheckBox
        Me.chk08 = New System.Windows.Forms.CheckBox
        Me.chk09 = New System.Windows.Forms.CheckBox
        Me.chk10 = New System.Windows.Forms.CheckBox
        Me.chk11 = New System.Windows.Forms.CheckBox
        Me.chk12 = New System.Windows.Forms.CheckBox
        Me.chk13 = New System.Windows.Forms.CheckBox
        Me.chk14 = New System.Windows.Forms.CheckBox
        Me.chk15 = New System.Windows.Forms.CheckBox
        Me.chk16 = New System.Windows.Forms.CheckBox
        Me.chk17 = New System.Windows.Forms.CheckBox
        Me.chk18 = New System.Windows.Forms.CheckBox
        Me.chk19 = New System.Windows.Forms.CheckBox
        Me.chk20 = New System.Windows.Forms.CheckBox
        Me.chk21 = New System.Windows.Forms.CheckBox
        Me.chk22 = New System.Windows.Forms.CheckBox
        Me.chk23 = New System.Windows.Forms.CheckBox
        Me.chk24 = New System.Windows.Forms.CheckBox
        Me.chk25 = New System.Windows.Forms.CheckBox
        Me.chk26 = New System.Windows.Forms.CheckBox
        Me.chk27 = New System.Windows.Forms.CheckBox
        Me.chk28 = New System.Windows.Forms.CheckBox
        Me.chk29 = New System.Windows.Forms.CheckBox
        Me.chk30 = New System.Windows.Forms.CheckBox
        Me.chk31 = New System.Windows.Forms.CheckBox
        Me.chk32 = New System.Windows.Forms.CheckBox
        Me.chk33 = New System.Windows.Forms.CheckBox
        Me.chk34 = New System.Windows.Forms.CheckBox
        Me.chk35 = New System.Windows.Forms.CheckBox
        Me.chk36 = New System.Windows.Forms.CheckBox
        Me.chk37 = New System.Windows.Forms.CheckBox
        Me.chk38 = New System.Windows.Forms.CheckBox
        Me.chk39 = New System.Windows.Forms.CheckBox
        Me.chk40 = New System.Windows.Forms.CheckBox
        Me.chk41 = New System.Windows.Forms.CheckBox
        Me.chk42 = New System.Windows.Forms.CheckBox
        Me.chk43 = New System.Windows.Forms.CheckBox
        Me.chk44 = New System.Windows.Forms.CheckBox
        Me.chk45 = New System.Windows.Forms.CheckBox
        Me.chk46 = New System.Windows.Forms.CheckBox
        Me.chk47 = New System.Windows.Forms.CheckBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdEntry = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'chkTohoku
        '
        Me.chkTohoku.AutoSize = True
        Me.chkTohoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTohoku.Location = New System.Drawing.Point(21, 12)
        Me.chkTohoku.Name = "chkTohoku"
        Me.chkTohoku.Size = New System.Drawing.Size(78, 36)
        Me.chkTohoku.TabIndex = 1
        Me.chkTohoku.Text = "北海道" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "東北"
        Me.chkTohoku.UseVisualStyleBackColor = True
        '
        'chkKanto
        '
        Me.chkKanto.AutoSize = True
        Me.chkKanto.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKanto.Location = New System.Drawing.Point(21, 227)
        Me.chkKanto.Name = "chkKanto"
        Me.chkKanto.Size = New System.Drawing.Size(61, 20)
        Me.chkKanto.TabIndex = 2
        Me.chkKanto.Text = "関東"
        Me.chkKanto.UseVisualStyleBackColor = True
        '
        'chkHokuriku
        '
        Me.chkHokuriku.AutoSize = True
        Me.chkHokuriku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkHokuriku.Location = New System.Drawing.Point(134, 12)
        Me.chkHokuriku.Name = "chkHokuriku"
        Me.chkHokuriku.Size = New System.Drawing.Size(78, 36)
        Me.chkHokuriku.TabIndex = 3
        Me.chkHokuriku.Text = "甲信越" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "北陸"
        Me.chkHokuriku.UseVisualStyleBackColor = True
        '
        'chkTokai
        '
        Me.chkTokai.AutoSize = True
        Me.chkTokai.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTokai.Location = New System.Drawing.Point(134, 227)
        Me.chkTokai.Name = "chkTokai"
        Me.chkTokai.Size = New System.Drawing.Size(61, 20)
        Me.chkTokai.TabIndex = 4
        Me.chkTokai.Text = "東海"
        Me.chkTokai.UseVisualStyleBackColor = True
        '
        'chkKinki
        '
        Me.chkKinki.AutoSize = True
        Me.chkKinki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKinki.Location = New System.Drawing.Point(248, 18)
        Me.chkKinki.Name = "chkKinki"
        Me.chkKinki.Size = New System.Drawing.Size(61, 20)
        Me.chkKinki.TabIndex = 5
        Me.chkKinki.Text = "近畿"
        Me.chkKinki.UseVisualStyleBackColor = True
        '
        'chkChugoku
        '
        Me.chkChugoku.AutoSize = True
        Me.chkChugoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkChugoku.Location = New System.Drawing.Point(248, 227)
        Me.chkChugoku.Name = "chkChugoku"
        Me.chkChugoku.Size = New System.Drawing.Size(61, 20)
        Me.chkChugoku.TabIndex = 6
        Me.chkChugoku.Text = "中国"
        Me.chkChugoku.UseVisualStyleBackColor = True
        '
        'chkShikoku
        '
        Me.chkShikoku.AutoSize = True
        Me.chkShikoku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShikoku.Location = New System.Drawing.Point(363, 18)
        Me.chkShikoku.Name = "chkShikoku"
        Me.chkShikoku.Size = New System.Drawing.Size(61, 20)
        Me.chkShikoku.TabIndex = 7
        Me.chkShikoku.Text = "四国"
        Me.chkShikoku.UseVisualStyleBackColor = True
        '
        'chkKyusyu
        '
        Me.chkKyusyu.AutoSize = True
        Me.chkKyusyu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKyusyu.Location = New System.Drawing.Point(363, 221)
        Me.chkKyusyu.Name = "chkKyusyu"
        Me.chkKyusyu.Size = New System.Drawing.Size(61, 36)
        Me.chkKyusyu.TabIndex = 8
        Me.chkKyusyu.Text = "九州" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "沖縄"
        Me.chkKyusyu.UseVisualStyleBackColor = True
        '
        'chk01
        '
        Me.chk01.AutoSize = True
        Me.chk01.Location = New System.Drawing.Point(21, 54)
        Me.chk01.Name = "chk01"
        Me.chk01.Size = New System.Drawing.Size(78, 16)
        Me.chk01.TabIndex = 9
        Me.chk01.Tag = "1"
        Me.chk01.Text = "01：北海道"
        Me.chk01.UseVisualStyleBackColor = True
        '
        'chk02
        '
        Me.chk02.AutoSize = True
        Me.chk02.Location = New System.Drawing.Point(21, 76)
        Me.chk02.Name = "chk02"
        Me.chk02.Size = New System.Drawing.Size(78, 16)
        Me.chk02.TabIndex = 10
        Me.chk02.Tag = "2"
        Me.chk02.Text = "02：青森県"
        Me.chk02.UseVisualStyleBackColor = True
        '
        'chk03
        '
        Me.chk03.AutoSize = True
        Me.chk03.Location = New System.Drawing.Point(21, 98)
        Me.chk03.Name = "chk03"
        Me.chk03.Size = New System.Drawing.Size(78, 16)
        Me.chk03.TabIndex = 11
        Me.chk03.Tag = "3"
        Me.chk03.Text = "03：岩手県"
        Me.chk03.UseVisualStyleBackColor = True
        '
        'chk04
        '
        Me.chk04.AutoSize = True
        Me.chk04.Location = New System.Drawing.Point(21, 120)
        Me.chk04.Name = "chk04"
        Me.chk04.Size = New System.Drawing.Size(78, 16)
        Me.chk04.TabIndex = 12
        Me.chk04.Tag = "4"
        Me.chk04.Text = "04：宮城県"
        Me.chk04.UseVisualStyleBackColor = True
        '
        'chk05
        '
        Me.chk05.AutoSize = True
        Me.chk05.Location = New System.Drawing.Point(21, 142)
        Me.chk05.Name = "chk05"
        Me.chk05.Size = New System.Drawing.Size(78, 16)
        Me.chk05.TabIndex = 13
        Me.chk05.Tag = "5"
        Me.chk05.Text = "05：秋田県"
        Me.chk05.UseVisualStyleBackColor = True
        '
        'chk06
        '
        Me.chk06.AutoSize = True
        Me.chk06.Location = New System.Drawing.Point(21, 164)
        Me.chk06.Name = "chk06"
        Me.chk06.Size = New System.Drawing.Size(78, 16)
        Me.chk06.TabIndex = 14
        Me.chk06.Tag = "6"
        Me.chk06.Text = "06：山形県"
        Me.chk06.UseVisualStyleBackColor = True
        '
        'chk07
        '
        Me.chk07.AutoSize = True
        Me.chk07.Location = New System.Drawing.Point(21, 186)
        Me.chk07.Name = "chk07"
        Me.chk07.Size = New System.Drawing.Size(78, 16)
        Me.chk07.TabIndex = 15
        Me.chk07.Tag = "7"
        Me.chk07.Text = "07：福島県"
        Me.chk07.UseVisualStyleBackColor = True
        '
        'chk08
        '
        Me.chk08.AutoSize = True
        Me.chk08.Location = New System.Drawing.Point(21, 263)
        Me.chk08.Name = "chk08"
        Me.chk08.Size = New System.Drawing.Size(78, 16)
        Me.chk08.TabIndex = 16
        Me.chk08.Tag = "8"
        Me.chk08.Text = "08：茨城県"
        Me.chk08.UseVisualStyleBackColor = True
        '
        'chk09
        '
        Me.chk09.AutoSize = True
        Me.chk09.Location = New System.Drawing.Point(21, 285)
        Me.chk09.Name = "chk09"
        Me.chk09.Size = New System.Drawing.Size(78, 16)
        Me.chk09.TabIndex = 17
        Me.chk09.Tag = "9"
        Me.chk09.Text = "09：栃木県"
        Me.chk09.UseVisualStyleBackColor = True
        '
        'chk10
        '
        Me.chk10.AutoSize = True
        Me.chk10.Location = New System.Drawing.Point(21, 307)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(78, 16)
        Me.chk10.TabIndex = 18
        Me.chk10.Tag = "10"
        Me.chk10.Text = "10：群馬県"
        Me.chk10.UseVisualStyleBackColor = True
        '
        'chk11
        '
        Me.chk11.AutoSize = True
        Me.chk11.Location = New System.Drawing.Point(21, 329)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(78, 16)
        Me.chk11.TabIndex = 19
        Me.chk11.Tag = "11"
        Me.chk11.Text = "11：埼玉県"
        Me.chk11.UseVisualStyleBackColor = True
        '
        'chk12
        '
        Me.chk12.AutoSize = True
        Me.chk12.Location = New System.Drawing.Point(21, 351)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(78, 16)
        Me.chk12.TabIndex = 20
        Me.chk12.Tag = "12"
        Me.chk12.Text = "12：千葉県"
        Me.chk12.UseVisualStyleBackColor = True
        '
        'chk13
        '
        Me.chk13.AutoSize = True
        Me.chk13.Location = New System.Drawing.Point(21, 373)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(78, 16)
        Me.chk13.TabIndex = 21
        Me.chk13.Tag = "13"
        Me.chk13.Text = "13：東京都"
        Me.chk13.UseVisualStyleBackColor = True
        '
        'chk14
        '
        Me.chk14.AutoSize = True
        Me.chk14.Location = New System.Drawing.Point(21, 395)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(90, 16)
        Me.chk14.TabIndex = 22
        Me.chk14.Tag = "14"
        Me.chk14.Text = "14：神奈川県"
        Me.chk14.UseVisualStyleBackColor = True
        '
        'chk15
        '
        Me.chk15.AutoSize = True
        Me.chk15.Location = New System.Drawing.Point(134, 54)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(78, 16)
        Me.chk15.TabIndex = 23
        Me.chk15.Tag = "15"
        Me.chk15.Text = "15：新潟県"
        Me.chk15.UseVisualStyleBackColor = True
        '
        'chk16
        '
        Me.chk16.AutoSize = True
        Me.chk16.Location = New System.Drawing.Point(134, 76)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(78, 16)
        Me.chk16.TabIndex = 24
        Me.chk16.Tag = "16"
        Me.chk16.Text = "16：富山県"
        Me.chk16.UseVisualStyleBackColor = True
        '
        'chk17
        '
        Me.chk17.AutoSize = True
        Me.chk17.Location = New System.Drawing.Point(134, 98)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(78, 16)
        Me.chk17.TabIndex = 25
        Me.chk17.Tag = "17"
        Me.chk17.Text = "17：石川県"
        Me.chk17.UseVisualStyleBackColor = True
        '
        'chk18
        '
        Me.chk18.AutoSize = True
        Me.chk18.Location = New System.Drawing.Point(134, 120)
        Me.chk18.Name = "chk18"
        Me.chk18.Size = New System.Drawing.Size(78, 16)
        Me.chk18.TabIndex = 26
        Me.chk18.Tag = "18"
        Me.chk18.Text = "18：福井県"
        Me.chk18.UseVisualStyleBackColor = True
        '
        'chk19
        '
        Me.chk19.AutoSize = True
        Me.chk19.Location = New System.Drawing.Point(134, 142)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(78, 16)
        Me.chk19.TabIndex = 27
        Me.chk19.Tag = "19"
        Me.chk19.Text = "19：山梨県"
        Me.chk19.UseVisualStyleBackColor = True
        '
        'chk20
        '
        Me.chk20.AutoSize = True
        Me.chk20.Location = New System.Drawing.Point(134, 164)
        Me.chk20.Name = "chk20"
        Me.chk20.Size = New System.Drawing.Size(78, 16)
        Me.chk20.TabIndex = 28
        Me.chk20.Tag = "20"
        Me.chk20.Text = "20：長野県"
        Me.chk20.UseVisualStyleBackColor = True
        '
        'chk21
        '
        Me.chk21.AutoSize = True
        Me.chk21.Location = New System.Drawing.Point(134, 263)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(78, 16)
        Me.chk21.TabIndex = 29
        Me.chk21.Tag = "21"
        Me.chk21.Text = "21：岐阜県"
        Me.chk21.UseVisualStyleBackColor = True
        '
        'chk22
        '
        Me.chk22.AutoSize = True
        Me.chk22.Location = New System.Drawing.Point(134, 285)
        Me.chk22.Name = "chk22"
        Me.chk22.Size = New System.Drawing.Size(78, 16)
        Me.chk22.TabIndex = 30
        Me.chk22.Tag = "22"
        Me.chk22.Text = "22：静岡県"
        Me.chk22.UseVisualStyleBackColor = True
        '
        'chk23
        '
        Me.chk23.AutoSize = True
        Me.chk23.Location = New System.Drawing.Point(134, 307)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(78, 16)
        Me.chk23.TabIndex = 31
        Me.chk23.Tag = "23"
        Me.chk23.Text = "23：愛知県"
        Me.chk23.UseVisualStyleBackColor = True
        '
        'chk24
        '
        Me.chk24.AutoSize = True
        Me.chk24.Location = New System.Drawing.Point(134, 329)
        Me.chk24.Name = "chk24"
        Me.chk24.Size = New System.Drawing.Size(78, 16)
        Me.chk24.TabIndex = 32
        Me.chk24.Tag = "24"
        Me.chk24.Text = "24：三重県"
        Me.chk24.UseVisualStyleBackColor = True
        '
        'chk25
        '
        Me.chk25.AutoSize = True
        Me.chk25.Location = New System.Drawing.Point(248, 54)
        Me.chk25.Name = "chk25"
        Me.chk25.Size = New System.Drawing.Size(78, 16)
        Me.chk25.TabIndex = 33
        Me.chk25.Tag = "25"
        Me.chk25.Text = "25：滋賀県"
        Me.chk25.UseVisualStyleBackColor = True
        '
        'chk26
        '
        Me.chk26.AutoSize = True
        Me.chk26.Location = New System.Drawing.Point(248, 76)
        Me.chk26.Name = "chk26"
        Me.chk26.Size = New System.Drawing.Size(78, 16)
        Me.chk26.TabIndex = 34
        Me.chk26.Tag = "26"
        Me.chk26.Text = "26：京都府"
        Me.chk26.UseVisualStyleBackColor = True
        '
        'chk27
        '
        Me.chk27.AutoSize = True
        Me.chk27.Location = New System.Drawing.Point(248, 98)
        Me.chk27.Name = "chk27"
        Me.chk27.Size = New System.Drawing.Size(78, 16)
        Me.chk27.TabIndex = 35
        Me.chk27.Tag = "27"
        Me.chk27.Text = "27：大阪府"
        Me.chk27.UseVisualStyleBackColor = True
        '
        'chk28
        '
        Me.chk28.AutoSize = True
        Me.chk28.Location = New System.Drawing.Point(248, 120)
        Me.chk28.Name = "chk28"
        Me.chk28.Size = New System.Drawing.Size(78, 16)
        Me.chk28.TabIndex = 36
        Me.chk28.Tag = "28"
        Me.chk28.Text = "28：兵庫県"
        Me.chk28.UseVisualStyleBackColor = True
        '
        'chk29
        '
        Me.chk29.AutoSize = True
        Me.chk29.Location = New System.Drawing.Point(248, 142)
        Me.chk29.Name = "chk29"
        Me.chk29.Size = New System.Drawing.Size(78, 16)
        Me.chk29.TabIndex = 37
        Me.chk29.Tag = "29"
        Me.chk29.Text = "29：奈良県"
        Me.chk29.UseVisualStyleBackColor = True
        '
        'chk30
        '
        Me.chk30.AutoSize = True
        Me.chk30.Location = New System.Drawing.Point(248, 164)
        Me.chk30.Name = "chk30"
        Me.chk30.Size = New System.Drawing.Size(90, 16)
        Me.chk30.TabIndex = 38
        Me.chk30.Tag = "30"
        Me.chk30.Text = "30：和歌山県"
        Me.chk30.UseVisualStyleBackColor = True
        '
        'chk31
        '
        Me.chk31.AutoSize = True
        Me.chk31.Location = New System.Drawing.Point(248, 263)
        Me.chk31.Name = "chk31"
        Me.chk31.Size = New System.Drawing.Size(78, 16)
        Me.chk31.TabIndex = 39
        Me.chk31.Tag = "31"
        Me.chk31.Text = "31：鳥取県"
        Me.chk31.UseVisualStyleBackColor = True
        '
        'chk32
        '
        Me.chk32.AutoSize = True
        Me.chk32.Location = New System.Drawing.Point(248, 285)
        Me.chk32.Name = "chk32"
        Me.chk32.Size = New System.Drawing.Size(78, 16)
        Me.chk32.TabIndex = 40
        Me.chk32.Tag = "32"
        Me.chk32.Text = "32：島根県"
        Me.chk32.UseVisualStyleBackColor = True
        '
        'chk33
        '
        Me.chk33.AutoSize = True
        Me.chk33.Location = New System.Drawing.Point(248, 307)
        Me.chk33.Name = "chk33"
        Me.chk33.Size = New System.Drawing.Size(78, 16)
        Me.chk33.TabIndex = 41
        Me.chk33.Tag = "33"
        Me.chk33.Text = "33：岡山県"
        Me.chk33.UseVisualStyleBackColor = True
        '
        'chk34
        '
        Me.chk34.AutoSize = True
        Me.chk34.Location = New System.Drawing.Point(248, 329)
        Me.chk34.Name = "chk34"
        Me.chk34.Size = New System.Drawing.Size(78, 16)
        Me.chk34.TabIndex = 42
        Me.chk34.Tag = "34"
        Me.chk34.Text = "34：広島県"
        Me.chk34.UseVisualStyleBackColor = True
        '
        'chk35
        '
        Me.chk35.AutoSize = True
        Me.chk35.Location = New System.Drawing.Point(248, 351)
        Me.chk35.Name = "chk35"
        Me.chk35.Size = New System.Drawing.Size(78, 16)
        Me.chk35.TabIndex = 43
        Me.chk35.Tag = "35"
        Me.chk35.Text = "35：山口県"
        Me.chk35.UseVisualStyleBackColor = True
        '
        'chk36
        '
        Me.chk36.AutoSize = True
        Me.chk36.Location = New System.Drawing.Point(363, 54)
        Me.chk36.Name = "chk36"
        Me.chk36.Size = New System.Drawing.Size(78, 16)
        Me.chk36.TabIndex = 44
        Me.chk36.Tag = "36"
        Me.chk36.Text = "36：徳島県"
        Me.chk36.UseVisualStyleBackColor = True
        '
        'chk37
        '
        Me.chk37.AutoSize = True
        Me.chk37.Location = New System.Drawing.Point(363, 76)
        Me.chk37.Name = "chk37"
        Me.chk37.Size = New System.Drawing.Size(78, 16)
        Me.chk37.TabIndex = 45
        Me.chk37.Tag = "37"
        Me.chk37.Text = "37：香川県"
        Me.chk37.UseVisualStyleBackColor = True
        '
        'chk38
        '
        Me.chk38.AutoSize = True
        Me.chk38.Location = New System.Drawing.Point(363, 98)
        Me.chk38.Name = "chk38"
        Me.chk38.Size = New System.Drawing.Size(78, 16)
        Me.chk38.TabIndex = 46
        Me.chk38.Tag = "38"
        Me.chk38.Text = "38：愛媛県"
        Me.chk38.UseVisualStyleBackColor = True
        '
        'chk39
        '
        Me.chk39.AutoSize = True
        Me.chk39.Location = New System.Drawing.Point(363, 120)
        Me.chk39.Name = "chk39"
        Me.chk39.Size = New System.Drawing.Size(78, 16)
        Me.chk39.TabIndex = 47
        Me.chk39.Tag = "39"
        Me.chk39.Text = "39：高知県"
        Me.chk39.UseVisualStyleBackColor = True
        '
        'chk40
        '
        Me.chk40.AutoSize = True
        Me.chk40.Location = New System.Drawing.Point(363, 263)
        Me.chk40.Name = "chk40"
        Me.chk40.Size = New System.Drawing.Size(78, 16)
        Me.chk40.TabIndex = 48
        Me.chk40.Tag = "40"
        Me.chk40.Text = "40：福岡県"
        Me.chk40.UseVisualStyleBackColor = True
        '
        'chk41
        '
        Me.chk41.AutoSize = True
        Me.chk41.Location = New System.Drawing.Point(363, 285)
        Me.chk41.Name = "chk41"
        Me.chk41.Size = New System.Drawing.Size(78, 16)
        Me.chk41.TabIndex = 49
        Me.chk41.Tag = "41"
        Me.chk41.Text = "41：佐賀県"
        Me.chk41.UseVisualStyleBackColor = True
        '
        'chk42
        '
        Me.chk42.AutoSize = True
        Me.chk42.Location = New System.Drawing.Point(363, 307)
        Me.chk42.Name = "chk42"
        Me.chk42.Size = New System.Drawing.Size(78, 16)
        Me.chk42.TabIndex = 50
        Me.chk42.Tag = "42"
        Me.chk42.Text = "42：長崎県"
        Me.chk42.UseVisualStyleBackColor = True
        '
        'chk43
        '
        Me.chk43.AutoSize = True
        Me.chk43.Location = New System.Drawing.Point(363, 329)
        Me.chk43.Name = "chk43"
        Me.chk43.Size = New System.Drawing.Size(78, 16)
        Me.chk43.TabIndex = 51
        Me.chk43.Tag = "43"
        Me.chk43.Text = "43：熊本県"
        Me.chk43.UseVisualStyleBackColor = True
        '
        'chk44
        '
        Me.chk44.AutoSize = True
        Me.chk44.Location = New System.Drawing.Point(363, 351)
        Me.chk44.Name = "chk44"
        Me.chk44.Size = New System.Drawing.Size(78, 16)
        Me.chk44.TabIndex = 52
        Me.chk44.Tag = "44"
        Me.chk44.Text = "44：大分県"
        Me.chk44.UseVisualStyleBackColor = True
        '
        'chk45
        '
        Me.chk45.AutoSize = True
        Me.chk45.Location = New System.Drawing.Point(363, 373)
        Me.chk45.Name = "chk45"
        Me.chk45.Size = New System.Drawing.Size(78, 16)
        Me.chk45.TabIndex = 53
        Me.chk45.Tag = "45"
        Me.chk45.Text = "45：宮崎県"
        Me.chk45.UseVisualStyleBackColor = True
        '
        'chk46
        '
        Me.chk46.AutoSize = True
        Me.chk46.Location = New System.Drawing.Point(363, 395)
        Me.chk46.Name = "chk46"
        Me.chk46.Size = New System.Drawing.Size(90, 16)
        Me.chk46.TabIndex = 54
        Me.chk46.Tag = "46"
        Me.chk46.Text = "46：鹿児島県"
        Me.chk46.UseVisualStyleBackColor = True
        '
        'chk47
        '
        Me.chk47.AutoSize = True
        Me.chk47.Location = New System.Drawing.Point(363, 417)
        Me.chk47.Name = "chk47"
        Me.chk47.Size = New System.Drawing.Size(78, 16)
        Me.chk47.TabIndex = 55
        Me.chk47.Tag = "47"
        Me.chk47.Text = "47：沖縄県"
        Me.chk47.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(355, 459)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(98, 35)
        Me.cmdCancel.TabIndex = 56
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdEntry
        '
        Me.cmdEntry.Location = New System.Drawing.Point(21, 459)
        Me.cmdEntry.Name = "cmdEntry"
        Me.cmdEntry.Size = New System.Drawing.Size(98, 35)
        Me.cmdEntry.TabIndex = 57
        Me.cmdEntry.Text = "登録"
        Me.cmdEntry.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(132, 395)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "※　　　先月データ"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Salmon
        Me.Label2.ForeColor = System.Drawing.Color.Salmon
        Me.Label2.Location = New System.Drawing.Point(148, 394)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 14)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 412)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 12)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "　　　　先々月以前データ"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Sienna
        Me.Label4.ForeColor = System.Drawing.Color.Sienna
        Me.Label4.Location = New System.Drawing.Point(148, 411)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 14)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Label4"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkGray
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(148, 428)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 14)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Label5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(132, 429)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 12)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "　　　　データなし"
        '
        'frmPref
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(474, 509)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdEntry)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chk47)
        Me.Controls.Add(Me.chk46)
        Me.Controls.Add(Me.chk45)
        Me.Controls.Add(Me.chk44)
        Me.Controls.Add(Me.chk43)
        Me.Controls.Add(Me.chk42)
        Me.Controls.Add(Me.chk41)
        Me.Controls.Add(Me.chk40)
        Me.Controls.Add(Me.chk39)
        Me.Controls.Add(Me.chk38)
        Me.Controls.Add(Me.chk37)
        Me.Controls.Add(Me.chk36)
        Me.Controls.Add(Me.chk35)
        Me.Controls.Add(Me.chk34)
        Me.Controls.Add(Me.chk33)
        Me.Controls.Add(Me.chk32)
        Me.Controls.Add(Me.chk31)
        Me.Controls.Add(Me.chk30)
        Me.Controls.Add(Me.chk29)
        Me.Controls.Add(Me.chk28)
        Me.Controls.Add(Me.chk27)
        Me.Controls.Add(Me.chk26)
        Me.Controls.Add(Me.chk25)
        Me.Controls.Add(Me.chk24)
        Me.Controls.Add(Me.chk23)
        Me.Controls.Add(Me.chk22)
        Me.Controls.Add(Me.chk21)
        Me.Controls.Add(Me.chk20)
        Me.Controls.Add(Me.chk19)
        Me.Controls.Add(Me.chk18)
        Me.Controls.Add(Me.chk17)
        Me.Controls.Add(Me.chk16)
        Me.Controls.Add(Me.chk15)
        Me.Controls.Add(Me.chk14)
        Me.Controls.Add(Me.chk13)
        Me.Controls.Add(Me.chk12)
        Me.Controls.Add(Me.chk11)
        Me.Controls.Add(Me.chk10)
        Me.Controls.Add(Me.chk09)
        Me.Controls.Add(Me.chk08)
        Me.Controls.Add(Me.chk07)
        Me.Controls.Add(Me.chk06)
        Me.Controls.Add(Me.chk05)
        Me.Controls.Add(Me.chk04)
        Me.Controls.Add(Me.chk03)
        Me.Controls.Add(Me.chk02)
        Me.Controls.Add(Me.chk01)
        Me.Controls.Add(Me.chkKyusyu)
        Me.Controls.Add(Me.chkShikoku)
        Me.Controls.Add(Me.chkChugoku)
        Me.Controls.Add(Me.chkKinki)
        Me.Controls.Add(Me.chkTokai)
        Me.Controls.Add(Me.chkHokuriku)
        Me.Controls.Add(Me.chkKanto)
        Me.Controls.Add(Me.chkTohoku)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPref"
        Me.Text = "frmPref"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkTohoku As System.Windows.Forms.CheckBox
    Friend WithEvents chkKanto As System.Windows.Forms.CheckBox
    Friend WithEvents chkHokuriku As System.Windows.Forms.CheckBox
    Friend WithEvents chkTokai As System.Windows.Forms.CheckBox
    Friend WithEvents chkKinki As System.Windows.Forms.CheckBox
    Friend WithEvents chkChugoku As System.Windows.Forms.CheckBox
    Friend WithEvents chkShikoku As System.Windows.Forms.CheckBox
    Friend WithEvents chkKyusyu As System.Windows.Forms.CheckBox
    Friend WithEvents chk01 As System.Windows.Forms.CheckBox
    Friend WithEvents chk02 As System.Windows.Forms.CheckBox
    Friend WithEvents chk03 As System.Windows.Forms.CheckBox
    Friend WithEvents chk04 As System.Windows.Forms.CheckBox
    Friend WithEvents chk05 As System.Windows.Forms.CheckBox
    Friend WithEvents chk06 As System.Windows.Forms.CheckBox
    Friend WithEvents chk07 As System.Windows.Forms.CheckBox
    Friend WithEvents chk08 As System.Windows.Forms.CheckBox
    Friend WithEvents chk09 As System.Windows.Forms.CheckBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk17 As System.Windows.Forms.CheckBox
    Friend WithEvents chk18 As System.Windows.Forms.CheckBox
    Friend WithEvents chk19 As System.Windows.Forms.CheckBox
    Friend WithEvents chk20 As System.Windows.Forms.CheckBox
    Friend WithEvents chk21 As System.Windows.Forms.CheckBox
    Friend WithEvents chk22 As System.Windows.Forms.CheckBox
    Friend WithEvents chk23 As System.Windows.Forms.CheckBox
    Friend WithEvents chk24 As System.Windows.Forms.CheckBox
    Friend WithEvents chk25 As System.Windows.Forms.CheckBox
    Friend WithEvents chk26 As System.Windows.Forms.CheckBox
    Friend WithEvents chk27 As System.Windows.Forms.CheckBox
    Friend WithEvents chk28 As System.Windows.Forms.CheckBox
    Friend WithEvents chk29 As System.Windows.Forms.CheckBox
    Friend WithEvents chk30 As System.Windows.Forms.CheckBox
    Friend WithEvents chk31 As System.Windows.Forms.CheckBox
    Friend WithEvents chk32 As System.Windows.Forms.CheckBox
    Friend WithEvents chk33 As System.Windows.Forms.CheckBox
    Friend WithEvents chk34 As System.Windows.Forms.CheckBox
    Friend WithEvents chk35 As System.Windows.Forms.CheckBox
    Friend WithEvents chk36 As System.Windows.Forms.CheckBox
    Friend WithEvents chk37 As System.Windows.Forms.CheckBox
    Friend WithEvents chk38 As System.Windows.Forms.CheckBox
    Friend WithEvents chk39 As System.Windows.Forms.CheckBox
    Friend WithEvents chk40 As System.Windows.Forms.CheckBox
    Friend WithEvents chk41 As System.Windows.Forms.CheckBox
    Friend WithEvents chk42 As System.Windows.Forms.CheckBox
    Friend WithEvents chk43 As System.Windows.Forms.CheckBox
    Friend WithEvents chk44 As System.Windows.Forms.CheckBox
    Friend WithEvents chk45 As System.Windows.Forms.CheckBox
    Friend WithEvents chk46 As System.Windows.Forms.CheckBox
    Friend WithEvents chk47 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdEntry As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
