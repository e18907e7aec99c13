' Turns the cursor-following window into a horizontal bar. The bar spans the full ScreenBounds
' width, sits at the cursor row plus Offset and is Weight pixels tall.
Option Strict On
Option Explicit On

''' <summary>
''' 横線
''' </summary>
''' <remarks></remarks>
Partial Public Class frmHorizontal
    Inherits frmCusor

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public Overrides Property CursorX() As Integer
        Get
            Return MyBase.CursorX
        End Get
        Set(ByVal value As Integer)
            ' Only the background pattern depends on X, so a change repaints only when the image
            ' is set to move with the cursor.
            If MyBase.CursorX <> value Then
                MyBase.CursorX = value
                If BackgroundImageRotate Then
                    Me.Refresh()
                End If
            End If
        End Set
    End Property

    Public Overrides Property CursorY() As Integer
        Get
            Return MyBase.CursorY
        End Get
        Set(ByVal value As Integer)
            If MyBase.CursorY <> value Then
                MyBase.CursorY = value
                ' OnMove recomputes Location from the new row.
                Me.OnMove(New EventArgs)
            End If
        End Set
    End Property

    Protected Overrides Sub OnMove(ByVal e As System.EventArgs)
        Me.Location = New Point(Me.ScreenBounds.Left, Me.CursorY + Me.Offset)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Me.Size = New Size(Me.ScreenBounds.Width, Me.Weight)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        If (Me.BackgroundImage IsNot Nothing) AndAlso BackgroundImageRotate Then
            ' Shifts the tiled image by the remainder of CursorX over the image width. With a
            ' 32-pixel image and CursorX 100, the pattern moves 4 pixels, so it slides along with
            ' the cursor.
            e.Graphics.TranslateTransform(Me.CursorX Mod Me.BackgroundImage.Width, 0)
        End If
        MyBase.OnPaintBackground(e)
    End Sub

End Class
