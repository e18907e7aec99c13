''' <summary>
''' Builds seven color filter objects once, when the class is first used, each holding a numeric Id,
''' a display name and a 5×5 matrix made of Single rows. The shared constructor reuses one local
''' variable o: it creates a new object, sets its properties inside With, then stores it in its
''' field.
''' </summary>
Public Class clsColorFilterCollection

    Public Const PRESET_E = 0
    Public Const PRESET_MONOCHROME = 1
    Public Const PRESET_SEPIA = 2
    Public Const PRESET_PROTANOPIA = 3
    Public Const PRESET_DEUTERANOPIA = 4
    Public Const PRESET_TRITANOPIA = 5
    ''' <summary>
    ''' The custom Id 999 sits apart from the consecutive built-in Ids 0 to 5.
    ''' </summary>
    Public Const PRESET_CUSTOM = 999
    ''' <summary>
    ''' Being ReadOnly, these six fields can be assigned only in the shared constructor below.
    ''' </summary>
    Public Shared ReadOnly E, Monochrome, Sepia, Protanopia, Deuteranopia, Tritanopia As clsConfigZoomColorFilter
    ''' <summary>
    ''' Custom has no ReadOnly, so other code may replace it after the constructor runs.
    ''' </summary>
    Public Shared Custom As clsConfigZoomColorFilter

    Shared Sub New()
        Dim o As New clsConfigZoomColorFilter
        With o
            .Id = PRESET_E
            .Name = "(カラーフィルターなし)"
            ' Identity matrix, leaving colors unchanged; in all seven matrices the last two rows
            ' stay {0,0,0,1,0} and {0,0,0,0,1}.
            .Matrix = {
                New Single() {1, 0, 0, 0, 0},
                New Single() {0, 1, 0, 0, 0},
                New Single() {0, 0, 1, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            }
        End With
        E = o

        o = New clsConfigZoomColorFilter
        With o
            .Id = PRESET_MONOCHROME
            .Name = "モノクロ"
            ' All three color rows repeat the weights 0.299, 0.587 and 0.114, which sum to 1.000,
            ' so the three channels come out equal.
            .Matrix = {
                New Single() {0.299, 0.587, 0.114, 0, 0},
                New Single() {0.299, 0.587, 0.114, 0, 0},
                New Single() {0.299, 0.587, 0.114, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            }
        End With
        Monochrome = o

        o = New clsConfigZoomColorFilter
        With o
            .Id = PRESET_SEPIA
            .Name = "セピア"
            ' The rows are the monochrome weights scaled: the second by 0.692 (0.299×0.692 ≈
            ' 0.207) and the third by 0.402 (0.587×0.402 ≈ 0.236).
            .Matrix = {
                New Single() {0.299, 0.587, 0.114, 0, 0},
                New Single() {0.207, 0.406, 0.079, 0, 0},
                New Single() {0.12, 0.236, 0.046, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            }
        End With
        Sepia = o

        o = New clsConfigZoomColorFilter
        With o
            .Id = PRESET_PROTANOPIA
            .Name = "P型色覚シミュレーション"
            ' Each color row sums to about 1 (0.202+0.992−0.194 = 1.000); the negative entries
            ' subtract from a channel.
            .Matrix = {
                New Single() {0.202, 0.992, -0.194, 0, 0},
                New Single() {0.164, 0.793, 0.044, 0, 0},
                New Single() {0.009, -0.013, 1.004, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            }
        End With
        Protanopia = o

        o = New clsConfigZoomColorFilter
        With o
            .Id = PRESET_DEUTERANOPIA
            .Name = "D型色覚シミュレーション"
            ' These rows also sum to 1.000 (0.431+0.717−0.148).
            .Matrix = {
                New Single() {0.431, 0.717, -0.148, 0, 0},
                New Single() {0.337, 0.574, 0.089, 0, 0},
                New Single() {-0.024, 0.028, 0.996, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            }
        End With
        Deuteranopia = o

        o = New clsConfigZoomColorFilter
        With o
            .Id = PRESET_TRITANOPIA
            .Name = "T型色覚シミュレーション"
            ' Again each row sums to 1.000 (−0.063+0.881+0.182).
            .Matrix = {
                New Single() {0.972, 0.112, -0.084, 0, 0},
                New Single() {0.022, 0.818, 0.16, 0, 0},
                New Single() {-0.063, 0.881, 0.182, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            }
        End With
        Tritanopia = o

        o = New clsConfigZoomColorFilter
        With o
            .Id = PRESET_CUSTOM
            .Name = "(カスタム)"
            ' Custom starts as the same identity matrix as E.
            .Matrix = {
                New Single() {1, 0, 0, 0, 0},
                New Single() {0, 1, 0, 0, 0},
                New Single() {0, 0, 1, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            }
        End With
        Custom = o

    End Sub

End Class
