' Lays out an address label report showing one billing recipient's postal code, address, name and
' addressee block, along with the user's own name and contact details. ReportStart sets the
' postcard caption and the copy-mark visibility, DataInitialize registers the named fields, and
' FetchData fills those fields from the header row selected by HedKeyNo and its first recipient
' row. The addressee block is built from department, title and contact person according to
' ReportSetting flags. The guidance string and its alignment depend on whether the layout category
' is DM or invoice.
Imports LibCommon.Report
Imports LibCommon.Constant

''' <summary>
''' ReportSetting, ReportData, HedKeyNo, IsHikaePrint and LayoutNaiyo are only read in this file, so
''' they must hold values before the report runs.
''' </summary>
Public Class RptHgYokoAtenaAdr

#Region " レポートイベント処理 "

    ''' <summary>
    ''' レポート開始時に呼ばれます。
    ''' </summary>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        'POSTCARD（・請求書）の文字列
        lblPostCard.Text = ReportSetting.PostStr

        '控え印字がＯＮの場合と、ＯＦＦの場合で表示を切り替える。
        If IsHikaePrint Then
            ' With copy printing on, the copy text and its shape are shown and the postcard
            ' caption is hidden. With it off, the caption keeps the visibility the layout gave it.
            txtHikae.Visible = True
            shpHikae.Visible = True
            lblPostCard.Visible = False
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' データの初期化時に呼ばれます。
    ''' </summary>
    Private Sub Report_DataInitialize(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles Me.DataInitialize
        ' FetchData writes to these names, so a field renamed here must be renamed there too, or
        ' the lookup there will not find it.
        Fields.Add("TokYubin")          '郵便番号
        Fields.Add("TokNm")             '請求先名
        Fields.Add("TokAddr")           '請求先住所
        Fields.Add("TokAtena")          '宛名
        Fields.Add("BarCd")             '郵便番号バーコード
        Fields.Add("AtenaAnnaiStr")     '宛名案内文字列
        Fields.Add("UsrNm")             'ユーザ名
        Fields.Add("UsrYubin")          '郵便番号
        Fields.Add("UsrAddr")           '住所
        Fields.Add("UsrTel")            '電話番号
        Fields.Add("UsrFax")            'FAX番号
        Fields.Add("UsrEmail")          'メールアドレス
        Fields.Add("UsrURL")            'ホームページURL
    End Sub

    ''' <summary>
    ''' データの読み込み時に呼ばれます。
    ''' </summary>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        Try

            ' Fields are filled only while the engine reports more data.
            If (eArgs.EOF = False) Then

                Dim hedRow As DsReport.HedRow = ReportData.Hed.FindByKeyNo(HedKeyNo)
                ' Only the header's first recipient row is used. A header with no recipient rows
                ' throws here and goes to the Catch below.
                Dim tokRow As DsReport.TokRow = hedRow.GetTokRows()(0)

                Dim tokNm As String = String.Empty
                Dim tokBushoNm1 As String = String.Empty
                Dim tokBushoNm2 As String = String.Empty
                Dim tokBushoNmConct As String = String.Empty
                Dim tokPostStr As String = String.Empty
                Dim tokShuBusho As String = String.Empty
                Dim barCode As String = String.Empty
                Dim tokKeisho As String = String.Empty
                Dim tokYaku As String = String.Empty
                Dim tokTan As String = String.Empty

                '請求先名
                tokNm = ReportTool.StringConnectCrLf(tokRow.TokNm1, tokRow.TokNm2)

                '部署名１
                If ReportSetting.IsPrintBusho1 Then
                    tokBushoNm1 = tokRow.TokBushoNm1
                End If

                '部署名２
                If ReportSetting.IsPrintBusho2 Then
                    tokBushoNm2 = tokRow.TokBushoNm2
                End If

                tokBushoNmConct = ReportTool.StringConnectCrLf(tokBushoNm1, tokBushoNm2)

                ' Title and contact person combine. For example, title "部長" and contact "X" give
                ' "部長 X". With no title, the contact name stands alone, and with no contact the
                ' title stands alone.
                If ReportSetting.IsPrintTantoYaku Then
                    tokYaku = tokRow.TokYakuNm
                End If

                If ReportSetting.IsPrintTanto Then

                    '印字設定：役職各印字=OK：担当者印字=OKの場合は役職と担当者、両方を印字

                    If String.IsNullOrEmpty(tokYaku) Then
                        tokYaku = tokRow.TokTanNm
                    Else
                        If Not String.IsNullOrEmpty(tokRow.TokTanNm) Then
                            tokYaku = tokYaku & " " & tokRow.TokTanNm
                        End If
                    End If

                End If

                ' The addressee block is the department lines followed by the title/contact line,
                ' joined with StringConnectCrLf. An empty part is taken alone rather than joined,
                ' so no empty line is passed in.
                If String.IsNullOrEmpty(tokBushoNmConct) Then
                    tokShuBusho = tokYaku
                Else
                    If String.IsNullOrEmpty(tokYaku) Then
                        tokShuBusho = tokBushoNmConct
                    Else
                        tokShuBusho = ReportTool.StringConnectCrLf(tokBushoNmConct, tokYaku)
                    End If
                End If

                '敬称
                If ReportSetting.IsPrintTanto And Not String.IsNullOrEmpty(tokRow.TokTanNm) Then
                    tokKeisho = "様"
                Else
                    If String.IsNullOrEmpty(tokRow.TokKeisho) Then
                        tokKeisho = "様"
                    Else
                        tokKeisho = tokRow.TokKeisho
                    End If
                End If

                ' The honorific goes after the addressee block when that block has text, and
                ' otherwise after the recipient name. For example, with no department, title or
                ' contact printed, "A商事" becomes "A商事 様".
                If String.IsNullOrEmpty(tokShuBusho) Then
                    tokNm = tokNm & " " & tokKeisho
                Else
                    tokShuBusho = tokShuBusho & " " & tokKeisho
                End If

                Fields("TokYubin").Value = tokRow.TokYubin

                '住所
                Fields("TokAddr").Value = ReportTool.StringConnectCrLf(tokRow.TokAddr1, tokRow.TokAddr2)

                Fields("TokNm").Value = tokNm

                Fields("TokAtena").Value = tokShuBusho

                '郵便番号、住所バーコード変換
                barCode = ReportTool.PostBarcode.ConvPostAddrNo(tokRow.TokYubin.ToString, tokRow.TokAddr1.ToString().Trim + tokRow.TokAddr2.ToString().Trim)

                ' The barcode is built from the postal code plus both address lines, each trimmed
                ' and then concatenated. A result longer than 20 characters is printed blank
                ' rather than used.
                If barCode.Length > 20 Then
                    Fields("BarCd").Value = ""
                Else
                    Fields("BarCd").Value = barCode
                End If

                '宛名案内文字列（DM規定、請求書規定）

                If LayoutNaiyo.RptBunruiKbn = LibCommon.Constant.RptBunruiType.DM Then

                    'DMの場合
                    Fields("AtenaAnnaiStr").Value = ReportSetting.AtenaAnnaiStr_DM

                    ' Only Right and Center are mapped explicitly, so any other setting value
                    ' aligns the comment label left. The invoice branch below repeats the same
                    ' mapping with its own setting.
                    Select Case ReportSetting.AtenaAnnaiStrAlignKbn_DM

                        Case LibCommon.Constant.HorizontalTextAlignType.Right
                            '右
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Right

                        Case LibCommon.Constant.HorizontalTextAlignType.Center
                            '中央
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Center

                        Case Else
                            '左
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Left

                    End Select

                Else

                    '請求書の場合
                    Fields("AtenaAnnaiStr").Value = ReportSetting.AtenaAnnaiStr_Sei

                    Select Case ReportSetting.AtenaAnnaiStrAlignKbn_Sei

                        Case LibCommon.Constant.HorizontalTextAlignType.Right
                            '右
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Right

                        Case LibCommon.Constant.HorizontalTextAlignType.Center
                            '中央
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Center

                        Case Else
                            '左
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Left

                    End Select

                End If

                'ユーザ名
                Fields("UsrNm").Value = ReportTool.StringConnectCrLf(ReportSetting.UsrNm1, ReportSetting.UsrNm2)

                'ユーザ郵便番号
                Fields("UsrYubin").Value = ReportSetting.UsrYubin

                'ユーザ住所
                Fields("UsrAddr").Value = ReportTool.StringConnectCrLf(ReportSetting.UsrAddr1, ReportSetting.UsrAddr2)

                ' The TEL and FAX prefixes are added only when a number exists, so an unset number
                ' prints nothing instead of a bare label.
                If String.IsNullOrEmpty(ReportSetting.UsrTel) Then
                    Fields("UsrTel").Value = String.Empty
                Else
                    Fields("UsrTel").Value = "TEL " & ReportSetting.UsrTel
                End If

                If String.IsNullOrEmpty(ReportSetting.UsrFax) Then
                    Fields("UsrFax").Value = String.Empty
                Else
                    Fields("UsrFax").Value = "FAX " & ReportSetting.UsrFax
                End If

            End If

        Catch ex As Exception
            ' Setting EOF tells the engine no more records follow. The original exception is then
            ' rethrown unchanged to the caller.
            eArgs.EOF = True
            Throw
        End Try

    End Sub


End Class
