Option Strict On
Option Explicit On


''' <summary>
''' ホットキー一つの設定. The modifier values are those that RegisterHotKey takes.
''' </summary>
<Serializable()> Public Class clsConfigHotKeyData
  Public Const MOD_ALT As UInt32 = 1
  Public Const MOD_CONTROL As UInt32 = 2
  Public Const MOD_SHIFT As UInt32 = 4

  Public Enabled As Boolean                                 ' ホットキーを使うか
  Public Modifiers As UInt32                                ' 修飾キー (MOD_*)
  Public VKey As Integer                                    ' 仮想キー (Keys)
End Class
