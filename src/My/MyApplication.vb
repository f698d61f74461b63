Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Form1 è la finestra principale. Un file passato come argomento viene aperto appena la
        ''' finestra è visibile.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Dorvivel.Form1
            If Me.CommandLineArgs.Count > 0 Then
                Dim file As String = Me.CommandLineArgs(0)
                Form1.daFileEsterno = True
                AddHandler Form1.Shown, Sub() Form1.ApriArchivio(file)
            End If
        End Sub

    End Class
End Namespace
