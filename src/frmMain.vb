' Runs the tray-resident controller for the cursor overlays. It loads the XML configuration,
' creates the vertical and horizontal line forms, the tooltip form and the zoom manager, starts
' the shared mouse hook and a self-adjusting desktop capture timer, and then applies the
' configuration through SetConfigInfo. Global hotkeys registered against this form's handle arrive
' in WndProc, which toggles the matching overlay. The tray menu opens the config and about
' dialogs; two fields track them, so a repeat request activates the open dialog and Exit stays
' disabled while either is shown. Closing saves magnifier bounds when allowed and then tears
' everything down.
Imports CrossPt.clsCommon

Public Class frmMain
    Inherits niBase

#Region " 宣言 -------------------------------------------------- "

    ''' <summary>
    ''' This is the Windows hotkey message number; the ids below must match the ones passed to
    ''' Register in SetConfigHotKey.
    ''' </summary>
    Private Const WM_HOTKEY As Integer = 786 '0x312
    Private Const HOTKEY_ID_CURSOR As Integer = 1
    Private Const HOTKEY_ID_TOOLTIP As Integer = 2
    Private Const HOTKEY_ID_ZOOM As Integer = 3

    'キャプチャ用タイマのMinimum(最大FPS)
    Private Const MIN_FPS_CAPTURE As Integer = 66

    Private _cnf As clsXmlFile(Of clsConfig)
    Private _llmh As LLMouseHook

    Private _dt As clsDesktop

    Private _v As frmVertical
    Private _h As frmHorizontal
    Private _tt As frmToolTip
    Private _zm As clsZoomMan

    Private _hcu As clsHotKey
    Private _htt As clsHotKey
    Private _hzm As clsHotKey

    ''' <summary>
    ''' These hold the open config and about dialogs, or Nothing when none is shown; the menu
    ''' handlers use them to avoid opening a second copy and to decide whether Exit is enabled.
    ''' </summary>
    Private _dc As dlgConfig
    Private _da As dlgAboutMe

#End Region

#Region " イベントの実装 -------------------------------------------------- "

    Private Sub frmMain_Load(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles MyBase.Load

        _cnf = New clsXmlFile(Of clsConfig)(clsConfig.FileName)
        ' A failed load falls back to a default configuration object.
        If Not _cnf.Load Then _cnf.Item = New clsConfig

        _llmh = LLMouseHook.GetInstance
        _dt = clsDesktop.GetInstance

        _v = New frmVertical
        _h = New frmHorizontal
        _tt = New frmToolTip
        _zm = New clsZoomMan

        _hcu = New clsHotKey()
        _htt = New clsHotKey()
        _hzm = New clsHotKey()

        _dc = Nothing
        _da = Nothing

        Me.TaskTrayPopup = cmsPopup

        ' Sizes the capture and takes one frame before the timer starts, so a frame exists before
        ' the first tick.
        _dt.SetCaptureSize()
        _dt.Capture()

        tmrCapture.Interval = MIN_FPS_CAPTURE
        tmrCapture.Start()

        ' Settings are applied only after every overlay and hotkey object exists, since
        ' SetConfigInfo touches each of them.
        Me.SetConfigInfo(_cnf.Item)

        ' The hook starts last, once every form that listens to it has been created.
        _llmh.Start()

    End Sub

    'ややこしいけど、ここでホット・キーの処理をする。
    'すこし、応答速度が落ちる感じはする。
    '（ホット・キーを押す度に処理のために発生している。）
    'ダイアログを表示中もグローバルなホット・キーは有効です。
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Select Case m.Msg
            Case WM_HOTKEY
                ' WParam carries the id given at registration. A hotkey whose feature is disabled
                ' does nothing, and handled hotkeys are not passed on to the base procedure.
                Select Case CInt(m.WParam)
                    Case HOTKEY_ID_CURSOR
                        With _cnf.Item.Lines
                            ' Exit Select leaves the id Select here, which skips the toggle.
                            If Not .Enabled Then Exit Select

                            Select Case .TypeDisp
                                Case CLINE_CROSS
                                    ' Each line flips its own state, so if only the vertical line
                                    ' was visible the two swap rather than both hiding.
                                    _v.Visible = Not _v.Visible
                                    _h.Visible = Not _h.Visible
                                Case CLINE_VERTICAL
                                    _v.Visible = Not _v.Visible
                                Case CLINE_HORIZONTAL
                                    _h.Visible = Not _h.Visible
                                Case Else
                            End Select
                        End With
                    Case HOTKEY_ID_TOOLTIP
                        If Not _cnf.Item.Tip.Enabled Then Exit Select
                        _tt.Visible = Not _tt.Visible
                    Case HOTKEY_ID_ZOOM
                        If Not _cnf.Item.Lupe.Enabled Then Exit Select
                        _zm.Visible = Not _zm.Visible
                    Case Else
                        MyBase.WndProc(m)
                        Exit Select
                End Select
            Case Else
                MyBase.WndProc(m)
                Exit Select
        End Select

    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                   Handles Me.FormClosed

        ' Bounds are read from the zoom window before it is closed below, and the file is saved
        ' only when GetLastLupeBounds copied them.
        If Me.GetLastLupeBounds(_cnf.Item.Lupe, _zm) Then _cnf.Save()
        _llmh.Quit()

        ' The timer is stopped before the desktop capture is released, so no tick captures after
        ' the release.
        tmrCapture.Stop()
        _dt.Release()

        _hzm.Unregister()
        _htt.Unregister()
        _hcu.Unregister()

        ' The overlays are closed only after the hook, timer and hotkeys that drive them have
        ' stopped.
        _zm.Close()
        _tt.Close()
        _h.Close()
        _v.Close()

    End Sub

    Private Sub frmMain_TaskTrayDoubleClick(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles Me.TaskTrayDoubleClick

        ' ShowDialog blocks here, but the tray menu can still be opened; Exit stays disabled until
        ' no dialog is left open.
        Me.tsmiExit.Enabled = False

        ' ShowDialog inside ConfigDialog runs a nested message loop, so this handler can be
        ' entered again from the tray; a second request activates the open dialog instead of
        ' creating another.
        If _dc Is Nothing _
            Then Me.ConfigDialog() _
            Else _dc.Activate()

        ' This is evaluated after ConfigDialog returns, so Exit comes back only if an about dialog
        ' from an outer call is not still open.
        Me.tsmiExit.Enabled = (_dc Is Nothing AndAlso _da Is Nothing)

    End Sub

    Private Sub tsmiConfig_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles tsmiConfig.Click

        ' Same flow as the tray double-click: at most one config dialog, with Exit disabled while
        ' any dialog is open.
        Me.tsmiExit.Enabled = False

        If _dc Is Nothing _
            Then Me.ConfigDialog() _
            Else _dc.Activate()

        Me.tsmiExit.Enabled = (_dc Is Nothing AndAlso _da Is Nothing)

    End Sub

    Private Sub tsmiAboutBox_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles tsmiAboutBox.Click

        Me.tsmiExit.Enabled = False

        ' _da stays set during ShowDialog, so a repeated click only activates the dialog; it is
        ' disposed and cleared once the dialog closes.
        If _da Is Nothing Then
            _da = New dlgAboutMe
            With _da
                .ShowDialog()
                .Dispose()
            End With
            _da = Nothing
        Else
            _da.Activate()
        End If

        Me.tsmiExit.Enabled = (_dc Is Nothing AndAlso _da Is Nothing)

    End Sub

    Private Sub tsmiExit_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles tsmiExit.Click

        ' Open dialogs are closed and disposed first, which ends their ShowDialog loops, before
        ' the main form closes and FormClosed tears down the rest.
        If _da IsNot Nothing Then
            _da.Close()
            _da.Dispose()
            _da = Nothing
        End If

        If _dc IsNot Nothing Then
            _dc.Close()
            _dc.Dispose()
            _dc = Nothing
        End If

        Me.Close()

    End Sub

    Private Sub tmrCapture_Tick(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles tmrCapture.Tick

        'キャプチャにかかる時間
        Dim sw As New Stopwatch
        sw.Start()
        _dt.Capture()
        sw.Stop()

        ' The interval is four times the last capture's duration, but never under the minimum. A
        ' 30 ms capture gives 120 ms; a 10 ms capture gives 40, which is raised to 66.
        If sw.ElapsedMilliseconds * 4 > MIN_FPS_CAPTURE Then
            tmrCapture.Interval = sw.ElapsedMilliseconds * 4
        Else
            tmrCapture.Interval = MIN_FPS_CAPTURE '15fps
        End If

    End Sub

#End Region

#Region " コンフィグ -------------------------------------------------- "

    ''' <summary>
    ''' Hides all overlays while the modal config dialog is open, remembering their visibility. On
    ''' OK the dialog's config replaces _cnf and is saved. Only a successful save applies it, and
    ''' applying sets visibility from the new settings. Cancel or a failed save restores the
    ''' remembered visibility instead.
    ''' </summary>
    Private Sub ConfigDialog()

        Dim saved As Boolean
        Dim v As Boolean = _v.Visible
        Dim h As Boolean = _h.Visible
        Dim tt As Boolean = _tt.Visible
        Dim zm As Boolean = _zm.Visible

        _v.Visible = False
        _h.Visible = False
        _tt.Visible = False
        _zm.Visible = False

        ' The magnifier window's bounds are copied before the dialog shows them, so a size set in
        ' the dialog is the one applied and saved.
        Me.GetLastLupeBounds(_cnf.Item.Lupe, _zm)

        _dc = New dlgConfig

        With _dc
            .Config = _cnf
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' _cnf takes the dialog's object before the save, so it holds the edited values
                ' even if saving then fails.
                _cnf = .Config
                If _cnf.Save Then
                    Me.SetConfigInfo(_cnf.Item)
                    saved = True
                Else
                    saved = False
                    ErrorMsgBox(My.Resources.MSG_ERR_SAVE_CONFIG)
                End If
            Else
                saved = False
            End If
            .Dispose()
        End With

        ' Clearing the field after disposal lets the menu handlers see that no config dialog is
        ' open.
        _dc = Nothing

        If saved = False Then
            _v.Visible = v
            _h.Visible = h
            _tt.Visible = tt
            _zm.Visible = zm
        End If

    End Sub

    ''' <summary>
    ''' Lines, tooltip and zoom are applied first, then hotkeys, which read the enabled flags of all
    ''' three sections.
    ''' </summary>
    Private Sub SetConfigInfo(ByVal cnf As clsConfig)

        With cnf
            Me.SetConfigLine(.Lines)
            Me.SetConfigToolTip(.Tip)
            Me.SetConfigZoom(.Lupe)
        End With
        Me.SetConfigHotKey(cnf)

    End Sub

    Private Sub SetConfigLine(ByVal cnf As clsConfigLine)

        With cnf

            ' Both lines are hidden first, so a disabled section or an unrecognized TypeDisp
            ' leaves them hidden.
            _v.Visible = False
            _h.Visible = False

            If .Enabled Then
                Select Case .TypeDisp
                    Case CLINE_CROSS
                        ' Crosshair mode gives both forms the shared background type and opacity,
                        ' but their own Vert and Horiz settings.
                        Me.SetConfigLineCursor(.TypeBackground, .Vert, _v, .Opacity)
                        Me.SetConfigLineCursor(.TypeBackground, .Horiz, _h, .Opacity)
                        _v.Visible = True
                        _h.Visible = True
                    Case CLINE_VERTICAL
                        Me.SetConfigLineCursor(.TypeBackground, .Vert, _v, .Opacity)
                        _v.Visible = True
                    Case CLINE_HORIZONTAL
                        Me.SetConfigLineCursor(.TypeBackground, .Horiz, _h, .Opacity)
                        _h.Visible = True
                    Case Else
                End Select
            End If
        End With

    End Sub

    ''' <summary>
    ''' CUSAGE_NONE uses a plain color and clears the image and color key. CUSAGE_IMAGE uses an
    ''' image, with the key color as the background so the uncovered area shows through. Other
    ''' values leave the appearance as it was.
    ''' </summary>
    Private Sub SetConfigLineCursor(ByVal tbg As Integer, _
                                    ByVal cnf As clsConfigCursor, _
                                    ByVal frm As frmCusor, _
                                    ByVal opa As Integer)

        With cnf
            frm.Offset = .Offset
            frm.Weight = .Weight
            Select Case tbg
                Case CUSAGE_NONE
                    frm.BackColor = .BackColor
                    frm.BackgroundImageFile = String.Empty
                    frm.TransparencyKey = Color.Empty
                    frm.BackgroundImageRotate = False
                Case CUSAGE_IMAGE
                    frm.BackColor = .TransparencyKey
                    frm.BackgroundImageFile = .BackgroundImageFile
                    frm.TransparencyKey = .TransparencyKey
                    frm.BackgroundImageRotate = .BackgroundImageRotate
            End Select
            frm.Opacity = opa
        End With

    End Sub

    Private Sub SetConfigToolTip(ByVal cnf As clsConfigToolTip)

        With cnf
            If .Enabled Then
                _tt.Offset = .Offset
                ' Without a configured font, the tooltip keeps the form's own font.
                _tt.ToolTipFont = If(.ToolTipFont Is Nothing _
                                     , _tt.Font _
                                     , .ToolTipFont)
                With .CursorFormat
                    _tt.Format = .Format
                    _tt.DragFormat = .DragFormat
                    _tt.UseDragFormat = .UseDragFormat
                End With

                'コンフィグで指定する座標は常に有効なので設定時は必ずTrue
                _tt.Follow = True
                _tt.Opacity = .Opacity
            End If
            ' Visibility follows Enabled even when disabled, so turning the tooltip off hides it
            ' while its other settings stay as they were.
            _tt.Visible = .Enabled
        End With

    End Sub

    Private Sub SetConfigZoom(ByVal cnf As clsConfigZoom)

        With cnf
            ' Settings are pushed only when enabled; a disabled magnifier keeps its previous
            ' values but is hidden.
            If .Enabled Then
                _zm.Follow = .Follow

                _zm.Zoom = .Zoom
                _zm.InterpolationMode = .InterpolationMode
                _zm.Mesh = .Mesh

                _zm.Offset = .Offset
                _zm.ClientSize = .ClientSize
                _zm.Opacity = .Opacity
                _zm.TopMost = .TopMost
                _zm.Interval = .Interval

                With .CursorFormat
                    _zm.Format = .Format
                    _zm.DragFormat = .DragFormat
                    _zm.UseDragFormat = .UseDragFormat
                End With

                _zm.ColorFilter = .ColorFilter
            End If
            _zm.Visible = .Enabled
            ' The location is restored whenever SaveBounds is set, even if the magnifier is
            ' disabled.
            If .SaveBounds Then _zm.Location = .Location
        End With

    End Sub

    Private Sub SetConfigHotKey(ByVal cnf As clsConfig)

        With cnf
            ' A hotkey is registered only when the global switch, its feature and its own hotkey
            ' are all enabled; every other combination unregisters it. Registration uses this
            ' form's handle, so WM_HOTKEY reaches WndProc.
            If .HotKeysEnabled Then
                With .Lines
                    If .Enabled Then
                        With .HotKey
                            If .Enabled Then
                                Me._hcu.Register(Me.Handle, HOTKEY_ID_CURSOR, .Modifiers, .VKey)
                            Else
                                Me._hcu.Unregister()
                            End If
                        End With
                    Else
                        Me._hcu.Unregister()
                    End If
                End With
                With .Tip
                    If .Enabled Then
                        With .HotKey
                            If .Enabled Then
                                Me._htt.Register(Me.Handle, HOTKEY_ID_TOOLTIP, .Modifiers, .VKey)
                            Else
                                Me._htt.Unregister()
                            End If
                        End With
                    Else
                        Me._htt.Unregister()
                    End If
                End With
                With .Lupe
                    If .Enabled Then
                        With .HotKey
                            If .Enabled Then
                                Me._hzm.Register(Me.Handle, HOTKEY_ID_ZOOM, .Modifiers, .VKey)
                            Else
                                Me._hzm.Unregister()
                            End If
                        End With
                    Else
                        Me._hzm.Unregister()
                    End If
                End With
            Else
                Me._hcu.Unregister()
                Me._htt.Unregister()
                Me._hzm.Unregister()
            End If
        End With

    End Sub

    ''' <summary>
    ''' The magnifier must be enabled, must not follow the cursor, and SaveBounds must be
    ''' set. Only then are location and client size copied into cnf, and the function returns True
    ''' so callers save only in that case.
    ''' </summary>
    Private Function GetLastLupeBounds(ByVal cnf As clsConfigZoom, _
                                       ByVal zm As clsZoomMan) As Boolean

        Dim b As Boolean = False
        With cnf
            ' And evaluates all three flags; with plain Booleans the result is the same as with
            ' AndAlso.
            If .Enabled And Not .Follow And .SaveBounds Then
                .Location = zm.Location
                .ClientSize = zm.ClientSize
                b = True
            End If
        End With
        Return b

    End Function

#End Region

End Class
