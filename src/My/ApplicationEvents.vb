Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Under Mono, labels with a border draw no text through TextRenderer, which the
        ''' application framework selects; the tooltip and the dialog's value labels need it.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, _
                                          ByVal e As ApplicationServices.StartupEventArgs) _
                                          Handles Me.Startup
            If Type.GetType("Mono.Runtime") IsNot Nothing Then
                System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(True)
            End If
        End Sub

    End Class

End Namespace
