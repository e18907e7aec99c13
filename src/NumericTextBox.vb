''' <summary>
''' 数値入力用テキストボックス: takes digits, a minus sign, a decimal point and the editing keys
''' (back space, Ctrl+C, Ctrl+V and the like); any other character is dropped.
''' </summary>
Public Class NumericTextBox
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        If Not ((e.KeyChar >= "0"c And e.KeyChar <= "9"c) Or e.KeyChar = "-"c Or e.KeyChar = "."c _
                Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

End Class
