' Keeps a window tied to the global cursor position. The inherited GlobalMouseMove event feeds
' CursorPos and then lifts the window to the top of the Z order without activating it. The Offset
' and Weight setters call OnMove and OnResize, which subclasses override to turn the cursor
' coordinates, offset and thickness into a window location and size. ScreenBounds is read at
' construction and read again whenever Windows reports a display change. A background image, when
' set, belongs to the form and is tiled over the painted area.
Option Strict On
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

''' <summary>
''' 座標に追従するフレーム
''' </summary>
Partial Public Class frmCusor
    Inherits frmLayerTrans

    ''' <summary>
    ''' These are special hWndInsertAfter handles for SetWindowPos; of them, only HWND_TOP is passed
    ''' in the code here.
    ''' </summary>
    Private ReadOnly HWND_BOTTOM As IntPtr = New IntPtr(1)
    Private ReadOnly HWND_NOTOPMOST As IntPtr = New IntPtr(-2)
    Private ReadOnly HWND_TOP As IntPtr = New IntPtr(0)
    Private ReadOnly HWND_TOPMOST As IntPtr = New IntPtr(-1)

    <DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function SetWindowPos( _
       ByVal hWnd As IntPtr, _
       ByVal hWndInsertAfter As IntPtr, _
       ByVal X As Integer, _
       ByVal Y As Integer, _
       ByVal cx As Integer, _
       ByVal cy As Integer, _
       ByVal uFlags As SetWindowPosFlags _
    ) As Boolean
    End Function

    ''' <summary>
    ''' オブジェクトの状態とZオーダーの位置を設定するのに使うフラグです。
    ''' </summary>
    ''' <remarks></remarks>
    <Flags()> _
    Private Enum SetWindowPosFlags As UInt32
        ''' <summary>
        ''' The values mirror the Win32 SWP_ flags. DrawFrame and FrameChanged share &amp;H20, and
        ''' DoNotChangeOwnerZOrder and DoNotReposition share &amp;H200, so either name of a pair
        ''' sets the same bit.
        ''' </summary>
        SynchronousWindowPosition = &H4000 ' 内部呼び出しでは使用しない ' コードでは使用されない
        DeferErase = &H2000 ' (DeferErase)
        DrawFrame = &H20 ' ウィンドウにトリミング境界線を描画します (DrawFrame)
        FrameChanged = &H20 ' ウィンドウの大きさを変える SWP_NOSIZE が指定されていない場合、ウィンドウが新たに作成されたときのように、WM_NCCALCSIZE メッセージが window に 送信されます。SWP_NOSIZE が指定されるときは、通常はこのフラグは使わないでください (FrameChanged)
        HideWindow = &H80 ' ウィンドウを隠します (HideWindow)
        DoNotActivate = &H10 ' ウィンドウをアクティブ化しません (DoNotActivate)
        DoNotCopyBits = &H100 ' フレーム レート を下げます (DoNotCopyBits)
        IgnoreMove = &H2 ' 同じ位置のウィンドウは無視します (IgnoreMove)
        DoNotChangeOwnerZOrder = &H200 ' 現在の z-order の位置にオーナー ウィンドウを固定します (DoNotChangeOwnerZOrder)
        DoNotRedraw = &H8 ' クライアント領域を再描画しません (DoNotRedraw)
        DoNotReposition = &H200 ' ウィンドウ サイズ設定 フラグに置き換わって古くなっています (DoNotReposition)
        DoNotSendChangingEvent = &H400 ' WM_WINDOWPOSCHANGING メッセージを送りません (DoNotSendChangingEvent)
        IgnoreResize = &H1 ' サイズを無視します。 W 値と H 値は無視されます (IgnoreResize)
        IgnoreZOrder = &H4 ' (IgnoreZOrder)
        ShowWindow = &H40 ' ウィンドウを表示します (ShowWindow)
    End Enum

    ''' <summary>
    ''' Windows sends this message after the display resolution changes; WndProc uses it to refresh
    ''' _screenBounds.
    ''' </summary>
    Private Const WM_DISPLAYCHANGE As Integer = &H7E

    ''' <summary>
    ''' 位置
    ''' </summary>
    ''' <remarks></remarks>
    Private _cx As Integer
    Private _cy As Integer
    ''' <summary>
    ''' カーソルからバーまでの距離
    ''' </summary>
    ''' <remarks></remarks>
    Private _offset As Integer
    ''' <summary>
    ''' フレームの太さ
    ''' </summary>
    ''' <remarks></remarks>
    Private _weight As Integer
    ''' <summary>
    ''' 背景イメージファイル名
    ''' </summary>
    ''' <remarks></remarks>
    Private _bgfname As String
    ''' <summary>
    ''' 背景イメージ
    ''' </summary>
    ''' <remarks></remarks>
    Private _bgimg As Image
    ''' <summary>
    ''' 背景イメージをカーソルの移動方向に合わせて前面に出す
    ''' </summary>
    ''' <remarks></remarks>
    Private _bgrotate As Boolean
    ''' <summary>
    ''' 全てのスクリーンを覆う表示領域
    ''' </summary>
    ''' <remarks></remarks>
    Private _screenBounds As Rectangle = clsCommon.GetTotalScreenRect()

    ''' <summary>
    ''' Reads and writes go through CursorX and CursorY rather than the fields. That way, subclass
    ''' overrides that reposition or repaint on change also run when the whole point is assigned.
    ''' </summary>
    Public Overridable Property CursorPos As Point
        Get
            Return New Point(CursorX, CursorY)
        End Get
        Set(ByVal value As Point)
            CursorX = value.X
            CursorY = value.Y
        End Set
    End Property

    Public Overridable Property CursorX As Integer
        Get
            Return Me._cx
        End Get
        Set(ByVal value As Integer)
            Me._cx = value
        End Set
    End Property

    Public Overridable Property CursorY As Integer
        Get
            Return Me._cy
        End Get
        Set(ByVal value As Integer)
            Me._cy = value
        End Set
    End Property

    Public Overridable Property Offset As Integer
        Get
            Return Me._offset
        End Get
        Set(ByVal value As Integer)
            Me._offset = value
            ' Calling OnMove lets a subclass recompute its location from the new offset at once,
            ' without waiting for the cursor to move.
            OnMove(New EventArgs)
        End Set
    End Property

    Public Overridable Property Weight() As Integer
        Get
            Return Me._weight
        End Get
        Set(ByVal value As Integer)
            Me._weight = value
            ' Subclasses apply the thickness to the window size in their OnResize override.
            OnResize(New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' The image is kept in a private field instead of the base property, and OnPaintBackground
    ''' tiles it. The form owns the image: assigning a new one disposes the previous one.
    ''' </summary>
    Public Overrides Property BackgroundImage As Image
        Get
            Return Me._bgimg
        End Get
        Set(ByVal value As Image)
            If Me._bgimg IsNot Nothing Then
                Me._bgimg.Dispose()
            End If
            Me._bgimg = value
        End Set
    End Property

    Public Overridable Property BackgroundImageFile As String
        Get
            Return Me._bgfname
        End Get
        Set(ByVal value As String)
            Me._bgfname = value
            ' The image is loaded through BackgroundImage, so the image loaded before is disposed.
            Me.BackgroundImage = clsCommon.CreateImage(Me._bgfname)
        End Set
    End Property

    ''' <summary>
    ''' This flag is only stored here; subclasses read it when they paint and when the cursor moves.
    ''' </summary>
    Public Overridable Property BackgroundImageRotate() As Boolean
        Get
            Return Me._bgrotate
        End Get
        Set(ByVal value As Boolean)
            Me._bgrotate = value
        End Set
    End Property

    Public Overridable ReadOnly Property ScreenBounds() As Rectangle
        Get
            Return Me._screenBounds
        End Get
    End Property

    Private Sub frmCusor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Seeds the position from the current cursor, so the first layout happens before any mouse
        ' movement arrives.
        Me.CursorPos = Cursor.Position
    End Sub

    Private Sub frmCusor_GlobalMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.GlobalMouseMove
        Me.CursorPos = e.Location
        ' HWND_TOP with IgnoreMove and IgnoreResize changes only the Z order, so the zero
        ' coordinates and size are ignored. DoNotActivate leaves focus in the window the user is
        ' working in. Doing this on every move keeps the bar in front of windows brought forward
        ' since.
        SetWindowPos(Me.Handle, HWND_TOP, 0, 0, 0, 0, SetWindowPosFlags.DoNotActivate Or SetWindowPosFlags.IgnoreMove Or SetWindowPosFlags.IgnoreResize)
    End Sub

#Region " overrides "

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        If Me.BackgroundImage IsNot Nothing Then
            ' Clearing to the transparency key first makes fully transparent pixels of the image
            ' show the key color, which the form renders as see-through.
            If Not TransparencyKey.IsEmpty Then
                e.Graphics.Clear(Me.TransparencyKey)
            End If
            ' TextureBrush tiles the image from the graphics origin, so a translate applied before
            ' this call (see frmHorizontal) shifts the pattern.
            Using tb = New TextureBrush(Me.BackgroundImage)
                e.Graphics.FillRectangle(tb, e.Graphics.VisibleClipBounds)
            End Using
        Else
            MyBase.OnPaintBackground(e)
        End If
    End Sub

#End Region

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case WM_DISPLAYCHANGE
                ' The bounds are refreshed before the message reaches the base handler. The window
                ' itself is not laid out again here.
                Me._screenBounds = clsCommon.GetTotalScreenRect()
        End Select
        MyBase.WndProc(m)
    End Sub

End Class
