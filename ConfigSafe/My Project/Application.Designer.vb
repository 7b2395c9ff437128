Namespace My

    ''' <summary>
    ''' The start: with MyType WindowsForms, My.Application runs the main form made here.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ConfigSafe.FrmIntrusionIdentikit
        End Sub

    End Class

End Namespace
