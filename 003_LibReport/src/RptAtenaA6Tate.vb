' Fills an address face for one billing customer together with the sender's own details, using the
' ActiveReports event cycle. ReportStart chooses between the postcard label and the copy marker,
' and DataInitialize registers the unbound field names. FetchData then looks up the header row by
' HedKeyNo and takes its first customer row. From that row it builds the name, the
' department/title/contact block, the honorific, the address and the postal barcode. The comment
' text and the sender lines come from ReportSetting, and IsHikaePrint and HedKeyNo come from the
' base class.
Imports LibReport.ReportTool.PostBarcode
Imports LibReport.ReportTool
Imports LibReport.ReportSetting
Imports LibReport.LayoutNaiyo
Imports LibCommon.Report.DsReport
Imports LibCommon.Constant

Public Class RptAtenaA6Tate
    Inherits HagakiReportAtenaBase

#Region "プロパティ"

#End Region


#Region "イベントプロシージャ"

    ''' <summary>
    ''' レポート開始イベントハンドラー
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblPostCard.Text = ReportSetting.PostStr
        ' When IsHikaePrint is set, the copy text and its shape are shown and the postcard label
        ' is hidden. Otherwise the copy parts are hidden and the label keeps the visibility the
        ' layout gives it.
        If IsHikaePrint Then
            txtHikae.Visible = True
            shpHikae.Visible = True
            lblPostCard.Visible = False
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' レポートデータ初期化イベントハンドラー
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' FetchData writes to these fields by the same string keys, so any name added or renamed
        ' there must also be registered here.
        Fields.Add("TokYubin")
        Fields.Add("TokNm")
        Fields.Add("TokAddr")
        Fields.Add("TokAtena")
        Fields.Add("BarCd")
        Fields.Add("AtenaAnnaiStr")
        Fields.Add("UsrNm")
        Fields.Add("UsrYubin")
        Fields.Add("UsrAddr")
        Fields.Add("UsrTel")
        Fields.Add("UsrFax")
        Fields.Add("UsrEmail")
        Fields.Add("UsrURL")
    End Sub

    ''' <summary>
    ''' レポートデータセットイベントハンドラー
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="eArgs"></param>
    ''' <remarks></remarks>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData

        Try
            If eArgs.EOF = False Then
                ' Only the first customer row under the matching header is used. A header with no
                ' customer rows makes GetTokRows(0) throw, which the Catch below rethrows.
                Dim HedRow As HedRow = ReportData.Hed.FindByKeyNo(HedKeyNo)
                Dim TokRow As TokRow = HedRow.GetTokRows(0)

                Dim SeikyuName As String = String.Empty
                Dim TokAtena1 As String = String.Empty
                Dim Busho1 As String = String.Empty
                Dim Busho2 As String = String.Empty
                Dim Atena As String = String.Empty
                Dim TokAtena As String = String.Empty
                Dim strBarstr As String = String.Empty
                Dim UsrCoop As String

                '請求先名
                SeikyuName = StringConnectCrLf(TokRow.TokNm1, TokRow.TokNm2)
                '請求先部署
                If ReportSetting.IsPrintBusho1 Then Busho1 = TokRow.TokBushoNm1
                ' The department lines print only when their settings allow it. Otherwise they
                ' stay empty and drop out of the address block.
                If ReportSetting.IsPrintBusho2 Then Busho2 = TokRow.TokBushoNm2
                '請求先部署 2行目に組み合わせ
                TokAtena1 = StringConnectCrLf(Busho1, Busho2)
                '請求先役職
                If ReportSetting.IsPrintTantoYaku Then Atena = TokRow.TokYakuNm

                '請求先担当者
                If ReportSetting.IsPrintTanto Then
                    ' Title and contact combine as title only, contact only, or both joined by a
                    ' space, so 部長 and 山田 give "部長 山田". The contact is used only when IsPrintTanto
                    ' is on.
                    If Atena = String.Empty Then
                        '役職がない場合、担当者のみ
                        Atena = TokRow.TokTanNm
                    Else
                        If TokRow.TokTanNm = String.Empty Then
                            '担当者がない場合、役職のみ
                        Else
                            '請求先役職・担当者編集　役職、担当者名
                            Atena = Atena & " " & TokRow.TokTanNm
                        End If
                    End If
                End If

                ' The department block and the title/contact line are joined with a line break
                ' only when both have text. Otherwise whichever one exists is used, and the result
                ' may be empty.
                If TokAtena1 = String.Empty Then
                    '請求先部署がない場合は請求先役職・担当者編集　そのまま
                    TokAtena = Atena
                ElseIf Atena = String.Empty Then
                    TokAtena = TokAtena1
                Else
                    '請求先部署と請求先役職・担当者を連結
                    TokAtena = StringConnectCrLf(TokAtena1, Atena)
                End If

                '請求先敬称
                If ReportSetting.IsPrintTanto And TokRow.TokTanNm <> String.Empty Then
                    ' A printed contact name always takes 様. Without one, TokKeisho is used, and a
                    ' blank TokKeisho falls back to 様.
                    UsrCoop = "様"
                Else
                    If TokRow.TokKeisho = String.Empty Then
                        '敬称に文字列がない場合は"様"
                        UsrCoop = "様"
                    Else
                        UsrCoop = TokRow.TokKeisho
                    End If
                End If

                '請求先名　先方敬称編集
                If TokAtena = String.Empty Then
                    ' The honorific follows the last printed line of the recipient. For example,
                    ' with no department, title or contact and TokKeisho 御中, the name becomes
                    ' "name 御中". When a block exists, it goes after the block instead.
                    SeikyuName = SeikyuName & " " & UsrCoop
                Else
                    TokAtena = TokAtena & " " & UsrCoop
                End If

                '郵便番号
                Fields("TokYubin").Value = TokRow.TokYubin
                '請求先住所
                Fields("TokAddr").Value = ReportTool.StringConnectCrLf(TokRow.TokAddr1, TokRow.TokAddr2)
                '請求先名称1,2
                Fields("TokNm").Value = SeikyuName
                '請求先部署、役職等
                Fields("TokAtena").Value = TokAtena
                'バーコード
                strBarstr = ReportTool.PostBarcode.ConvPostAddrNo(TokRow.TokYubin.ToString, TokRow.TokAddr1.ToString.Trim & TokRow.TokAddr2.ToString.Trim)
                ' The barcode is built from the postal code plus both trimmed address lines. If
                ' the result is longer than 20 characters, the barcode field is left blank rather
                ' than printed.
                If strBarstr.Length > 20 Then
                    '住所が長いとエラー対策
                    Fields("BarCd").Value = ""
                Else
                    Fields("BarCd").Value = strBarstr
                End If
                'コメント
                If LayoutNaiyo.RptBunruiKbn = RptBunruiType.DM Then
                    Fields("AtenaAnnaiStr").Value = ReportSetting.AtenaAnnaiStr_DM
                    ' For DM reports, both the comment text and its alignment come from the DM
                    ' settings. Any alignment value other than Right or Center falls to Left.
                    Select Case ReportSetting.AtenaAnnaiStrAlignKbn_DM
                        Case HorizontalTextAlignType.Right
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                        Case HorizontalTextAlignType.Center
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                        Case Else  'Left
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                    End Select
                Else
                    '請求書
                    Fields("AtenaAnnaiStr").Value = ReportSetting.AtenaAnnaiStr_Sei
                    ' Any other report type uses the invoice comment settings, with the same
                    ' fallback to Left alignment.
                    Select Case ReportSetting.AtenaAnnaiStrAlignKbn_Sei
                        Case HorizontalTextAlignType.Right
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                        Case HorizontalTextAlignType.Center
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                        Case Else  'Left
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                    End Select
                End If

                '自社の名前
                Fields("UsrNm").Value = ReportTool.StringConnectCrLf(ReportSetting.UsrNm1, ReportSetting.UsrNm2)
                '自社の郵便番号
                Fields("UsrYubin").Value = ReportSetting.UsrYubin
                '自社の住所
                Fields("UsrAddr").Value = ReportTool.StringConnectCrLf(ReportSetting.UsrAddr1, ReportSetting.UsrAddr2)

                ' The TEL prefix is added only when a number exists, so a blank setting prints
                ' nothing.
                If ReportSetting.UsrTel = String.Empty Then
                    '電話番号
                    Fields("UsrTel").Value = String.Empty
                Else
                    '電話番号
                    Fields("UsrTel").Value = "TEL " & ReportSetting.UsrTel
                End If

                ' The FAX prefix follows the same rule, so an empty FAX setting leaves the field
                ' empty.
                If ReportSetting.UsrFax = String.Empty Then
                    'FAX
                    Fields("UsrFax").Value = String.Empty
                Else
                    'FAX
                    Fields("UsrFax").Value = "FAX " & ReportSetting.UsrFax
                End If
            End If

        Catch ex As Exception
            ' On any error, the data is marked as ended before the exception is rethrown, so no
            ' further rows are fetched.
            eArgs.EOF = True
            Throw
        End Try

    End Sub

#End Region

#Region "メソッド"

#End Region


End Class
