Namespace My

    'Visual Basic's application framework: starts the default instance of frmInput as the main window
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.KAI_Telberio_.frmInput
        End Sub

    End Class

End Namespace
