' Restarts the player: the utilities and the player start this program, which starts
' lecteur média.exe from its own folder once they have ended.
Module rememarage
    Sub Main()
        Threading.Thread.Sleep(1000)
        Diagnostics.Process.Start(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lecteur média.exe"))
    End Sub
End Module
