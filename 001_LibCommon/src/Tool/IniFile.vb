' Loads a key=value settings file into a dictionary. It throws if the file is missing or if any
' line is not exactly one key and one value.
Namespace Tool
Public Class IniFile

    Public Shared Function LoadIni(ByVal path As String, ByVal enc As System.Text.Encoding) As Dictionary(Of String, String)

        Dim fl As String = IO.Path.GetFileName(path)
        Dim dic As New Dictionary(Of String, String)

        If IO.File.Exists(path) = False Then
            Dim ex As New IO.FileNotFoundException(String.Format("{0}ファイルを配置してください。", path))
            Throw ex
        End If

        Dim sr As New IO.StreamReader(path, enc)
        Try
            Do While sr.Peek > -1
                Dim line As String = sr.ReadLine
                If String.IsNullOrEmpty(line) = False Then
                    ' Text from // to the end of the line is removed, and tabs are deleted, before
                    ' splitting. As a result a value cannot contain //, and a value holding '=' is
                    ' rejected as malformed.
                    line = System.Text.RegularExpressions.Regex.Replace(line, "//.*", "")
                    line = line.Replace(vbTab, String.Empty)
                    Dim sBuff() As String = line.Split("="c)
                    If sBuff.Length <> 2 Then
                        Dim ex As New FormatException(String.Format("{0}ファイルの設定が不正です。" & vbNewLine & _
                                                                    "項目名=設定値 の形式で記載されているか確認してください。", _
                                                                    fl))
                        Throw ex
                    End If
                    ' Keys and values are trimmed, and a repeated key makes Dictionary.Add throw.
                    dic.Add(Trim(sBuff(0)), Trim(sBuff(1)))
                End If
            Loop
            sr.Close()
        Finally
            sr.Dispose()
            sr = Nothing
        End Try

        Return dic

    End Function

End Class
End Namespace
