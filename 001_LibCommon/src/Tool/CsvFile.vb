' Turns a delimited text file into a DataTable: ReadToDataTable gets lines from Read, splits each
' with LineToArray, sizes the table to the widest row and fills columns by position. LineToArray
' handles double-quoted fields that contain the separator or doubled quotes.
Namespace Tool
Public Class CsvFile

    ''' <summary>
    ''' 指定したファイルを，指定したエンコーディングで読み込み，文字列配列として返します．
    ''' </summary>
    ''' <param name="path">読み込むファイル</param>
    ''' <param name="enc">エンコーディング</param>
    ''' <returns>ファイルの内容</returns>
    ''' <remarks></remarks>
    Public Shared Function Read(ByVal path As String, ByVal enc As System.Text.Encoding) As String()
        Return System.IO.File.ReadAllLines(path, enc)
    End Function

    ''' <summary>
    ''' 指定したファイルを，指定したエンコーディングで読み込み，DataTableとして返します．
    ''' </summary>
    ''' <param name="path">読み込むファイル</param>
    ''' <param name="enc">エンコーディング</param>
    ''' <returns>読み込んだデータ</returns>
    ''' <remarks>指定したファイルがCSV形式やTSV形式などのシンプルな形式であること</remarks>
    Public Shared Function ReadToDataTable(ByVal path As String, ByVal enc As System.Text.Encoding, ByVal cSeparator As Char, ByVal isFirstTitle As Boolean, ByVal sTblName As String) As DataTable

        '読み込む
        Dim lines As String() = Read(path, enc)

        'データを分析
        Dim data As New List(Of String())
        Dim maxCol As Integer
        For Each line As String In lines
            '一行を分析(LineToArrayで取得した配列は1カラムごと変化している)
            Dim arr As String() = LineToArray(line, cSeparator)
            data.Add(arr) ' dataへ追加
        Next
        For Each arr As String() In data
            If maxCol < arr.Length Then
                maxCol = arr.Length
            End If
        Next

        'DataTableに変換
        Dim dt As DataTable = New DataTable(sTblName)
        ' Columns start as Field1, Field2 and so on, so data rows longer than the header still
        ' fit. Cells that a short row does not fill stay DBNull.
        For i As Integer = 0 To maxCol - 1
            dt.Columns.Add("Field" & (i + 1), GetType(String))
        Next
        For iRow As Integer = 0 To data.Count - 1
            Dim strBuff As String() = data(iRow)
            ' With isFirstTitle, row 0 only renames columns and is not added as data. A header
            ' that repeats a name already in use makes DataTable throw.
            If isFirstTitle = True AndAlso iRow = 0 Then
                '列タイトルと仮定
                For iCol As Integer = 0 To CType(strBuff.Length - 1, Integer)
                    dt.Columns(iCol).ColumnName = strBuff(iCol)
                Next
                Continue For
            End If
            Dim r As DataRow = dt.NewRow()
            For iCol As Integer = 0 To CType(strBuff.Length - 1, Integer)
                r(iCol) = strBuff(iCol)
            Next
            dt.Rows.Add(r)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' 一行を表すデータに，指定された区切り文字が含まれているか判定して配列にする．
    ''' </summary>
    ''' <param name="line">分解される文字列 </param>
    ''' <param name="cSeparator">区切り文字 </param>
    ''' <returns>区切り文字でsplitされた配列　'''</returns>
    Public Shared Function LineToArray(ByVal line As String, ByVal cSeparator As Char) As String()

        Const DOUBLE_QUOTE As Char = """"c

        'カンマ(タブ)を区切りとして1行ずつ配列に格納する
        Dim retList As New System.Collections.Generic.List(Of String)
        ' The body moves index itself. Each pass parses one field and leaves index on the
        ' separator after it, or at the line end, so Next lands on the following field. With ','
        ' and a,"b,c",d the fields start at 0, 2 and 8, giving a / b,c / d.
        For index As Integer = 0 To line.Length - 1

            Dim isDoubleQuote As Boolean = False

            'Doubleかどうか
            If line(index) = DOUBLE_QUOTE Then
                isDoubleQuote = True
                index += 1
            End If

            '区切り文字
            Dim endString As String
            If isDoubleQuote Then
                ' A quoted field ends only at a quote followed by the separator, so separators
                ' inside the quotes are kept as text.
                endString = """" & cSeparator
            Else
                endString = cSeparator
            End If

            '次の区切り文字の位置をさがす
            Dim endIndex As Integer = Line.IndexOf(endString, index)
            If endIndex = -1 Then
                '区切り文字がない場合は行の最後
                endIndex = Line.Length

                '最後が'"'の場合はその前で終わり
                If (isDoubleQuote AndAlso Line(endIndex - 1) = DOUBLE_QUOTE) Then
                    endIndex = Line.Length - 1
                End If
            End If

            'カンマまでの文字を取り出す
            'インデックスと長さを指定して文字列を取り出す
            Dim field As String = Line.Substring(index, endIndex - index)

            'エスケープされた"をもとに戻す
            field = field.Replace("""""", """")
            '取り出した文字列を追加
            retList.Add(field)

            'Doubleの場合は終了ダブル直後へ
            '基本的には","のインデックス
            If isDoubleQuote Then
                ' Here endIndex is the closing quote, so one more step reaches the separator.
                index = endIndex + 1
            Else
                index = endIndex
            End If

        Next

        Return retList.ToArray
    End Function
End Class
End Namespace
