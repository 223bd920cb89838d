' Lays out one addressee block for an ActiveReports report, with the recipient's postal code,
' address, name, department and contact lines, a postal barcode, a guidance line and the sender's
' details. ReportStart sets the static controls from ReportSetting and IsHikaePrint,
' DataInitialize registers the unbound field names, and FetchData fills those fields. FetchData
' reads the Hed row keyed by HedKeyNo and its first Tok row, so that row and at least one child
' row must exist before fetching starts.
Imports LibCommon
Imports LibCommon.Constant
Imports LibControl

''' <summary>
''' ÇhÇnÉ^ÉCÉvÇRó÷ûåê[ÇËÇáÇ§Ç∫Åiè„â∫Åj ÉåÉ|Å[ÉgíÜÅiì‡óeÅj
''' </summary>
''' <remarks></remarks>
Public Class RptHgTateAtenaAdr

    ''' <summary>
    ''' ÉåÉ|Å[ÉgÉXÉ^Å[ÉgéûÇ…îªíË
    ''' </summary>
    ''' <param name="sender">îΩâûÇµÇΩé“</param>
    ''' <param name="e">ÉCÉxÉìÉgÇÃÉvÉçÉpÉeÉB</param>
    ''' <remarks></remarks>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        lblPostCard.Text = ReportSetting.PostStr

        ' When IsHikaePrint is True, txtHikae and shpHikae are shown and lblPostCard is hidden.
        ' Otherwise the first two are hidden and lblPostCard keeps its designed visibility.
        If IsHikaePrint = True Then
            txtHikae.Visible = True
            shpHikae.Visible = True
            lblPostCard.Visible = False
        Else
            txtHikae.Visible = False
            shpHikae.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' DataInitializeéûÇ…îªíË
    ''' </summary>
    ''' <param name="sender">îΩâûÇµÇΩé“</param>
    ''' <param name="e">ÉCÉxÉìÉgÉvÉçÉpÉeÉB</param>
    ''' <remarks></remarks>
    Private Sub Report_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

        ' Each field registered here is set in FetchData under the same string name, so a rename
        ' must be made in both places.
        Me.Fields.Add("TokYubin")
        Me.Fields.Add("TokNm")
        Me.Fields.Add("TokAddr")
        Me.Fields.Add("TokAtena")
        Me.Fields.Add("BarCd")
        Me.Fields.Add("AtenaAnnaiStr")
        Me.Fields.Add("UsrNm")
        Me.Fields.Add("UsrYubin")
        Me.Fields.Add("UsrAddr")
        Me.Fields.Add("UsrTel")
        Me.Fields.Add("UsrFax")
        Me.Fields.Add("UsrEmail")
        Me.Fields.Add("UsrURL")

    End Sub

    ''' <summary>
    ''' ÉfÅ[É^ÉtÉFÉbÉ`é≤Ç…îªíËÅÐÉfÅ[É^Çê›íË
    ''' </summary>
    ''' <param name="sender">èÓïÒîªíËÇçsÇ¡ÇΩéû</param>
    ''' <param name="eArgs">ÉtÉFÉbÉ`ÉCÉxÉìÉgÅuEndÅv Ç÷ÇÃÉ|ÉCÉìÉ^Ç‹ÇΩÇÕèIóπéwé¶Ç™ì¸Ç¡ÇƒÇ¢ÇÈ</param>
    ''' <remarks></remarks>
    Private Sub Report_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        Dim dr As LibCommon.Report.DsReport.HedRow
        Dim trs As LibCommon.Report.DsReport.TokRow

        Dim barCode As String

        Dim tmpTokNm1 As String
        Dim tmpTokNm2 As String
        Dim tmpTokNm3 As String
        Dim tmpTokKeisho As String

        Dim tmpBushoNm As String
        Dim tmpTanto As String

        Dim tmpAtena As String
        Dim tmp_tantoYakuNm As String
        Dim tmp_tokTanNm As String

        ' Any failure, such as a missing Hed row or a Hed row with no Tok rows, sets EOF so the
        ' engine stops fetching, and then rethrows the exception to the caller.
        Try
            If eArgs.EOF = False Then

                dr = ReportData.Hed.FindByKeyNo(HedKeyNo)
                trs = dr.GetTokRows()(0)

                ' Every piece starts as String.Empty so that pieces whose ReportSetting flag is
                ' off take part in the later IsNullOrEmpty tests and joins as empty.
                tmpTokNm1 = String.Empty
                tmpBushoNm = String.Empty
                tmpTokNm2 = String.Empty
                tmpTokNm3 = String.Empty
                tmp_tantoYakuNm = String.Empty
                tmpAtena = String.Empty
                barCode = String.Empty
                tmpTanto = String.Empty
                tmp_tokTanNm = String.Empty

                tmpTokNm1 = ReportTool.StringConnectCrLf(trs.TokNm1, trs.TokNm2)

                If ReportSetting.IsPrintBusho1 Then
                    tmpTokNm2 = trs.TokBushoNm1
                End If
                If ReportSetting.IsPrintBusho2 Then
                    tmpTokNm3 = trs.TokBushoNm2
                End If

                tmpBushoNm = ReportTool.StringConnectCrLf(tmpTokNm2, tmpTokNm3)

                If ReportSetting.IsPrintTantoYaku Then
                    tmp_tantoYakuNm = trs.TokYakuNm
                End If

                ' Joins the title and the person's name with a space. With both present, "Yaku"
                ' and "Tan" give "Yaku Tan". With no title, the name alone is used, and a name
                ' that is empty leaves the title unchanged.
                If ReportSetting.IsPrintTanto Then
                    If String.IsNullOrEmpty(tmp_tantoYakuNm) Then
                        tmp_tantoYakuNm = trs.TokTanNm
                    Else
                        If Not String.IsNullOrEmpty(trs.TokTanNm) Then
                            tmp_tantoYakuNm = tmp_tantoYakuNm & " " & trs.TokTanNm
                        End If
                    End If
                End If

                ' The department lines and the title/person line go on separate lines, and either
                ' one is used alone when the other is empty.
                If String.IsNullOrEmpty(tmpBushoNm) Then
                    tmpAtena = tmp_tantoYakuNm
                ElseIf String.IsNullOrEmpty(tmp_tantoYakuNm) Then
                    tmpAtena = tmpBushoNm
                Else
                    tmpAtena = ReportTool.StringConnectCrLf(tmpBushoNm, tmp_tantoYakuNm)
                End If

                ' A printed person's name always takes the fixed honorific "様", overriding
                ' TokKeisho. With no person, TokKeisho is used, or "様" if TokKeisho is empty.
                If ReportSetting.IsPrintTanto And Not String.IsNullOrEmpty(trs.TokTanNm) Then
                    tmpTokKeisho = "様"
                ElseIf String.IsNullOrEmpty(trs.TokKeisho) Then
                    tmpTokKeisho = "様"
                Else
                    tmpTokKeisho = trs.TokKeisho
                End If

                ' The honorific goes after the last line of the addressee. With no department or
                ' person, name "A" becomes "A 様". Otherwise the honorific follows the
                ' department/person text and the name is left bare.
                If String.IsNullOrEmpty(tmpAtena) Then
                    tmpTokNm1 &= " " & tmpTokKeisho
                Else
                    tmpAtena &= " " & tmpTokKeisho
                End If


                Fields.Item("TokYubin").Value = trs.TokYubin    '[ç¨]óXï÷î‘çÜ
                Fields.Item("TokAddr").Value = ReportTool.StringConnectCrLf(trs.TokAddr1, trs.TokAddr2)    '[ç¨]ë§èÀè†
                Fields.Item("TokNm").Value = tmpTokNm1          '[ç¨]ì‡éÆ
                Fields.Item("TokAtena").Value = tmpAtena        '[ç¨]ì‡î¿åÇµ

                'Barcode
                barCode = ReportTool.PostBarcode.ConvPostAddrNo _
                            (trs.TokYubin.ToString(), _
                             trs.TokAddr1.ToString().Trim() & trs.TokAddr2.ToString().Trim())

                ' A converted barcode longer than 20 characters prints no barcode at all. For
                ' example, a 23-character result is blanked, while a 20-character result prints.
                If barCode.Length > 20 Then
                    Fields.Item("BarCd").Value = ""
                Else
                    Fields.Item("BarCd").Value = barCode
                End If

                ' The guidance text and the alignment of lblComment come from the DM settings when
                ' RptBunruiKbn is DM, and from the _Sei settings otherwise. An alignment value
                ' that is neither Right nor Center falls back to Left.
                If LayoutNaiyo.RptBunruiKbn = RptBunruiType.DM Then
                    'DM
                    Fields.Item("AtenaAnnaiStr").Value = ReportSetting.AtenaAnnaiStr_DM
                    Select Case ReportSetting.AtenaAnnaiStrAlignKbn_DM
                        Case HorizontalTextAlignType.Right
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                        Case HorizontalTextAlignType.Center
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                        Case Else
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                    End Select
                Else
                    Fields.Item("AtenaAnnaiStr").Value = ReportSetting.AtenaAnnaiStr_Sei
                    Select Case ReportSetting.AtenaAnnaiStrAlignKbn_Sei
                        Case HorizontalTextAlignType.Right
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
                        Case HorizontalTextAlignType.Center
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                        Case Else
                            lblComment.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
                    End Select
                End If

                Fields.Item("UsrNm").Value = ReportTool.StringConnectCrLf(ReportSetting.UsrNm1, ReportSetting.UsrNm2)

                Fields.Item("UsrYubin").Value = ReportSetting.UsrYubin
                Fields.Item("UsrAddr").Value = ReportTool.StringConnectCrLf(ReportSetting.UsrAddr1, ReportSetting.UsrAddr2)
                ' The "TEL " and "FAX " prefixes are added only when a number exists, so an empty
                ' setting leaves the line blank rather than printing a bare label.
                If String.IsNullOrEmpty(ReportSetting.UsrTel) = True Then
                    Fields.Item("UsrTel").Value = String.Empty
                Else
                    Fields.Item("UsrTel").Value = "TEL " & ReportSetting.UsrTel
                End If
                If String.IsNullOrEmpty(ReportSetting.UsrFax) = True Then
                    Fields.Item("UsrFax").Value = String.Empty

                Else
                    Fields.Item("UsrFax").Value = "FAX " & ReportSetting.UsrFax
                End If


            End If
        Catch ex As Exception
            eArgs.EOF = True
            Throw
        End Try
    End Sub
End Class
