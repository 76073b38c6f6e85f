' Restarts the player: the utilities and the player start this program, which starts
' lecteur média.exe from its own folder once they have ended. Its callers write the path with
' "\", which Mono does not take as a separator: the folder is read from that path itself.
Module rememarage
    Sub Main()
        Threading.Thread.Sleep(1000)
        Diagnostics.Process.Start(IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\", "/")), "lecteur média.exe"))
    End Sub
End Module
