Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The program starts with the main window, frmSSD, as its default instance.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SSDTweaker.frmSSD
        End Sub

    End Class

End Namespace
