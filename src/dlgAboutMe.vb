Option Strict On
Option Explicit On

''' <summary>
''' バージョン情報ダイアログ
''' </summary>
''' <remarks></remarks>
Public Class dlgAboutMe

    ''' <summary>
    ''' The texts come from the assembly's attributes through My.Application.Info.
    ''' </summary>
    Private Sub dlgAboutMe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With My.Application.Info
            Me.Text = String.Format("{0}のバージョン情報", .ProductName)
            lblProductName.Text = .ProductName
            lblVersion.Text = String.Format("バージョン {0}", .Version)
            lblCopyright.Text = .Copyright
        End With
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
