Namespace My

    ''' <summary>
    ''' The start: MainForm.Default is the main form, so that its closing handler is attached.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BrameNex.MainForm.Default
        End Sub
    End Class
End Namespace
