Namespace My

    Partial Friend Class MyApplication

        ' Opens Form1 as the program's main window.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FamilyHistoryClient.Form1
        End Sub

    End Class

End Namespace
