' Handles the events of a settings dialog. The constructor groups the 5 by 5 color-matrix text
' boxes into the txtLCMat array. Load fills the controls from the Config wrapper. Buttons, radio
' buttons, the background combo and the opacity trackbar pass their changes to helper routines
' such as radCVTypeManage, SelectColorDialog and Save. The field _ret starts as Cancel and becomes
' OK only after Save succeeds, and FormClosed copies it into DialogResult, so any other way of
' closing reports Cancel.
Option Explicit On
Option Infer Off

Imports System.Windows.Forms

Partial Public Class dlgConfig
    Inherits System.Windows.Forms.Form

    'TextBoxアドレス配列 (色行列)

#Region "初期処理"

    '設定情報
    ''' <summary>
    ''' Must be assigned before the dialog is shown, because Load reads Item from it. The
    ''' constructor leaves it Nothing.
    ''' </summary>
    Public Property Config() As clsXmlFile(Of clsConfig)
        Get
            Return _cnf
        End Get
        Set(value As clsXmlFile(Of clsConfig))
            ' Only Load calls SetConfigInfo, so setting a new wrapper after the dialog has loaded
            ' does not refresh the controls.
            _cnf = value
        End Set
    End Property

    '戻り値

    '-----------------------------------------------------------
    '　Formイベント
    '-----------------------------------------------------------

    Public Sub New()
        InitializeComponent()

        'TextBoxアドレス配列 (色行列)
        txtLCMat = New NumericTextBox(,) {
            {txtLCMat00, txtLCMat10, txtLCMat20, txtLCMat30, txtLCMat40},
            {txtLCMat01, txtLCMat11, txtLCMat21, txtLCMat31, txtLCMat41},
            {txtLCMat02, txtLCMat12, txtLCMat22, txtLCMat32, txtLCMat42},
            {txtLCMat03, txtLCMat13, txtLCMat23, txtLCMat33, txtLCMat43},
            {txtLCMat04, txtLCMat14, txtLCMat24, txtLCMat34, txtLCMat44}
        }

        '戻り値初期化
        _cnf = Nothing
        ' Starting at Cancel means that closing with the title-bar button or Alt+F4 reports Cancel
        ' through FormClosed, because those paths never touch _ret.
        _ret = DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Load sets _ret back to Cancel so that a reused dialog instance does not keep an OK from an
    ''' earlier showing. Controls are prepared by InitControls before SetConfigInfo writes the
    ''' stored values into them.
    ''' </summary>
    Private Sub dlgConfig_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The caption is the application name followed by a fixed Japanese suffix.
        Me.Text = String.Format("{0}の設定", clsCommon.ApplicationName)

        '戻り値設定
        _ret = DialogResult.Cancel

        'コントロールの初期化
        InitControls()

        ' Mono lays a NumericUpDown's text box under its spin buttons, which hide right-aligned
        ' numbers there.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' Type.GetType("Mono.Runtime") returns a type only under Mono, so on other runtimes
            ' these spin boxes keep the alignment set in the designer.
            For Each nud As NumericUpDown In {nudCOVertical, nudCOHorizontal, nudCWVertical, nudCWHorizontal, nudTOX, nudTOY,
                                              nudLZZoom, nudLOX, nudLOY, nudLSWidth, nudLSHeight, nudLVInterval}
                nud.TextAlign = HorizontalAlignment.Left
            Next
        End If

        '設定情報を表示する
        SetConfigInfo(_cnf.Item)
    End Sub

    Private Sub dlgConfig_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Whatever value _ret holds at close becomes the dialog's result, so only the OK path,
        ' after a successful Save, yields OK.
        Me.DialogResult = _ret
    End Sub
    Private Sub dlgConfig_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Brings the dialog to the foreground each time it is first shown.
        Me.Activate()
    End Sub

    '-----------------------------------------------------------
    '　OK・キャンセルボタン
    '-----------------------------------------------------------
    'OK
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' When Save returns False the dialog stays open and _ret is unchanged, so the user can
        ' correct the input. _ret is set to OK before Close so that FormClosed publishes OK.
        If Save() Then
            _ret = DialogResult.OK
            Me.Close()
        End If
    End Sub
    'キャンセル
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Close raises FormClosed, which copies this Cancel into DialogResult.
        _ret = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region "描画エリア"

#Region "クロスバー色"

    '-----------------------------------------------------------
    '　below radio button
    '-----------------------------------------------------------
    Private Sub radCVCross_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radCVCross.CheckedChanged
        ' The three radio buttons share radCVTypeManage. CheckedChanged fires on the button losing
        ' the check as well as on the one gaining it, so one switch runs the routine twice.
        radCVTypeManage()       'ON
    End Sub
    Private Sub radCVVertical_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radCVVertical.CheckedChanged
        radCVTypeManage()       'ON
    End Sub

    Private Sub radCVHorizontal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radCVHorizontal.CheckedChanged
        radCVTypeManage()       'ON
    End Sub

#End Region

#Region "背景"

#Region "  透過時背景 (画像)"

    '-----------------------------------------------------------
    '　《画像ファイル名》ファイル選択ボタン
    '-----------------------------------------------------------
    Private Sub cmdCBIVFnameDlg_Click(sender As System.Object, e As System.EventArgs) Handles cmdCBIVFnameDlg.Click
        ' The current path is passed as the starting point. A result that is Nothing, empty or
        ' only whitespace leaves the existing file name in place.
        Dim bfname As String = OpenImageFileDialog(txtCBIVFname.Text)
        If Not String.IsNullOrWhiteSpace(bfname) Then
            txtCBIVFname.Text = bfname
        End If
    End Sub

    '-----------------------------------------------------------
    '　《背景四辺色》色選択ボタン
    '-----------------------------------------------------------
    Private Sub cmdCBIVColorDlg_Click(sender As System.Object, e As System.EventArgs) Handles cmdCBIVColorDlg.Click
        ' The current color seeds the picker. An empty Color result counts as no choice, and the
        ' control keeps its value.
        Dim c As Color = SelectColorDialog(clCBIVColor.Value)
        If Not c.IsEmpty Then
            clCBIVColor.Value = c
        End If
    End Sub

#End Region

#Region "  描画画面 (画像)"

    '-----------------------------------------------------------
    '　《画像ファイル名》ファイル選択ボタン
    '-----------------------------------------------------------
    Private Sub cmdCBIHFnameDlg_Click(sender As System.Object, e As System.EventArgs) Handles cmdCBIHFnameDlg.Click
        ' Same rule as the other image picker: a blank result keeps the current file name.
        Dim bfname As String = OpenImageFileDialog(txtCBIHFname.Text)
        If Not String.IsNullOrWhiteSpace(bfname) Then
            txtCBIHFname.Text = bfname
        End If
    End Sub

    '-----------------------------------------------------------
    '　《背景四辺色》色選択ボタン
    '-----------------------------------------------------------
    Private Sub cmdCBIHColorDlg_Click(sender As System.Object, e As System.EventArgs) Handles cmdCBIHColorDlg.Click
        ' An empty Color result keeps the current border color.
        Dim c As Color = SelectColorDialog(clCBIHColor.Value)
        If Not c.IsEmpty Then
            clCBIHColor.Value = c
        End If
    End Sub

#End Region

#Region "  背景種類"

    '-----------------------------------------------------------
    '　インデックス変更時
    '-----------------------------------------------------------
    Private Sub cboCBackground_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCBackground.SelectedIndexChanged
        ' Dependent controls are updated whenever the background type changes.
        cboCBackgroundManage()
    End Sub

    '-----------------------------------------------------------
    '　表示文字列指定
    '-----------------------------------------------------------
    Private Sub cboCBackground_Format(sender As Object, e As ListControlConvertEventArgs) Handles cboCBackground.Format
        ' Combo items must be CrossBackgroundType values or DirectCast throws. Members not listed here
        ' keep the default text.
        Select Case DirectCast(e.ListItem, clsConfig.CrossBackgroundType)
            ' The combo holds enum values but displays fixed strings. For example, the item Image
            ' is shown as STR_CBO_TYPE_BG_IMAGE.
            Case clsConfig.CrossBackgroundType.Color
                e.Value = STR_CBO_TYPE_BG_COLOR
            Case clsConfig.CrossBackgroundType.Image
                e.Value = STR_CBO_TYPE_BG_IMAGE
        End Select
    End Sub

#End Region

#End Region

#Region "  クロスバー色"

    '-----------------------------------------------------------
    '　透過時《十字線色》色選択ボタン
    '-----------------------------------------------------------
    Private Sub cmdCBCVColorDlg_Click(sender As System.Object, e As System.EventArgs) Handles cmdCBCVColorDlg.Click
        ' An empty Color result keeps the current crossbar color.
        Dim c As Color = SelectColorDialog(clCBCVColor.Value)
        If Not c.IsEmpty Then
            clCBCVColor.Value = c
        End If
    End Sub

    '-----------------------------------------------------------
    '　描画画面《十字線色》色選択ボタン
    '-----------------------------------------------------------
    Private Sub cmdCBCHColorDlg_Click(sender As System.Object, e As System.EventArgs) Handles cmdCBCHColorDlg.Click
        ' Same empty-color rule, applied to the crossbar color of the drawing screen.
        Dim c As Color = SelectColorDialog(clCBCHColor.Value)
        If Not c.IsEmpty Then
            clCBCHColor.Value = c
        End If
    End Sub

    '-----------------------------------------------------------
    '　チェックパーツ管理
    '-----------------------------------------------------------
    '透過時色:指定アイコン
    Private Sub chkCBIVTransparent_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCBIVTransparent.CheckedChanged
        ' Checking or unchecking the transparent option updates its dependent controls.
        chkCBIVTransparentManage()          'ON
    End Sub

#End Region

#End Region

#Region "座標表示"

#Region "  等倍フォント"

    '-----------------------------------------------------------
    '　《フォント表示》フォントボタン
    '-----------------------------------------------------------
    Private Sub cmdTFFontDlg_Click(sender As System.Object, ByVal e As System.EventArgs) Handles cmdTFFontDlg.Click
        ' Using disposes the FontDialog once it closes. The picker starts from the sample label's
        ' font, so the current choice is preselected.
        Using dlg As New FontDialog()
            With dlg
                .Font = Me.lblTFSSample.Font
                .FontMustExist = True
                ' The color list is hidden because only the Font result is applied. ShowEffects
                ' still offers underline and strikeout, which are part of Font.
                .ShowColor = False
                .ShowEffects = True
                .ShowHelp = True
                .ShowApply = False
                .ScriptsOnly = False
                .FixedPitchOnly = False
                .AllowScriptChange = True
                .AllowSimulations = True
                .AllowVectorFonts = True
                ' Vertical fonts, whose names begin with "@", are excluded from the list.
                .AllowVerticalFonts = False
                ' Only OK passes the new font on, and Cancel leaves the sample and the settings
                ' unchanged.
                If .ShowDialog() = DialogResult.OK Then
                    SetConfigToolTipFont(.Font)
                End If
            End With
        End Using
    End Sub

#Region "  フォント サンプル"

#End Region

#End Region

#End Region

#Region "ラインカラー"

#Region "  カラー変更行列"

#End Region

#Region "透過度"

#End Region

#Region "倍率透過度"

    '-----------------------------------------------------------
    '　透過度トラックバー
    '-----------------------------------------------------------
    Private Sub tbCOpacity_Scroll(sender As System.Object, e As System.EventArgs) Handles tbCOpacity.Scroll
        ' Scroll is raised by mouse or keyboard moves, not when Value is set in code, so code that
        ' sets tbCOpacity.Value must also refresh lblCOpacity. The label text comes from
        ' formatting Value with STR_FMT_OPACITY.
        lblCOpacity.Text = Me.tbCOpacity.Value.ToString(STR_FMT_OPACITY)
    End Sub

#End Region

#End Region

End Class
