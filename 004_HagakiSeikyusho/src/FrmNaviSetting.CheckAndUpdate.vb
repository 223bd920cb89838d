' Validates the image-path fields of the navigation settings form and copies every on-screen value
' into the user report settings. IsInputErr acts only when the sender is cmdNext. It checks five
' image paths in a fixed order: seal, jisha, secret, tushin, then zentai. On the first failure it
' shows a warning, switches TabControl1 to the tab holding that field, sets focus and returns
' True. UpdateSetting writes text boxes, check boxes, combo selections, numeric values and panel
' colours into Setting.User.Instance.ReportSetting without validating anything, so it should run
' only after IsInputErr returns False.
Imports LibCommon

Partial Public Class FrmNaviSetting
    Inherits LibControl.CsForm

#Region "入力チェック"

    ''' <summary>
    '''     入力チェックを行う
    ''' </summary>
    ''' <param name="sender">呼び出し元オブジェクト</param>
    ''' <returns>True:入力エラー有り/False:入力エラー無し</returns>
    Private Function IsInputErr(ByVal sender As Object) As Boolean

        ' Any sender other than cmdNext skips every check and falls through to Return False, so
        ' only the next step is gated by path validation.
        If sender.Equals(cmdNext) Then
            '次へボタン押下時

            If txtImageSealPath.Visible = True AndAlso
               Not String.IsNullOrEmpty(txtImageSealPath.Text) Then
                '----------------------------------------------
                'パスに使用できない文字が使われていないかチェック
                '----------------------------------------------
                If txtImageSealPath.Text.IndexOfAny(IO.Path.GetInvalidPathChars) <> -1 Then
                    ' The second argument names the field in the message, and the tab switch and
                    ' focus that follow lead the user to the offending box. IndexOfAny returns -1
                    ' when none of the invalid path characters occur, so any other result means at
                    ' least one was found.
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "社印画像")
                    TabControl1.SelectedTab = tpBasic
                    txtImageSealPath.Focus()
                    ' Returning at the first failure means at most one message appears per click,
                    ' and later fields are not checked until this one passes.
                    Return True
                End If

                '----------------------------------------------
                'ファイルが画像出ない場合エラー
                '----------------------------------------------
                If Not Constant.ReportImage.IsPictureFile(txtImageSealPath.Text) Then
                    ' The seal image accepts only picture files, while the other four paths also
                    ' accept OLE files.
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "社印画像")
                    TabControl1.SelectedTab = tpBasic
                    txtImageSealPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                '指定されたファイルの存在チェック
                '----------------------------------------------
                If Not IO.File.Exists(txtImageSealPath.Text) Then
                    ' Existence is checked last, so File.Exists only sees paths that passed the
                    ' character and extension checks. A path the process cannot reach also counts
                    ' as missing here.
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "社印画像")
                    TabControl1.SelectedTab = tpBasic
                    txtImageSealPath.Focus()
                    Return True
                End If

            End If

            ' Hidden or empty fields are skipped, so an empty path is accepted as no image. A path
            ' in a hidden box reaches UpdateSetting unchecked.
            If txtImageJishaPath.Visible = True AndAlso
               Not String.IsNullOrEmpty(txtImageJishaPath.Text) Then
                '----------------------------------------------
                'パスに使用できない文字が使われていないかチェック
                '----------------------------------------------
                If txtImageJishaPath.Text.IndexOfAny(IO.Path.GetInvalidPathChars) <> -1 Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "自社画像")
                    ' Jisha and secret images live on tpAtena, tushin and zentai on tpNaiyo, and
                    ' the seal image on tpBasic.
                    TabControl1.SelectedTab = tpAtena
                    txtImageJishaPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                'ファイルがOLEでない、もしくは画像出ない場合エラー
                '----------------------------------------------
                If Not Constant.ReportImage.IsOleFile(txtImageJishaPath.Text) AndAlso
                   Not Constant.ReportImage.IsPictureFile(txtImageJishaPath.Text) Then
                    ' The error is raised only when the path is neither an OLE file nor a picture
                    ' file, so passing either test is enough.
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "自社画像")
                    TabControl1.SelectedTab = tpAtena
                    txtImageJishaPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                '指定されたファイルの存在チェック
                '----------------------------------------------
                If Not IO.File.Exists(txtImageJishaPath.Text) Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "自社欄画像")
                    TabControl1.SelectedTab = tpAtena
                    ' For a missing file, focus goes to cmdImageJisha instead of the text box,
                    ' while the character and extension errors focus the text box itself. The
                    ' secret, tushin and zentai blocks follow the same pattern.
                    cmdImageJisha.Focus()
                    Return True
                End If

            End If

            ' The secret image gets the same three-stage check, in the same order, on tpAtena.
            If txtImageSecretPath.Visible = True AndAlso
               Not String.IsNullOrEmpty(txtImageSecretPath.Text) Then
                '----------------------------------------------
                'パスに使用できない文字が使われていないかチェック
                '----------------------------------------------
                If txtImageSecretPath.Text.IndexOfAny(IO.Path.GetInvalidPathChars) <> -1 Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "シークレット画像")
                    TabControl1.SelectedTab = tpAtena
                    txtImageSecretPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                'ファイルがOLEでない、もしくは画像出ない場合エラー
                '----------------------------------------------
                If Not Constant.ReportImage.IsOleFile(txtImageSecretPath.Text) AndAlso
                   Not Constant.ReportImage.IsPictureFile(txtImageSecretPath.Text) Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "シークレット画像")
                    TabControl1.SelectedTab = tpAtena
                    txtImageSecretPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                '指定されたファイルの存在チェック
                '----------------------------------------------
                If Not IO.File.Exists(txtImageSecretPath.Text) Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "シークレット画像")
                    TabControl1.SelectedTab = tpAtena
                    cmdImageSecret.Focus()
                    Return True
                End If

            End If

            ' The tushin image gets the same checks, and its errors switch to tpNaiyo.
            If txtImageTushinPath.Visible = True AndAlso
               Not String.IsNullOrEmpty(txtImageTushinPath.Text) Then
                '----------------------------------------------
                'パスに使用できない文字が使われていないかチェック
                '----------------------------------------------
                If txtImageTushinPath.Text.IndexOfAny(IO.Path.GetInvalidPathChars) <> -1 Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "通信欄画像")
                    TabControl1.SelectedTab = tpNaiyo
                    txtImageTushinPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                'ファイルがOLEでない、もしくは画像出ない場合エラー
                '----------------------------------------------
                If Not Constant.ReportImage.IsOleFile(txtImageTushinPath.Text) AndAlso
                   Not Constant.ReportImage.IsPictureFile(txtImageTushinPath.Text) Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "通信欄画像")
                    TabControl1.SelectedTab = tpNaiyo
                    txtImageTushinPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                '指定されたファイルの存在チェック
                '----------------------------------------------
                If Not IO.File.Exists(txtImageTushinPath.Text) Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "通信欄画像")
                    TabControl1.SelectedTab = tpNaiyo
                    cmdImageTushin.Focus()
                    Return True
                End If

            End If

            ' This is the last field checked. Leaving this block without a return means every
            ' visible, non-empty path passed.
            If txtImageZentaiPath.Visible = True AndAlso
                Not String.IsNullOrEmpty(txtImageZentaiPath.Text) Then
                '----------------------------------------------
                'パスに使用できない文字が使われていないかチェック
                '----------------------------------------------
                If txtImageZentaiPath.Text.IndexOfAny(IO.Path.GetInvalidPathChars) <> -1 Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathInvalid, "全体画像")
                    TabControl1.SelectedTab = tpNaiyo
                    txtImageZentaiPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                'ファイルがOLEでない、もしくは画像出ない場合エラー
                '----------------------------------------------
                If Not Constant.ReportImage.IsOleFile(txtImageZentaiPath.Text) AndAlso
                   Not Constant.ReportImage.IsPictureFile(txtImageZentaiPath.Text) Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrPathExtension, "全体画像")
                    TabControl1.SelectedTab = tpNaiyo
                    txtImageZentaiPath.Focus()
                    Return True
                End If

                '----------------------------------------------
                '指定されたファイルの存在チェック
                '----------------------------------------------
                If Not IO.File.Exists(txtImageZentaiPath.Text) Then
                    LibCommon.MsgBox.ShowExclamation(MsgText.Default.ErrExistFile, "全体画像")
                    TabControl1.SelectedTab = tpNaiyo
                    cmdImageZentai.Focus()
                    Return True
                End If

            End If

        End If

        ' Reached when the sender is not cmdNext, or when every visible, non-empty path passed all
        ' three checks.
        Return False

    End Function

#End Region

#Region "ユーザー設定ファイル更新"

    ''' <summary>
    '''     ユーザー設定を画面の値に更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateSetting()
        ' s refers to the report settings held by the user settings instance. The assignments
        ' below set its properties directly, and this method does not save them anywhere itself.
        Dim s As ReportSetting
        s = Setting.User.Instance.ReportSetting

        s.UsrNm1 = txtUsrNm1.Text
        s.UsrNm2 = txtUsrNm2.Text
        s.UsrYubin = txtUsrYubin.Text
        s.UsrAddr1 = txtUsrAddr1.Text
        s.UsrAddr2 = txtUsrAddr2.Text
        s.UsrTel = txtUsrTel.Text
        s.UsrFax = txtUsrFax.Text
        ' DirectCast needs SelectedItem to actually be a Constant.PrnYearType, so the combo must
        ' be filled with those values rather than display strings. Otherwise an
        ' InvalidCastException is thrown, and the same holds for every DirectCast below.
        s.PrnYearKbn = DirectCast(cboPrnYear.SelectedItem, Constant.PrnYearType)
        s.FurikomiKozaInfo = txtFurikomiKozaInfo.Text
        ' The path is stored exactly as typed, including an empty string when no image is chosen.
        s.ImageSealPath = txtImageSealPath.Text
        s.ImageSealZoomKbn = DirectCast(cboImageSealZoomKbn.SelectedItem, Constant.ImageZoomType)
        ' CInt converts the Decimal Value with banker's rounding, so 3.5 becomes 4 and 2.5 becomes
        ' 2. It throws OverflowException outside the Integer range.
        s.SeikyuNoKetaSuu = CInt(nudSeikyuNoKetaSuu.Value)
        s.SeikyuNoAlignKbn = DirectCast(cboSeikyuNoAlignKbn.SelectedItem, Constant.HorizontalTextAlignType)
        s.SeikyuNoFillCharKbn = DirectCast(cboSeikyuNoFillCharKbn.SelectedItem, Constant.FillCharType)
        s.DenNoKetaSuu = CInt(nudDenNoKetaSuu.Value)
        s.DenNoAlignKbn = DirectCast(cboDenNoAlignKbn.SelectedItem, Constant.HorizontalTextAlignType)
        s.DenNoFillCharKbn = DirectCast(cboDenNoFillCharKbn.SelectedItem, Constant.FillCharType)
        s.UsrTorokuNo = txtUsrTorokuNo.Text

        ' Each check box's Checked state maps one-to-one to a Boolean print flag.
        s.IsPrintBusho1 = chkPrintBusho1.Checked
        s.IsPrintBusho2 = chkPrintBusho2.Checked
        s.IsPrintTanto = chkPrintTanto.Checked
        s.IsPrintTantoYaku = chkPrintTantoYaku.Checked

        s.PostStr = txtPostStr.Text
        ' The Sei and DM variants of the guide string each keep their own text and alignment.
        s.AtenaAnnaiStr_Sei = txtAtenaAnnaiStrSei.Text
        s.AtenaAnnaiStrAlignKbn_Sei = DirectCast(cboAtenaAnnaiStrAlignKbnSei.SelectedItem, Constant.HorizontalTextAlignType)
        s.AtenaAnnaiStr_DM = txtAtenaAnnaiStrDM.Text
        s.AtenaAnnaiStrAlignKbn_DM = DirectCast(cboAtenaAnnaiStrAlignKbnDM.SelectedItem, Constant.HorizontalTextAlignType)

        ' Paths and zoom types for the jisha and secret images are stored the same way as the seal
        ' image.
        s.ImageJishaPath = txtImageJishaPath.Text
        s.ImageJishaZoomKbn = DirectCast(cboImageJishaZoomKbn.SelectedItem, Constant.ImageZoomType)
        s.ImageSecretPath = txtImageSecretPath.Text
        s.ImageSecretZoomKbn = DirectCast(cboImageSecretZoomKbn.SelectedItem, Constant.ImageZoomType)

        s.NaiyoAnnaiStr = txtNaiyoAnnaiStr.Text
        s.TitleZenSeiKin = txtTitleZenSeiKin.Text
        s.TitleNyukin = txtTitleNyukin.Text
        s.TitleChoseiKin = txtTitleChoseiKin.Text
        s.TitleKuriKin = txtTitleKuriKin.Text
        s.TitleUriKin = txtTitleUriKin.Text
        s.TitleZeiKin = txtTitleZeiKin.Text
        s.TitleKonSeiKin = txtTitleKonSeiKin.Text
        ' The Title* texts and IsPrnTitle* flags pair up by suffix, and a title is stored even
        ' when its flag is off.
        s.IsPrnTitleZenSeiKin = chkPrnTitleZenSeiKin.Checked
        s.IsPrnTitleNyukin = chkPrnTitleNyukin.Checked
        s.IsPrnTitleChoseiKin = chkPrnTitleChoseiKin.Checked
        s.IsPrnTitleKuriKin = chkPrnTitleKuriKin.Checked
        s.IsPrnTitleUriKin = chkPrnTitleUriKin.Checked
        s.IsPrnTitleZeiKin = chkPrnTitleZeiKin.Checked
        s.IsPrnTitleKonSeiKin = chkPrnTitleKonSeiKin.Checked
        s.TitleOnlyKonSeiKin = txtTitleOnlyKonSeiKin.Text
        s.MeiTitleDate = txtMeiTitleDate.Text
        s.MeiTitleDenNo = txtMeiTitleDenNo.Text
        s.MeiTitleHinNm = txtMeiTitleHinNm.Text
        s.MeiTitleSuu = txtMeiTitleSuu.Text
        s.MeiTitleTani = txtMeiTitleTani.Text
        s.MeiTitleTanka = txtMeiTitleTanka.Text
        s.MeiTitleUriage = txtMeiTitleUriage.Text
        ' Colours are stored as strings taken from each panel's BackColor. A named colour such as
        ' Color.Red becomes "Red", while an unnamed one such as Color.FromArgb(255, 0, 0) becomes
        ' "#FF0000", and the alpha channel is dropped.
        s.HeaderForeColorStr = Drawing.ColorTranslator.ToHtml(pnlHeaderForeColor.BackColor)
        s.HeaderBackColorStr = Drawing.ColorTranslator.ToHtml(pnlHeaderBackColor.BackColor)
        s.LineColorStr = Drawing.ColorTranslator.ToHtml(pnlLineColor.BackColor)
        s.AlternateBackColorStr = Drawing.ColorTranslator.ToHtml(pnlAlternateBackColor.BackColor)
        ' NaiyoTsushinStr takes its text from txtTushinStr, so the property and control names
        ' differ here.
        s.NaiyoTsushinStr = txtTushinStr.Text
        s.ImageTushinPath = txtImageTushinPath.Text
        s.ImageTushinZoomKbn = DirectCast(cboImageTushinZoomKbn.SelectedItem, Constant.ImageZoomType)
        s.ImageZentaiPath = txtImageZentaiPath.Text
        s.ImageZentaiZoomKbn = DirectCast(cboImageZentaiZoomKbn.SelectedItem, Constant.ImageZoomType)
        ' The IsNotPrn_* flags are stored straight from their check boxes, with no cross-check
        ' between them.
        s.IsNotPrn_AllZero = chkNotPrn_AllZero.Checked
        s.IsNotPrn_Zero = chkNotPrn_Zero.Checked
        s.IsNotPrn_Minus = chkNotPrn_Minus.Checked
        s.IsNotPrn_Meisai = chkNotPrn_Meisai.Checked

        ' This clears only the local variable, and Setting.User.Instance.ReportSetting is not
        ' affected by it.
        s = Nothing

    End Sub

#End Region

End Class
