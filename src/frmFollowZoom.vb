' Shows a following window whose client area is drawn by a clsZoom instance, and the zoom settings
' pass straight through to that instance. The form feeds the instance the cursor position on load
' and on each global mouse move, and the client size on each resize, then repaints. Paint hands
' its Graphics to _zm.Draw, and a timer forces repaints while the cursor is still.
Option Strict On
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

''' <summary>
''' 拡大ウィンドウ
''' </summary>
''' <remarks></remarks>
Public Class frmFollowZoom
    Inherits frmFollow

    ''' <summary>
    ''' ズームロジック
    ''' </summary>
    ''' <remarks></remarks>
    Private _zm As New clsZoom

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' 拡大率
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property Zoom() As Integer
        Get
            Return _zm.Zoom
        End Get
        Set(ByVal value As Integer)
            _zm.Zoom = value
        End Set
    End Property

    ''' <summary>
    ''' 拡大方法
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property InterpolationMode() As InterpolationMode
        Get
            Return _zm.InterpolationMode
        End Get
        Set(ByVal value As InterpolationMode)
            _zm.InterpolationMode = value
        End Set
    End Property

    ''' <summary>
    ''' メッシュを描画する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property Mesh() As Boolean
        Get
            Return _zm.Mesh
        End Get
        Set(ByVal value As Boolean)
            _zm.Mesh = value
        End Set
    End Property

    ''' <summary>
    ''' カラーフィルタ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property ColorFilter() As clsConfigZoomColorFilter
        Get
            Return _zm.ColorFilter
        End Get
        Set(ByVal value As clsConfigZoomColorFilter)
            _zm.ColorFilter = value
        End Set
    End Property

#Region " overrides "

    ''' <summary>
    ''' Left empty so nothing is erased before Paint; the surface shows only what _zm.Draw paints
    ''' over it.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

#End Region

    Private Sub frmFollowZoom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Seeds the cursor position so the first paint has a point before any mouse move.
        _zm.CursorPos = Cursor.Position
    End Sub

    Private Sub frmFollowZoom_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        _zm.Draw(e.Graphics)
    End Sub

    Private Sub frmFollowZoom_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' clsZoom is given the output size so its drawing matches the new client area.
        _zm.ImageSize = Me.ClientSize
        Me.Invalidate()
    End Sub

    Private Sub frmFollowZoom_GlobalMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.GlobalMouseMove
        _zm.CursorPos = e.Location
        ' A hidden window is not invalidated, but the cursor position is still recorded for when
        ' the window shows again.
        If (Me.Visible) Then
            Me.Invalidate()
        End If
    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        ' Repaints on a timer so the view refreshes even when no mouse movement arrives.
        Me.Invalidate()
    End Sub

End Class
