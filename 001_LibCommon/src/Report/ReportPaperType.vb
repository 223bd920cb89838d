Namespace Report
    ''' <summary>
    ''' 帳票の用紙（印刷ダイアログで選べる用紙）
    ''' </summary>
    Public Enum ReportPaperType As Integer
        ''' <summary>A4縦</summary>
        A4Tate = 1
        ''' <summary>A4横</summary>
        A4Yoko = 2
        ''' <summary>A5縦</summary>
        A5Tate = 3
        ''' <summary>A5横</summary>
        A5Yoko = 4
    End Enum
End Namespace
