Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SearchEngineScraper.frmmain
        End Sub

    End Class

End Namespace
