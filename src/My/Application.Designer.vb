Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.StTrgDisplayVB2005.FormDisplay
        End Sub
    End Class
End Namespace
