' Declares the fields of a settings dialog form: its labels, group boxes, numeric inputs, track
' bars, colour labels and a grid of numeric text boxes, plus constants for tab indices and display
' formats. It also holds a two-dimensional array for indexing that grid, a configuration file
' holder and a stored dialog result. Dispose releases the component container and then always
' hands off to the base form.
Option Strict On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgConfig
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any method in this class bind to these controls' events through a
    ''' Handles clause, and assigning a new control to a field moves those bindings with it.
    ''' </summary>
    Friend WithEvents lblCBCHorizontal As Label
    Friend WithEvents lblCBCVertical As Label
    Friend WithEvents grpTFormat As GroupBox
    Friend WithEvents txtTFNormal As TextBox
    Friend WithEvents lblTFDrag As Label
    Friend WithEvents txtTFDrag As TextBox
    Friend WithEvents lblTFNormal As Label
    Friend WithEvents cmdTFFontDlg As Button
    Friend WithEvents lblTFFontString As Label
    Friend WithEvents lblTFFont As Label
    Friend WithEvents grpTOffset As GroupBox
    Friend WithEvents nudTOY As NumericUpDown
    Friend WithEvents nudTOX As NumericUpDown
    Friend WithEvents lblTOY As Label
    Friend WithEvents lblTOX As Label
    Friend WithEvents grpLOffset As GroupBox
    Friend WithEvents nudLOY As NumericUpDown
    Friend WithEvents nudLOX As NumericUpDown
    Friend WithEvents lblLOY As Label
    Friend WithEvents lblLOX As Label
    Friend WithEvents ttConfig As ToolTip
    Friend WithEvents cmdLCInit As Button
    Friend WithEvents chkLVTopMost As CheckBox
    Friend WithEvents grpCOpacity As GroupBox
    Friend WithEvents lblCOpacity100 As Label
    Friend WithEvents lblCOpacity1 As Label
    Friend WithEvents lblCOpacity As Label
    Friend WithEvents tbCOpacity As TrackBar
    Friend WithEvents grpTOpacity As GroupBox
    Friend WithEvents lblTOpacity100 As Label
    Friend WithEvents lblTOpacity1 As Label
    Friend WithEvents lblTOpacity As Label
    Friend WithEvents tbTOpacity As TrackBar
    ''' <summary>
    ''' The names end in two digits from 0 to 4, giving twenty-five boxes that make up a
    ''' five-by-five grid.
    ''' </summary>
    Friend WithEvents txtLCMat44 As NumericTextBox
    Friend WithEvents txtLCMat34 As NumericTextBox
    Friend WithEvents txtLCMat24 As NumericTextBox
    Friend WithEvents txtLCMat14 As NumericTextBox
    Friend WithEvents txtLCMat04 As NumericTextBox
    Friend WithEvents txtLCMat43 As NumericTextBox
    Friend WithEvents txtLCMat33 As NumericTextBox
    Friend WithEvents txtLCMat23 As NumericTextBox
    Friend WithEvents txtLCMat13 As NumericTextBox
    Friend WithEvents txtLCMat03 As NumericTextBox
    Friend WithEvents txtLCMat42 As NumericTextBox
    Friend WithEvents txtLCMat32 As NumericTextBox
    Friend WithEvents txtLCMat22 As NumericTextBox
    Friend WithEvents txtLCMat12 As NumericTextBox
    Friend WithEvents txtLCMat02 As NumericTextBox
    Friend WithEvents txtLCMat41 As NumericTextBox
    Friend WithEvents txtLCMat31 As NumericTextBox
    Friend WithEvents txtLCMat21 As NumericTextBox
    Friend WithEvents txtLCMat11 As NumericTextBox
    Friend WithEvents txtLCMat01 As NumericTextBox
    Friend WithEvents txtLCMat40 As NumericTextBox
    Friend WithEvents txtLCMat30 As NumericTextBox
    Friend WithEvents txtLCMat20 As NumericTextBox
    Friend WithEvents txtLCMat10 As NumericTextBox
    Friend WithEvents lblLCMRR As Label
    Friend WithEvents lblLCMCR As Label
    Friend WithEvents txtLCMat00 As NumericTextBox
    Friend WithEvents lblLCMRB As Label
    Friend WithEvents lblLCMRG As Label
    Friend WithEvents lblLCMCB As Label
    Friend WithEvents lblLCMCG As Label
    Friend WithEvents lblLCMCw As Label
    Friend WithEvents lblLCMRA As Label
    Friend WithEvents lblLCMCA As Label
    Friend WithEvents lblLCPreset As Label
    Friend WithEvents cboLCPreset As ComboBox
    Friend WithEvents lblLCCustom As Label
    Friend WithEvents chkLVSaveBounds As CheckBox
    Friend WithEvents chkLVInterval As CheckBox
    Friend WithEvents nudLVInterval As NumericUpDown
    Friend WithEvents grpLVoption As GroupBox
    Friend WithEvents clCBCVColor As ColorLabel
    Friend WithEvents clCBCHColor As ColorLabel
    Friend WithEvents clCBIHColor As ColorLabel
    Friend WithEvents clCBIVColor As ColorLabel
    Friend WithEvents grpTFSample As GroupBox
    Friend WithEvents lblTFSSample As Label
    Friend WithEvents lblLVMsec As Label

    ''' <summary>
    ''' Zero-based positions 0 through 4, one for each of five tabs.
    ''' </summary>
    Private Const IDX_TAB_GENERAL As Integer = 0
    Private Const IDX_TAB_LINE As Integer = 1
    Private Const IDX_TAB_TOOLTIP As Integer = 2
    Private Const IDX_TAB_ZOOM As Integer = 3
    Private Const IDX_TAB_HOTKEY As Integer = 4

    ''' <summary>
    ''' The backslash makes % a literal character, so the value is not multiplied by 100: 75 formats
    ''' as "75%", and 5 as "5%".
    ''' </summary>
    Private Const STR_FMT_OPACITY As String = "##0\%"
    ''' <summary>
    ''' Placeholder {0} takes the font name and {1} the size, so a name and 9 give "name, 9pt".
    ''' </summary>
    Private Const STR_FMT_FONT As String = "{0}, {1}pt"
    ''' <summary>
    ''' Always three decimals with at least one integer digit: 0.5 becomes "0.500" and 1.25 becomes
    ''' "1.250".
    ''' </summary>
    Private Const STR_FMT_COLFIL As String = "#0.000"

    ''' <summary>
    ''' Item texts for the background type choice, which is either a colour or an image.
    ''' </summary>
    Private Const STR_CBO_TYPE_BG_COLOR As String = "色"
    Private Const STR_CBO_TYPE_BG_IMAGE As String = "画像"

    ''' <summary>
    ''' Lets the grid boxes be reached by row and column index instead of by twenty-five separate
    ''' names. It stays Nothing until it is filled.
    ''' </summary>
    Private txtLCMat(,) As NumericTextBox

    ''' <summary>
    ''' Holds the clsConfig values inside the clsXmlFile wrapper.
    ''' </summary>
    Private _cnf As clsXmlFile(Of clsConfig)

    ''' <summary>
    ''' 設定フォーム返り値
    ''' </summary>
    Private _ret As DialogResult

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs even if disposing the container
        ' throws.
        Try
            ' When disposing is False, managed objects must not be touched. The container may also
            ' be Nothing if no component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
