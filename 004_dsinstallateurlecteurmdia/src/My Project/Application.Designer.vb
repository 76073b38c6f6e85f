Namespace My
    ' The start: Form2, or Form3 for the copy that Form2.delkey2 started from the Desktop, which
    ' finds temp.txt there.
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.Desktop & "\temp.txt") Then
                Me.MainForm = Global.désinstallateur_lecteur_média.Form3
            Else
                Me.MainForm = Global.désinstallateur_lecteur_média.Form2
            End If
        End Sub
    End Class
End Namespace
