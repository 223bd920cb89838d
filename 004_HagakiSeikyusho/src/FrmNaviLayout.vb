' Lets the user pick one address-side (Atena) and one content-side (Naiyo) postcard layout from
' two thumbnail list views and saves the pair to the user settings. On load the form reads both
' design lists, then a nested processor per side fills its ImageList and ListView and shows a
' larger preview plus comment whenever the selection changes. SetDefaultValue then preselects the
' saved layouts, falling back to the first item. The next button checks the selections and
' requires both layouts to share the same DirectionKbn before saving and moving to the setting
' page.
Imports LibCommon
Imports LibCommon.HagakiDesign

Public Class FrmNaviLayout

    ''' <summary>
    ''' Thumbnail size shared by both ImageLists and by the thumbnails drawn for them, so the
    ''' ImageList never has to rescale an added image.
    ''' </summary>
    Private Shared IMAGE_SIZE As New Size(170, 120)

    ''' <summary>
    ''' Base folder for the design image files; every thumbnail and preview path is this combined
    ''' with an item's DspFileNm.
    ''' </summary>
    Public Shared HAGAKI_DESIGN_DIR As String


    ''' <summary>
    ''' One processor per side; each handles filling its list and updating its preview on selection
    ''' changes.
    ''' </summary>
    Private _AtenaProc As PageProcBase
    Private _NaiyoProc As PageProcBase
    ''' <summary>
    ''' Filled in Form_Load before Initialize runs, because both processors enumerate these lists
    ''' and look items up by DesignCd.
    ''' </summary>
    Private _DesignListAtena As AtenaList
    Private _DesignListNaiyo As NaiyoList

    'lvNaiyoでの選択変更が行われたか....
    Private _isSelectedNaiyo As Boolean = False

    ''' <summary>
    ''' Order matters: the lists must be loaded before Initialize builds the list views, and the
    ''' items must exist before SetDefaultValue selects them.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me._DesignListAtena = New AtenaList
        Me._DesignListAtena.Load(Setting.Ini.Instance.UseCustom)

        Me._DesignListNaiyo = New NaiyoList
        Me._DesignListNaiyo.Load(Setting.Ini.Instance.UseCustom)

        Initialize()
        SetDefaultValue()
    End Sub

    Private Sub cmdNext_Click(sender As System.Object, e As System.EventArgs) Handles cmdNext.Click

        ' The layout navigation button is enabled before validation, so it stays enabled even when
        ' a check below returns early.
        With CType(Me.ParentForm, FrmMenu)
            .EnabledNaviButton(.cmdNaviLayout, True)
        End With

        If Me.lvAtena.SelectedItems.Count = 0 Then
            MsgBox.ShowExclamation(MsgText.Default.ErrSelect, "宛名面レイアウト")
            Me.TabControl1.SelectedTab = Me.tpAtena
            Me.lvAtena.Focus()
            Return
        End If

        ' While _isSelectedNaiyo is False, an empty content-side selection does not block; the
        ' fallback below supplies a layout instead.
        If _isSelectedNaiyo AndAlso Me.lvNaiyo.SelectedItems.Count = 0 Then
            MsgBox.ShowExclamation(MsgText.Default.ErrSelect, "内容面レイアウト")
            Me.TabControl1.SelectedTab = Me.tpNaiyo
            Me.lvNaiyo.Focus()
            Return
        End If

        ' ImageKey holds the DesignCd as text, so it is parsed back to an integer to fetch the
        ' design item.
        Dim atenaItem As HagakiDesign.AtenaItem = Me._DesignListAtena.GetLayoutItem(CInt(Me.lvAtena.SelectedItems(0).ImageKey))
        Dim naiyoItem As HagakiDesign.NaiyoItem

        ' Fallback chain: the current selection, else the saved layout if its code is still
        ' listed, else the first listed design.
        If Me.lvNaiyo.SelectedItems.Count > 0 Then
            naiyoItem = Me._DesignListNaiyo.GetLayoutItem(CInt(Me.lvNaiyo.SelectedItems(0).ImageKey))
        ElseIf (HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo IsNot Nothing) Then
            If Me.lvNaiyo.Items.ContainsKey(HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo.DesignCd.ToString) Then
                naiyoItem = HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo
            Else
                naiyoItem = Me._DesignListNaiyo.GetLayoutItem(CInt(Me.lvNaiyo.Items(0).ImageKey))
            End If
        Else
            naiyoItem = Me._DesignListNaiyo.GetLayoutItem(CInt(Me.lvNaiyo.Items(0).ImageKey))
        End If

        ' Both sides must have the same DirectionKbn; on a mismatch nothing is saved and the user
        ' stays on this page.
        If atenaItem.DirectionKbn <> naiyoItem.DirectionKbn Then
            MsgBox.ShowExclamation(MsgText.Default.ErrHagakiDirection)
            Return
        End If

        ' Both layouts are stored together and persisted only after every check has passed.
        HagakiSeikyusho.Setting.User.Instance.LayoutAtena = atenaItem
        HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo = naiyoItem

        HagakiSeikyusho.Setting.User.Save()

        With CType(Me.ParentForm, FrmMenu)
            .ShowNaviForm(.cmdNaviSetting, True)
        End With
    End Sub


    Private Sub Initialize()

        ' Each handler is attached here and detached and re-attached inside the processor's
        ' Initialize, so one subscription remains once loading ends.
        Me._AtenaProc = New Atena(Me)
        AddHandler Me.lvAtena.ItemSelectionChanged, AddressOf Me._AtenaProc.ListView_ItemSelectionChanged
        Me._AtenaProc.Initialize()

        Me._NaiyoProc = New Naiyo(Me)
        AddHandler Me.lvNaiyo.ItemSelectionChanged, AddressOf Me._NaiyoProc.ListView_ItemSelectionChanged
        Me._NaiyoProc.Initialize()

    End Sub


    ''' <summary>
    ''' 初期値を画面にセットする。
    ''' </summary>
    Private Sub SetDefaultValue()

        ' Selecting an item raises ItemSelectionChanged, which draws the preview and comment for
        ' it. The code-keyed lookup works because each item's Name is its DesignCd. The fallback
        ' reads Items(0), which needs at least one item in the list.
        If (HagakiSeikyusho.Setting.User.Instance.LayoutAtena IsNot Nothing) Then
            If Me.lvAtena.Items.ContainsKey(HagakiSeikyusho.Setting.User.Instance.LayoutAtena.DesignCd.ToString) Then
                Me.lvAtena.Items(HagakiSeikyusho.Setting.User.Instance.LayoutAtena.DesignCd.ToString).Selected = True
                Me.lvAtena.Items(HagakiSeikyusho.Setting.User.Instance.LayoutAtena.DesignCd.ToString).Focused = True
            Else
                Me.lvAtena.Items(0).Selected = True
                Me.lvAtena.Items(0).Focused = True
            End If
        Else
            Me.lvAtena.Items(0).Selected = True
            Me.lvAtena.Items(0).Focused = True
        End If

        If (HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo IsNot Nothing) Then
            If Me.lvNaiyo.Items.ContainsKey(HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo.DesignCd.ToString) Then
                Me.lvNaiyo.Items(HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo.DesignCd.ToString).Selected = True
                Me.lvNaiyo.Items(HagakiSeikyusho.Setting.User.Instance.LayoutNaiyo.DesignCd.ToString).Focused = True
            Else
                Me.lvNaiyo.Items(0).Selected = True
                Me.lvNaiyo.Items(0).Focused = True
            End If
        Else
            Me.lvNaiyo.Items(0).Selected = True
            Me.lvNaiyo.Items(0).Focused = True
        End If

        ' The address side is always the tab shown first.
        Me.TabControl1.SelectedTab = Me.tpAtena

    End Sub


#Region "PageProc"
    ''' <summary>
    ''' Base for the two side processors; being nested, they can reach the form's private controls
    ''' and design lists through _owner.
    ''' </summary>
    Private MustInherit Class PageProcBase

        Protected _owner As FrmNaviLayout

        Public Sub New(ByVal owner As Form)
            ' The owner must be a FrmNaviLayout; DirectCast throws InvalidCastException for any
            ' other form.
            Me._owner = DirectCast(owner, FrmNaviLayout)
        End Sub

        Public MustOverride Sub Initialize()
        Public MustOverride Sub ListView_ItemSelectionChanged(sender As Object, e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)


        ''' <summary>
        ''' Scales the image to fit inside w×h while keeping its aspect ratio, centred on a white
        ''' background. Example: 1000×1480 into 170×120 gives ratios 0.17 and about 0.081. The
        ''' smaller one wins, so the result is 81×120, placed at x=(170-81)\2=44, y=0. The returned
        ''' bitmap belongs to the caller.
        ''' </summary>
        Protected Shared Function CreateThumbnail(ByVal image As Image, ByVal w As Integer, ByVal h As Integer) As Image
            Dim retImage As New Bitmap(w, h)

            Using g As Graphics = Graphics.FromImage(retImage)
                '指定されたサイズに縮小する
                g.FillRectangle(Brushes.White, 0, 0, w, h)

                'サムネイルの大きさ
                Dim srcRatio As Double = CDbl(w) / CDbl(image.Width)
                Dim dstRatio As Double = CDbl(h) / CDbl(image.Height)
                Dim dblRatio As Double = Math.Min(srcRatio, dstRatio)

                'サムネイルの大きさ、位置
                Dim nWidth As Integer = CInt(CDbl(image.Width) * dblRatio)
                Dim nHeight As Integer = CInt(CDbl(image.Height) * dblRatio)
                Dim retRect As New Rectangle((w - nWidth) \ 2, (h - nHeight) \ 2, nWidth, nHeight)

                g.DrawImage(image, retRect)
                ' Width and height are reduced by one so the right and bottom border lines stay
                ' inside the drawn image area.
                g.DrawRectangle(Pens.Black, retRect.X, retRect.Y, retRect.Width - 1, retRect.Height - 1)
                g.Dispose()

            End Using
            Return retImage
        End Function
    End Class

    ''' <summary>
    ''' 宛名面用初期処理クラス
    ''' </summary>
    ''' <remarks></remarks>
    Private Class Atena
        Inherits PageProcBase

        Public Sub New(ByVal owner As FrmNaviLayout)
            MyBase.New(owner)
        End Sub

        Public Overrides Sub Initialize()
            Dim designItem As HagakiDesign.AtenaItem
            ' The ImageList size is set before any image is added.
            Me._owner.ilAtena.ImageSize = IMAGE_SIZE
            With Me._owner.lvAtena
                .View = View.LargeIcon
                .LargeImageList = Me._owner.ilAtena
                .MultiSelect = False
                .ShowItemToolTips = True
                ' HideSelection False keeps the chosen item highlighted while focus is on another
                ' tab or control.
                .HideSelection = False
            End With
            Me._owner.lblAtenaComment.Text = String.Empty
            ' Detached while the list is filled, so no selection event reaches the preview code
            ' until every item exists.
            RemoveHandler Me._owner.lvAtena.ItemSelectionChanged, AddressOf Me.ListView_ItemSelectionChanged
            For idx As Integer = 0 To Me._owner._DesignListAtena.Count - 1
                designItem = Me._owner._DesignListAtena(idx)

                'DBのDSPFILENM列が空のレコードをなくさない場合は消す
                If Not String.IsNullOrEmpty(designItem.DspFileNm) Then

                    Dim filePath As String = IO.Path.Combine(FrmNaviLayout.HAGAKI_DESIGN_DIR, designItem.DspFileNm)

                    Dim imageSrc As Image
                    imageSrc = Image.FromFile(filePath)

                    Dim desighAtenaImage As Image

                    desighAtenaImage = CreateThumbnail(imageSrc, IMAGE_SIZE.Width, IMAGE_SIZE.Height)
                    ' The source is disposed right after the thumbnail is made, since
                    ' Image.FromFile keeps the file locked until then.
                    imageSrc.Dispose()

                    ' The image key and the item's Name are both the DesignCd text. ImageKey links
                    ' the item to its thumbnail and is parsed back in lookups, while Name allows
                    ' ContainsKey and key indexing by code.
                    Me._owner.ilAtena.Images.Add(designItem.DesignCd.ToString, desighAtenaImage)
                    Dim item As New ListViewItem

                    With item
                        .Name = designItem.DesignCd.ToString
                        .Text = designItem.DesignNm
                        .ToolTipText = designItem.Comment1
                        .ImageKey = designItem.DesignCd.ToString
                    End With

                    Me._owner.lvAtena.Items.Add(item)
                End If
            Next
            AddHandler Me._owner.lvAtena.ItemSelectionChanged, AddressOf Me.ListView_ItemSelectionChanged
        End Sub

        Public Overrides Sub ListView_ItemSelectionChanged(sender As Object, e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)

            ' The handler runs for both deselection and selection events, so the current preview
            ' bitmap is disposed each time before a new one replaces it.
            If Me._owner.pbAtena.Image IsNot Nothing Then
                Me._owner.pbAtena.Image.Dispose()
                Me._owner.pbAtena.Image = Nothing
            End If

            Dim designItem As HagakiDesign.AtenaItem = Me._owner._DesignListAtena.GetLayoutItem(CInt(e.Item.ImageKey))

            Dim filePath As String = IO.Path.Combine(FrmNaviLayout.HAGAKI_DESIGN_DIR, designItem.DspFileNm)

            Dim imageSrc As Image
            imageSrc = Image.FromFile(filePath)

            Dim desighAtenaImage As Image

            ''Form上のPictureBoxに合わせる
            desighAtenaImage = CreateThumbnail(imageSrc, Me._owner.pbAtena.Width, Me._owner.pbAtena.Height)
            ' Only the scaled copy is kept; it is sized to the PictureBox and becomes the preview.
            imageSrc.Dispose()
            Me._owner.pbAtena.Image = desighAtenaImage

            Me._owner.lblAtenaComment.Text = designItem.Comment1
        End Sub
    End Class

    ''' <summary>
    ''' 内容面用初期処理クラス
    ''' </summary>
    ''' <remarks></remarks>
    Private Class Naiyo
        Inherits PageProcBase

        Public Sub New(ByVal owner As FrmNaviLayout)
            MyBase.New(owner)
        End Sub
        ''' <summary>
        ''' Builds the content-side list just like the address side, but without skipping designs
        ''' whose display file name is empty.
        ''' </summary>
        Public Overrides Sub Initialize()

            Dim designItem As HagakiDesign.NaiyoItem
            Dim cd As Integer

            Me._owner.ilNaiyo.ImageSize = IMAGE_SIZE

            With Me._owner.lvNaiyo
                .View = View.LargeIcon
                .LargeImageList = Me._owner.ilNaiyo
                .MultiSelect = False
                .ShowItemToolTips = True
                .HideSelection = False
            End With

            Me._owner.lblNaiyoComment.Text = String.Empty

            RemoveHandler Me._owner.lvNaiyo.ItemSelectionChanged, AddressOf Me.ListView_ItemSelectionChanged

            For i As Integer = 0 To Me._owner._DesignListNaiyo.Count - 1
                designItem = Me._owner._DesignListNaiyo(i)
                cd = designItem.DesignCd

                Dim filePath As String = IO.Path.Combine(FrmNaviLayout.HAGAKI_DESIGN_DIR, designItem.DspFileNm)

                Dim imageSrc As Image
                imageSrc = Image.FromFile(filePath)

                Dim designNaiyoImage As Image
                designNaiyoImage = CreateThumbnail(imageSrc, IMAGE_SIZE.Width, IMAGE_SIZE.Height)
                imageSrc.Dispose()

                Me._owner.ilNaiyo.Images.Add(cd.ToString, designNaiyoImage)

                Dim item As New ListViewItem

                With item
                    .Name = designItem.DesignCd.ToString
                    .Text = designItem.DesignNm
                    .ToolTipText = designItem.Comment1
                    .ImageKey = cd.ToString
                End With

                Me._owner.lvNaiyo.Items.Add(item)
            Next

            AddHandler Me._owner.lvNaiyo.ItemSelectionChanged, AddressOf Me.ListView_ItemSelectionChanged
        End Sub

        Public Overrides Sub ListView_ItemSelectionChanged(sender As Object, e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)

            ' Frees the previous preview bitmap before drawing the one for the item in the event.
            If Me._owner.pbNaiyo.Image IsNot Nothing Then
                Me._owner.pbNaiyo.Image.Dispose()
                Me._owner.pbNaiyo.Image = Nothing
            End If

            ' The item's ImageKey is its DesignCd, which is used here to find the matching content
            ' design and its display file.
            Dim designItem As HagakiDesign.NaiyoItem = Me._owner._DesignListNaiyo.GetLayoutItem(CInt(e.Item.ImageKey))

            Dim filePath As String = IO.Path.Combine(FrmNaviLayout.HAGAKI_DESIGN_DIR, designItem.DspFileNm)

            Dim imageSrc As Image
            imageSrc = Image.FromFile(filePath)

            Dim desighNaiyoImage As Image

            ''Form上のPictureBoxに合わせる
            desighNaiyoImage = CreateThumbnail(imageSrc, Me._owner.pbNaiyo.Width, Me._owner.pbNaiyo.Height)
            imageSrc.Dispose()
            Me._owner.pbNaiyo.Image = desighNaiyoImage

            Me._owner.lblNaiyoComment.Text = designItem.Comment1
        End Sub
    End Class
#End Region

End Class
