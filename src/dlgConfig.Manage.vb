' Validates the settings dialog before it is accepted and keeps dependent controls enabled,
' visible or read-only to match the current choices. The validation functions check the zoom and
' hotkey tabs in a fixed order. At the first problem they switch to the relevant tab, show a
' resource message, focus the offending control and return False. The routines ending in Manage
' derive each dependent control's state only from the checkbox, radio button or combo box it
' follows, so they can be rerun after any change. radCVTypeManage defers to the two transparency
' routines so that the transparency rows follow their checkboxes once a line type enables them.
' The two dialog helpers return an empty value when the user cancels.
Imports System.Drawing.Drawing2D

Partial Public Class dlgConfig
    Inherits System.Windows.Forms.Form

    '*** Control Array member ***

    '全般 > ズーム機能

    '全般 > クロスカーソル表示　－　クロスカーソル色設定　－　クロスカーソルライン幅
    '全般 > クロスカーソル表示　－　クロスカーソルライン表示座標
    '全般 > クロスカーソル表示　－　クロスカーソル種別　（垂直、水平、クロス）
    '追加 ツールチップ表示
    '全般 > クロスカーソル表示　－　クロスカーソル色設定　－　クロスカーソル色選択　（縦線。横線)
    '全般 > 背景表示　－　背景画像設定

#Region "非公開メソッド"

    ''' <summary>
    ''' [全般]ズーム機能の設定内容の妥当性をチェックする
    ''' </summary>
    ''' <returns>True:OK/False:NG</returns>
    ''' <remarks>Created 2016/06/01
    ''' Changed 2016/10/25 新ズーム機能（複数枚同時表示）
    ''' </remarks>
    Private Function CheckZoom() As Boolean

        '新ズーム機能（複数枚同時表示）
        '表示場所の選択チェック
        If radLTFollow.Checked = False And radLTWindow.Checked = False Then
            'アラームメッセージ表示
            tabctrlConfig.SelectTab(IDX_TAB_ZOOM)
            ' The tab is switched before the message and focus so that radLTFollow is on the
            ' visible page when Focus runs; returning here skips the preset and matrix checks.
            clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_ZM_NOSELECT_DISP)
            radLTFollow.Focus()
            Return False
        End If

        'プリセットの選択チェック
        If cboLCPreset.SelectedIndex = -1 Then
            'アラームメッセージ表示
            tabctrlConfig.SelectTab(IDX_TAB_ZOOM)
            ' SelectedIndex -1 means nothing is chosen in the preset combo, so the matrix cannot
            ' be judged and the preset box gets focus instead.
            clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_ZM_NOSELECT_PRESET)
            cboLCPreset.Focus()
            Return False

        Else

            '選択したプリセットを取得
            Dim filter As clsConfigZoomColorFilter =
                DirectCast(cboLCPreset.SelectedItem, clsConfigZoomColorFilter)

            ' cboLCPresetManage unlocks the matrix only for the custom preset. The 25 text boxes
            ' are read-only for any other preset and filled from that preset, so only the custom
            ' case needs a numeric check.
            Select Case filter.Id
                ' Only the custom preset reaches the numeric loop; any other Id falls out of the
                ' Select with no check and reaches Return True.
                Case clsColorFilterCollection.PRESET_CUSTOM
                    'カスタムの場合は数値チェックを行う
                    Dim r As Integer
                    Dim c As Integer

                    ' The bounds 0 To 4 cover all 25 cells of the 5x5 matrix in row-major order,
                    ' so the first bad cell found is the one focused: if cells (1,2) and (3,0) are
                    ' both bad, (1,2) gets focus.
                    For r = 0 To 4
                        For c = 0 To 4
                            ' IsNumeric is False for an empty box, so a cleared cell fails here;
                            ' signed and decimal text such as -0.5 passes.
                            If IsNumeric(txtLCMat(r, c).Text) = False Then
                                'アラームメッセージ表示
                                tabctrlConfig.SelectTab(IDX_TAB_ZOOM)
                                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_ZM_NONUM_FILTER)
                                txtLCMat(r, c).Focus()
                                ' One failing cell is enough to reject the whole matrix; the
                                ' remaining cells are not inspected.
                                Return False
                            End If
                        Next
                    Next
            End Select
        End If

        ' True covers any preset other than the custom one without further checks, since those
        ' matrices come from the preset itself.
        Return True

    End Function
    ''' <summary>
    ''' [利便性]ホットキーの設定内容の妥当性チェックする
    ''' </summary>
    ''' <returns>True:OK/False:NG</returns>
    ''' <remarks>Created 2016/11/08
    ''' 　　　　 2016/08/12 ホットキー変更
    ''' </remarks>
    Private Function CheckHotKey() As Boolean


        'ホットキー（クロスポイント表示起動）
        If chkHCursor.Checked = True Then
            ' Checks for the cursor hotkey run only while chkHCursor is checked, so a disabled
            ' feature may keep unselected combos without failing validation.
            If cboHCModi.SelectedIndex = -1 Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_NOSELECT_MODI)
                cboHCModi.Focus()
                Return False
            End If

            ' A hotkey needs both a modifier and a key; either combo left at -1 rejects it.
            If cboHCVKey.SelectedIndex = -1 Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_NOSELECT_VKEY)
                cboHCVKey.Focus()
                Return False
            End If

            ' Two features clash when both selected positions match in their paired combos, for
            ' example cursor at modifier 0 and key 3 and tooltip also at 0 and 3, and only when
            ' the other feature is enabled too.
            If chkHToolTip.Checked = True And _
                cboHCModi.SelectedIndex = cboHTModi.SelectedIndex And _
                cboHCVKey.SelectedIndex = cboHTVKey.SelectedIndex Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_SAME_COMBI)
                cboHCModi.Focus()
                Return False
            End If

            ' The same clash rule applies against the magnifier hotkey; focus returns to the
            ' cursor's modifier combo.
            If chkHLupe.Checked = True And _
                cboHCModi.SelectedIndex = cboHLModi.SelectedIndex And _
                cboHCVKey.SelectedIndex = cboHLVKey.SelectedIndex Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_SAME_COMBI)
                cboHCModi.Focus()
                Return False
            End If

        End If

        '追加 ツールチップ表示
        If chkHToolTip.Checked = True Then
            ' The tooltip block repeats the completeness and clash checks from the tooltip's side,
            ' so focus lands on the tooltip's own combos.
            If cboHTModi.SelectedIndex = -1 Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_NOSELECT_MODI)
                cboHTModi.Focus()
                Return False
            End If

            If cboHTVKey.SelectedIndex = -1 Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_NOSELECT_VKEY)
                cboHTVKey.Focus()
                Return False
            End If

            ' The clash against the cursor hotkey is tested again here with focus on the tooltip
            ' combo.
            If chkHCursor.Checked = True And _
              cboHTModi.SelectedIndex = cboHCModi.SelectedIndex And _
              cboHTVKey.SelectedIndex = cboHCVKey.SelectedIndex Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_SAME_COMBI)
                cboHTModi.Focus()
                Return False
            End If

            ' The tooltip is compared with the magnifier, a pairing that the cursor block never
            ' tests.
            If chkHLupe.Checked = True And _
              cboHTModi.SelectedIndex = cboHLModi.SelectedIndex And _
              cboHTVKey.SelectedIndex = cboHLVKey.SelectedIndex Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_SAME_COMBI)
                cboHTModi.Focus()
                Return False
            End If
        End If

        '追加 ズーム
        If chkHLupe.Checked = True Then
            ' The magnifier block applies the same rules as the other two, with focus on the
            ' magnifier's combos.
            If cboHLModi.SelectedIndex = -1 Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_NOSELECT_MODI)
                cboHLModi.Focus()
                Return False
            End If

            If cboHLVKey.SelectedIndex = -1 Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_NOSELECT_VKEY)
                cboHLVKey.Focus()
                Return False
            End If

            ' The magnifier is compared with the cursor only when both checkboxes are on.
            If chkHCursor.Checked = True And _
                cboHLModi.SelectedIndex = cboHCModi.SelectedIndex And _
                cboHLVKey.SelectedIndex = cboHCVKey.SelectedIndex Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_SAME_COMBI)
                cboHLModi.Focus()
                Return False
            End If

            ' The magnifier is compared with the tooltip; the same message is shown for every
            ' clash.
            If chkHToolTip.Checked = True And _
                cboHLModi.SelectedIndex = cboHTModi.SelectedIndex And _
                cboHLVKey.SelectedIndex = cboHTVKey.SelectedIndex Then
                'アラームメッセージ表示 
                tabctrlConfig.SelectTab(IDX_TAB_HOTKEY)
                clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_HK_SAME_COMBI)
                cboHLModi.Focus()
                Return False
            End If
        End If

        ' Reached only when every enabled hotkey has both parts chosen and no two enabled hotkeys
        ' share a modifier and key pair.
        Return True

    End Function

    ''' <summary>
    ''' 背景画像ファイルのダイアログを表示する
    ''' </summary>
    ''' <param name="fname">ファイルパス</param>
    ''' <returns>ファイルパス（ダイアログで[キャンセル]選択時は空文字）</returns>
    ''' <remarks>Created 2016/04/01
    ''' Changed 2016/12/07 サブフォルダ対応 
    ''' </remarks>
    Private Function OpenImageFileDialog(ByVal fname As String) As String

        ' The empty string is kept as the result when the dialog is cancelled, so callers can tell
        ' a cancel from a chosen file.
        Dim ret As String = String.Empty

        Using ofd As New OpenFileDialog
            ' The current path is given both as the starting directory and as the preselected file
            ' name.
            ofd.InitialDirectory = fname
            ofd.FileName = fname
            ofd.Title = My.Resources.MSG_OFD_IMG_TITLE
            ofd.Filter = My.Resources.MSG_OFD_IMG_FILTER_ALLIMAGE
            ' FilterIndex is one-based, so 5 selects the fifth entry of the resource filter
            ' string.
            ofd.FilterIndex = 5
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing does not change how relative paths resolve elsewhere.
            ofd.RestoreDirectory = True
            ' With these two checks the dialog itself refuses missing files or folders, so an OK
            ' result always names an existing file.
            ofd.CheckFileExists = True
            ofd.CheckPathExists = True

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ret = ofd.FileName
            End If

        End Using

        ' The Using block has disposed the dialog by this point; only the copied path string is
        ' returned.
        Return ret

    End Function
    ''' <summary>
    ''' 色選択ダイアログを表示する
    ''' </summary>
    ''' <param name="co">カレントカラー</param>
    ''' <returns>新しいカラー（ダイアログで[キャンセル]選択時はemptyColor）</returns>
    ''' <remarks>Created 2016/03/15</remarks>
    Private Function SelectColorDialog(ByVal co As Color) As Color

        ' Color.Empty marks a cancel, so callers can compare against it instead of receiving the
        ' unchanged current colour.
        Dim ret As Color = Color.Empty

        Using cd As New ColorDialog
            ' Presetting the current colour makes the dialog open on it, so OK without a change
            ' returns the same colour.
            cd.Color = co
            ' AllowFullOpen lets the user define custom colours, and SolidColorOnly False also
            ' allows dithered colours to be picked.
            cd.AllowFullOpen = True
            cd.SolidColorOnly = False

            If cd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ret = cd.Color
            End If

        End Using

        Return ret

    End Function

    ''' <summary>
    ''' [全般]クロスカーソル種別に応じて各種設定の有効/無効を制御する
    ''' </summary>
    ''' <remarks>Created 2016/03/15
    '''  Changed 2016/12/28 クロスカーソル種別（画像）0：縦１本　1：横１本　に対応
    ''' </remarks>
    Private Sub radCVTypeManage()

        ' Four outcomes: cross enables both line groups, vertical enables only the vertical
        ' controls, horizontal only the horizontal ones, and with none of the three radios checked
        ' every control is disabled.
        If radCVCross.Checked = True Then
            '種別：クロス

            '座標設定群を有効にする
            lblCOVertical.Enabled = True
            nudCOVertical.Enabled = True
            lblCOHorizontal.Enabled = True
            nudCOHorizontal.Enabled = True
            '幅設定群を有効にする
            lblCWVertical.Enabled = True
            nudCWVertical.Enabled = True
            lblCWHorizontal.Enabled = True
            nudCWHorizontal.Enabled = True

            '背景色・画像群を有効にする
            lblCBCVertical.Enabled = True
            clCBCVColor.Enabled = True
            cmdCBCVColorDlg.Enabled = True
            lblCBCHorizontal.Enabled = True
            clCBCHColor.Enabled = True
            cmdCBCHColorDlg.Enabled = True
            lblCBIVFname.Enabled = True
            txtCBIVFname.Enabled = True
            cmdCBIVFnameDlg.Enabled = True
            chkCBIVTransparent.Enabled = True
            ' The transparency routine runs after its checkbox is enabled so that the colour and
            ' preview controls follow the checkbox value instead of being forced on.
            chkCBIVTransparentManage()
            chkCBIVRotate.Enabled = True
            lblCBIHFname.Enabled = True
            txtCBIHFname.Enabled = True
            cmdCBIHFnameDlg.Enabled = True
            chkCBIHTransparent.Enabled = True
            chkCBIHTransparentManage()
            chkCBIHRotate.Enabled = True

        Else

            If radCVVertical.Checked = True Then
                '種別：垂直

                '座標設定群を有効にする（垂直のみ)
                lblCOVertical.Enabled = True
                nudCOVertical.Enabled = True
                ' In vertical mode the horizontal position, width, colour and image controls are
                ' switched off so that only settings for the drawn line stay editable.
                lblCOHorizontal.Enabled = False
                nudCOHorizontal.Enabled = False
                '幅設定群を有効にする（垂直のみ)
                lblCWVertical.Enabled = True
                nudCWVertical.Enabled = True
                lblCWHorizontal.Enabled = False
                nudCWHorizontal.Enabled = False

                '背景色・画像群を有効にする（垂直のみ)
                lblCBCVertical.Enabled = True
                clCBCVColor.Enabled = True
                cmdCBCVColorDlg.Enabled = True
                lblCBCHorizontal.Enabled = False
                clCBCHColor.Enabled = False
                cmdCBCHColorDlg.Enabled = False
                lblCBIVFname.Enabled = True
                txtCBIVFname.Enabled = True
                cmdCBIVFnameDlg.Enabled = True
                chkCBIVTransparent.Enabled = True
                chkCBIVTransparentManage()
                chkCBIVRotate.Enabled = True
                lblCBIHFname.Enabled = False
                txtCBIHFname.Enabled = False
                cmdCBIHFnameDlg.Enabled = False
                ' The horizontal transparency controls are disabled directly here rather than
                ' through chkCBIHTransparentManage, which would re-enable them whenever that
                ' checkbox is checked.
                chkCBIHTransparent.Enabled = False
                '横線の透過色設定を無効にする
                clCBIHColor.Enabled = False
                cmdCBIHColorDlg.Enabled = False
                cmdCBIHPreviewDlg.Enabled = False
                chkCBIHRotate.Enabled = False

            Else
                ' The horizontal branch mirrors the vertical one. The final Else, reached when no
                ' type radio is checked, also disables the transparency colour, dialog and preview
                ' buttons whatever their checkboxes hold.
                If radCVHorizontal.Checked = True Then
                    '座標設定群を有効にする（水平のみ)
                    lblCOVertical.Enabled = False
                    nudCOVertical.Enabled = False
                    lblCOHorizontal.Enabled = True
                    nudCOHorizontal.Enabled = True
                    '幅設定群を有効にする（水平のみ)
                    lblCWVertical.Enabled = False
                    nudCWVertical.Enabled = False
                    lblCWHorizontal.Enabled = True
                    nudCWHorizontal.Enabled = True

                    '背景色・画像群を有効にする（水平のみ)
                    lblCBCVertical.Enabled = False
                    clCBCVColor.Enabled = False
                    cmdCBCVColorDlg.Enabled = False
                    lblCBCHorizontal.Enabled = True
                    clCBCHColor.Enabled = True
                    cmdCBCHColorDlg.Enabled = True
                    lblCBIVFname.Enabled = False
                    txtCBIVFname.Enabled = False
                    cmdCBIVFnameDlg.Enabled = False
                    chkCBIVTransparent.Enabled = False
                    '縦線の透過色設定を無効にする
                    clCBIVColor.Enabled = False
                    cmdCBIVColorDlg.Enabled = False
                    cmdCBIVPreviewDlg.Enabled = False
                    chkCBIVRotate.Enabled = False
                    lblCBIHFname.Enabled = True
                    txtCBIHFname.Enabled = True
                    cmdCBIHFnameDlg.Enabled = True
                    chkCBIHTransparent.Enabled = True
                    chkCBIHTransparentManage()
                    chkCBIHRotate.Enabled = True

                Else
                    '座標設定群を無効にする
                    lblCOVertical.Enabled = False
                    nudCOVertical.Enabled = False
                    lblCOHorizontal.Enabled = False
                    nudCOHorizontal.Enabled = False
                    '幅設定群を無効にする
                    lblCWVertical.Enabled = False
                    nudCWVertical.Enabled = False
                    lblCWHorizontal.Enabled = False
                    nudCWHorizontal.Enabled = False

                    '背景色・画像群を無効にする
                    lblCBCVertical.Enabled = False
                    clCBCVColor.Enabled = False
                    cmdCBCVColorDlg.Enabled = False
                    lblCBCHorizontal.Enabled = False
                    clCBCHColor.Enabled = False
                    cmdCBCHColorDlg.Enabled = False
                    lblCBIVFname.Enabled = False
                    txtCBIVFname.Enabled = False
                    cmdCBIVFnameDlg.Enabled = False
                    chkCBIVTransparent.Enabled = False
                    clCBIVColor.Enabled = False
                    cmdCBIVColorDlg.Enabled = False
                    cmdCBIVPreviewDlg.Enabled = False
                    chkCBIVRotate.Enabled = False
                    lblCBIHFname.Enabled = False
                    txtCBIHFname.Enabled = False
                    cmdCBIHFnameDlg.Enabled = False
                    chkCBIHTransparent.Enabled = False
                    clCBIHColor.Enabled = False
                    cmdCBIHColorDlg.Enabled = False
                    cmdCBIHPreviewDlg.Enabled = False
                    chkCBIHRotate.Enabled = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' [全般]背景の設定モードに応じて背景色/画像の表示/非表示を制御する
    ''' </summary>
    ''' <remarks>Created 2016/03/15</remarks>
    Private Sub cboCBackgroundManage()

        ' The combo items are cast directly to CrossBackgroundType, so they must be values of that
        ' enum; exactly one of the two groups ends up visible in every case.
        Select Case DirectCast(cboCBackground.SelectedItem, clsConfig.CrossBackgroundType)
            Case clsConfig.CrossBackgroundType.Color
                '種類：カラー

                grpCBColor.Visible = True
                grpCBImage.Visible = False

            Case clsConfig.CrossBackgroundType.Image
                '種類：画像

                grpCBColor.Visible = False
                grpCBImage.Visible = True

            ' Any value other than Color or Image falls back to the colour layout.
            Case Else

                grpCBColor.Visible = True
                grpCBImage.Visible = False

        End Select

    End Sub
    ''' <summary>
    ''' [全般]画像の透過色指定とその選択ダイアログを[有効][無効]を制御する
    ''' </summary>
    ''' <remarks>Created 2016/03/15</remarks>
    Private Sub chkCBIVTransparentManage()

        ' The colour swatch, its dialog button and the preview button are enabled together with
        ' the vertical transparency checkbox. The routine does not look at the line type, so
        ' radCVTypeManage calls it only in branches where the vertical line is enabled.
        If chkCBIVTransparent.Checked Then
            clCBIVColor.Enabled = True
            cmdCBIVColorDlg.Enabled = True
            cmdCBIVPreviewDlg.Enabled = True
        Else
            clCBIVColor.Enabled = False
            cmdCBIVColorDlg.Enabled = False
            cmdCBIVPreviewDlg.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' [全般]画像の透過色指定とその選択ダイアログを制御する
    ''' </summary>
    ''' <remarks>Created 2016/03/15</remarks>
    Private Sub chkCBIHTransparentManage()

        ' The same rule applies to the horizontal line's transparency controls, which
        ' radCVTypeManage calls only where the horizontal line is enabled.
        If chkCBIHTransparent.Checked Then
            clCBIHColor.Enabled = True
            cmdCBIHColorDlg.Enabled = True
            cmdCBIHPreviewDlg.Enabled = True
        Else
            clCBIHColor.Enabled = False
            cmdCBIHColorDlg.Enabled = False
            cmdCBIHPreviewDlg.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' [全般]単一：画面追従/単一：別ウインドの表示方法を制御する
    ''' </summary>
    ''' <remarks>Created 2016/07/01 新ズーム機能（複数枚同時表示）
    ''' </remarks>
    Private Sub radLTypeManage()

        '単一：画面追従
        If radLTFollow.Checked = True Then

            '単一：画面追従
            grpLOffset.Enabled = True
            ' In follow mode only the offset group is usable; the always-on-top, saved-bounds and
            ' format options apply only to the separate window.
            chkLVTopMost.Enabled = False
            chkLVSaveBounds.Enabled = False
            grpLFormat.Enabled = False

            '単一：別ウィンドウ
        ElseIf radLTWindow.Checked = True Then
            ' Window mode reverses the follow-mode states: the offset group is disabled and the
            ' three window options are enabled.
            grpLOffset.Enabled = False
            chkLVTopMost.Enabled = True
            chkLVSaveBounds.Enabled = True
            grpLFormat.Enabled = True
        Else
            ' With neither radio checked every option is disabled; CheckZoom rejects this state
            ' when the dialog is validated.
            grpLOffset.Enabled = False
            chkLVTopMost.Enabled = False
            chkLVSaveBounds.Enabled = False
            grpLFormat.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' [全般]表示間隔を制御する
    ''' </summary>
    ''' <remarks>Created 2016/07/01 新ズーム機能（複数枚同時表示）</remarks>
    Private Sub chkLVIntervalManage()
        ' Enabled is bound directly to the checkbox, so the interval value and its unit label
        ' switch together.
        nudLVInterval.Enabled = chkLVInterval.Checked
        lblLVMsec.Enabled = chkLVInterval.Checked
    End Sub

    ''' <summary>
    ''' [全般]カラーフィルタープリセットに応じて行列の値表示制御を行う
    ''' </summary>
    ''' <remarks>Created 2016/04/22
    ''' 　　　　 2016/09/12 プリセット変更
    ''' </remarks>
    Private Sub cboLCPresetManage()

        '選択したプリセット取得
        Dim filter As clsConfigZoomColorFilter =
            DirectCast(cboLCPreset.SelectedItem, clsConfigZoomColorFilter)

        ' With no preset selected the matrix boxes and the reset button keep their previous state.
        ' Otherwise the boxes are refilled from the selected preset's matrix before the lock state
        ' is set, so switching to custom starts from the custom preset's stored values.
        If filter IsNot Nothing Then

            'プリセット値を各テキストに設定
            SetConfigZoomColorMatrix(filter.Matrix)

            '　カスタマイズの場合、変更を許可する
            '　その他の場合、変更不可にして初期化ボタンを無効にする
            If filter.Id = clsColorFilterCollection.PRESET_CUSTOM Then
                ' The custom preset unlocks all 25 cells and the reset button, which makes
                ' CheckZoom's numeric check necessary for this case.
                Dim r As Integer
                Dim c As Integer
                For r = 0 To 4
                    For c = 0 To 4
                        txtLCMat(r, c).ReadOnly = False
                    Next
                Next
                cmdLCInit.Enabled = True
            Else
                ' Every other preset locks all 25 cells, so their values always match the preset
                ' and CheckZoom skips checking them.
                Dim r As Integer
                Dim c As Integer
                For r = 0 To 4
                    For c = 0 To 4
                        txtLCMat(r, c).ReadOnly = True
                    Next
                Next
                cmdLCInit.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' [利便性]クロスカーソル機能の有効状態に応じたホットキー設定の状態を制御する
    ''' </summary>
    ''' <remarks>Created 2016/03/15
    ''' Changed 2016/04/10 ホットキーをチェックボックス単位化
    ''' </remarks>
    Private Sub chkHCursorManage()

        'ホットキーがオンの場合、設定を有効にする
        If chkHCursor.Checked = True Then
            ' The modifier and key combos follow the checkbox; their selections are kept while
            ' disabled, and CheckHotKey ignores them while the checkbox is off.
            cboHCModi.Enabled = True
            cboHCVKey.Enabled = True
        Else
            cboHCModi.Enabled = False
            cboHCVKey.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' [利便性]ツールチップ機能の有効状態に応じたホットキー設定の状態を制御する
    ''' </summary>
    ''' <remarks>Created 2016/07/08 新ズーム機能（複数枚同時表示）</remarks>
    Private Sub chkHToolTipManage()

        ' The tooltip combos follow the same rule as the cursor hotkey combos.
        If chkHToolTip.Checked Then
            cboHTModi.Enabled = True
            cboHTVKey.Enabled = True
        Else
            cboHTModi.Enabled = False
            cboHTVKey.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' [利便性]拡大鏡機能の有効状態に応じたホットキー設定の状態を制御する
    ''' </summary>
    ''' <remarks>Created 2016/03/15
    ''' Changed 2016/04/01 ホットキーモード追加
    ''' </remarks>
    Private Sub chkHLupeManage()

        ' The magnifier combos follow the same rule as the other two hotkeys.
        If chkHLupe.Checked Then
            cboHLModi.Enabled = True
            cboHLVKey.Enabled = True
        Else
            cboHLModi.Enabled = False
            cboHLVKey.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' [全般]拡大鏡倍率設定：テキストボックスのツールチップメッセージを返す
    ''' </summary>
    ''' <returns>ツールチップメッセージ</returns>
    ''' <remarks>Created 2016/08/03</remarks>
    Private Function nudGetToolTipMsg(ByVal nud As NumericUpDown) As String

        ' The control's Minimum and Maximum fill format slots 0 and 1 of the resource text, so a
        ' box ranging from 1 to 10 yields that message with 1 and 10 filled in.
        Return String.Format(My.Resources.MSG_TT_NUD_RANGE, nud.Minimum, nud.Maximum)

    End Function


#End Region


End Class
