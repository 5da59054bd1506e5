Namespace My
    ''' <summary>
    ''' The start: DialogTeenAstro is the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TeenAstroConfig.DialogTeenAstro
        End Sub
    End Class
End Namespace
