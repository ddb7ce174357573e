''' <summary>
''' Byte-based string helpers for Japanese text, where lengths and substrings are measured in
''' Shift_JIS bytes rather than characters, so a double-byte character counts as two. Each substring
''' function encodes the string to Shift_JIS, picks a range from the byte array and decodes that
''' range back into a string. LeftB is MidB starting from position 1, and start positions are
''' 1-based as in the VB Mid function. Repeat is a separate helper that joins a string to itself a
''' given number of times.
''' </summary>
Module gbas_Module
    ''' <summary>
    ''' 半角サイズを取得（日本語用）
    ''' </summary>
    ''' <param name="stTarget"></param>
    ''' <returns>バイトサイズ</returns>
    ''' <remarks></remarks>
    Function LenB(ByVal stTarget As String) As Integer

        ' Shift_JISの場合はバイト数を返す
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ''' <summary>
    ''' 指定された長さの文字列取得（日本語用のLEFT関数）
    ''' </summary>
    ''' <param name="stTarget"></param>
    ''' <param name="iByteSize"></param>
    ''' <returns>文字列</returns>
    ''' <remarks></remarks>
    Function LeftB(ByVal stTarget As String, ByVal iByteSize As Int32) As String
        ' Same as MidB from position 1 with a byte count, so the same range rules apply.
        Return MidB(stTarget, 1, iByteSize)
    End Function

    ''' <summary>
    ''' 指定位置より右側の文字列取得（日本語用のMID関数）
    ''' </summary>
    ''' <param name="stTarget"></param>
    ''' <param name="iStart"></param>
    ''' <returns>文字列</returns>
    ''' <remarks></remarks>
    Function MidB(ByVal stTarget As String, ByVal iStart As Int32) As String

        Dim bData As Byte()
        Dim SJIS_Encoding As System.Text.Encoding

        ' Shift_JISでコード変換
        SJIS_Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' The start is 1-based, so the byte index is iStart-1 and the rest of the array is taken;
        ' e.g. 5 bytes with iStart 2 gives index 1 and count 4, while a start outside the array
        ' makes GetString throw.
        bData = SJIS_Encoding.GetBytes(stTarget)

        ' メソッドを呼んで文字列を返す
        Return SJIS_Encoding.GetString(bData, iStart - 1, bData.Length - iStart + 1)

    End Function

    ''' <summary>
    ''' 指定位置~指定長さの文字列取得（日本語用のMID関数）
    ''' </summary>
    ''' <param name="stTarget"></param>
    ''' <param name="iStart"></param>
    ''' <param name="iByteSize"></param>
    ''' <returns>文字列</returns>
    ''' <remarks></remarks>
    Function MidB(ByVal stTarget As String, ByVal iStart As Int32, ByVal iByteSize As Int32) As String

        Dim bData As Byte()
        Dim SJIS_Encoding As System.Text.Encoding

        ' Shift_JISでコード変換
        SJIS_Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' Takes iByteSize bytes from index iStart-1; a range that runs past the end of the array
        ' makes GetString throw instead of returning a shorter string.
        bData = SJIS_Encoding.GetBytes(stTarget)

        ' メソッドを呼んで文字列を返す
        Return SJIS_Encoding.GetString(bData, iStart - 1, iByteSize)

    End Function

    ''' <summary>
    ''' 最後の指定長さの文字列取得（日本語用のRIGHT関数）
    ''' </summary>
    ''' <param name="stTarget"></param>
    ''' <param name="iByteSize"></param>
    ''' <returns>文字列</returns>
    ''' <remarks></remarks>
    Function RightB(ByVal stTarget As String, ByVal iByteSize As Int32) As String

        Dim bData As Byte()
        Dim SJIS_Encoding As System.Text.Encoding

        ' Shift_JISでコード変換
        SJIS_Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' The last iByteSize bytes begin at Length-iByteSize; e.g. 6 bytes with size 2 begin at
        ' index 4, and a size larger than the byte length throws.
        bData = SJIS_Encoding.GetBytes(stTarget)

        ' メソッドを呼んで文字列を返す
        Return SJIS_Encoding.GetString(bData, bData.Length - iByteSize, iByteSize)

    End Function

    Function Repeat(ByVal strValue As String, ByVal intNumber As Integer) As String
        Repeat = ""

        ' A count of zero or less skips the loop and returns ""; Repeat("ab", 3) gives "ababab".
        For i As Integer = 1 To intNumber
            Repeat &= strValue
        Next
    End Function

End Module
