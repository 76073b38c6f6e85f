' Startup form that prepares the program's data folder before anything else opens. On load it sets
' the shared path variables, creates default folders and files, applies the dark theme, checks a
' remote status file, stops if another copy is already running, and then calls startup. startup
' either opens the profile dialog or starts Timer1. Each Timer1 tick advances the progress bar,
' and after 100 ticks the next form is shown. F8 at any point launches the utilities program and
' ends this one.
Imports System.IO
Imports System.Security.Permissions
Imports System.Net

Public Class Form4
    ''' <summary>
    ''' Runs only after startup has started the timer. It takes 100 ticks to go from 0 to 100, and
    ''' the progress bar still advances while hidden. lançer.txt is recreated with 0 on every tick
    ''' in which it is missing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If File.Exists(repertoire & "lançer.txt") Then
        Else
            Dim objLecture As StreamWriter
            objLecture = New StreamWriter(repertoire & "lançer.txt")
            objLecture.WriteLine(0)
            objLecture.Close()
        End If
        ProgressBar1.Increment(1)
        ' The comparison is an exact match, so the stop and Form197.Show happen once, on the tick
        ' that reaches 100.
        If ProgressBar1.Value = 100 Then
            Timer1.Stop()
            Form197.Show()
        End If
    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The backup folder is created only together with the main folder, so it stays missing if
        ' the main folder already exists without it.
        If vrportable = 1 Then
            If System.IO.Directory.Exists(Application.StartupPath & "/lecteur média/") Then
            Else
                System.IO.Directory.CreateDirectory(Application.StartupPath & "/lecteur média/")
                System.IO.Directory.CreateDirectory(Application.StartupPath & "/lecteur média backup/")
            End If
            If File.Exists(Application.StartupPath & "\désinstallateur lecteur média.exe") Then
                IO.File.Delete(Application.StartupPath & "\désinstallateur lecteur média.exe")
            End If
            If File.Exists(Application.StartupPath & "\widgets.exe") Then
                IO.File.Delete(Application.StartupPath & "\widgets.exe")
            End If
            If File.Exists(Application.StartupPath & "\widget restart.exe") Then
                IO.File.Delete(Application.StartupPath & "\widget restart.exe")
            End If

        Else

        End If
        ' Every path variable is derived from this folder. If the folder is absent, repertoire and
        ' the other variables keep whatever values they already held before the checks below.
        If System.IO.Directory.Exists(Application.StartupPath & "/lecteur média/") Then
            repertoire = Application.StartupPath & "/lecteur média/"
            repertoireavis = Application.StartupPath & "/lecteur média/"
            repertoirebacup = Application.StartupPath & "/lecteur média backup/"
            configbackup = repertoirebacup & "\configuration\"
            dossérie = repertoire & "\Séries\"
            fichierconfigbackup = configbackup & "\configuration.txt"
            utilitairetemps = configbackup & "\utilitaire.txt"
            lastedbackup = configbackup & "\lasted backup.txt"
            mesbacup = repertoirebacup & "\mes backup\"
            settings1 = repertoire & "settings1.txt"
            settings2 = repertoire & "settings2.txt"
            settings3 = repertoire & "settings3.txt"
            notification = repertoire & "notification.txt"

            théme = repertoire & "théme.txt"
            historique = repertoire & "historique.txt"
            lançer = repertoire & "lançer.txt"
            film = repertoire & "\film\"
            misajours = repertoireavis & "\mis a jours\"
            Favoris1 = repertoire & "\Favoris\"
            Favoris2 = repertoire & "favoris.txt"
            setting = film & "setting.txt"
            settings4 = film & "setting 2.txt"
            settings5 = film & "setting 3.txt"
            musique = repertoire & "\musique\"
            musiquepar = musique & "paraméttre.txt"
            startpage = repertoire & "start page.txt"
            discté = repertoire & "\dictée\"
            radio = repertoire & "\radio\"

            like2 = film & "\like\"
            marqueur = repertoire & "\Marqueur\"
            'variable mise a jour
            misa = misajours & "téléchargment.txt"
            dev = repertoire & "dev.txt"
            portable = repertoire & "\portable\"
            'compte
            compte = repertoire & "\compte\"
            ' When the key is absent from the application settings, the If operator substitutes an
            ' empty string instead of Nothing.
            ipserver = If(System.Configuration.ConfigurationManager.AppSettings("ipserver"), "")
            ipsite = "http://server.example:81/"

            compteco = compte & "compte.txt"
            comtpeco2 = compte & "connecter.txt"
            localhost = compte & "localhost.txt"
            date1 = compte & "date.txt"
            php = compte & "index.php"
            'discté
            dictéenligne = discté & "\en Dicté en ligne\"
            dictétemp = repertoire & "dicté temp.txt"
            cozip = compte & "\co\"
            settingcompte = cozip & "/setting.txt"
            imgmusique = repertoire & "img.txt"
            ettt = repertoire & "éditeur de texte.txt"
            marqueurtemp = repertoire & "marqueur temps.txt"
            couleur = repertoire & "color.txt"
            dosparamètres = repertoire & "\paramètres\"
            fichiermisauto = dosparamètres & "mis a jour automatique.txt"
            interface1 = dosparamètres & "interface.txt"
            dosentère = misajours & "\version présédante\"
            exporterconfig = ""
            importconfig = ""
            utilitairestemp = configbackup & "\utilitaire.txt"
            dosplaylist = repertoire & "\playlist\"
            fichierinstall = repertoire & "\fichierinstall.txt"
            playlistnom = ""

            dosprofils = repertoireavis & "profils\"
            profils = repertoire & "profils.txt"
            nomprofils = ""
            doscontroleparantal = repertoire & "\Contrôle parental\"
            mailcontroleparantal = doscontroleparantal & "\mail.txt"
            passcontroleparantal = doscontroleparantal & "\pass.txt"
            optioncontrleparantal = doscontroleparantal & "\option.txt"
            fichiermisajourdev = dosparamètres & "\canal.txt"
            filmhc = film & "film.txt"
        End If
        If System.IO.Directory.Exists(repertoire) Then
        Else
            System.IO.Directory.CreateDirectory(repertoire)
        End If
        ' A missing profiles folder marks this as a first run: nomprofilsdef = 1 later makes
        ' startup show Form196 instead of starting the timer.
        If System.IO.Directory.Exists(dosprofils) Then
        Else
            System.IO.Directory.CreateDirectory(dosprofils)
            nomprofilsdef = 1
        End If
        If System.IO.Directory.Exists(repertoirebacup) Then
        Else
            System.IO.Directory.CreateDirectory(repertoirebacup)
        End If

        ' Default theme is 1; only a first line equal to 2 switches to the dark colours below.
        If File.Exists(repertoire & "théme.txt") Then
        Else

            Dim objLecture As StreamWriter
            objLecture = New StreamWriter(repertoire & "théme.txt")
            objLecture.WriteLine(1)
            objLecture.Close()
        End If
        If File.Exists(repertoire & "profils.txt") Then
        Else
            Dim objLecture As StreamWriter
            objLecture = New StreamWriter(repertoire & "profils.txt")
            objLecture.WriteLine(0)
            objLecture.Close()
        End If
        Dim lignestheme() As String = System.IO.File.ReadAllLines(repertoire & "théme.txt")
        ' The string line is converted implicitly for the numeric comparison. An empty file makes
        ' lignestheme(0) out of range, and non-numeric text fails the conversion; neither case is
        ' caught here.
        If lignestheme(0) = 2 Then
            Me.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox1.BackColor = Color.FromArgb(64, 64, 64)
            PictureBox2.BackColor = Color.FromArgb(64, 64, 64)
        Else

        End If

        ' A failed ping, download or conversion is swallowed, so servertemps is left unchanged
        ' whenever the status cannot be read. A content of 1 shows a balloon on Form1's tray icon
        ' and sets servertemps to 1.
        Try
            If My.Computer.Network.Ping("www.google.com") Then
                Dim client3 As New WebClient
                Dim content3 As String = client3.DownloadString("https://status.example/server%20temps.txt?dl=0")
                If content3 = 1 Then
                    Form1.NotifyIcon1.BalloonTipTitle = "serveur"
                    Form1.NotifyIcon1.BalloonTipText = "le serveur de lecteur média est indisponnible !!!"
                    Form1.NotifyIcon1.ShowBalloonTip(0)
                    servertemps = 1
                Else
                End If
            End If
        Catch ex As Exception
        End Try
        If System.IO.Directory.Exists(repertoire) Then
        Else
            System.IO.Directory.CreateDirectory(repertoire)
        End If
        ' Same default as in Timer1_Tick: a missing lançer.txt starts at 0 so startup always finds
        ' a first line to read.
        If File.Exists(repertoire & "lançer.txt") Then
        Else
            Dim objLecture As StreamWriter
            objLecture = New StreamWriter(repertoire & "lançer.txt")
            objLecture.WriteLine(0)
            objLecture.Close()
        End If

        ' The executable name without ".exe" is what exécute compares against both the process
        ' name and the module names.
        Dim monappexécutable = System.AppDomain.CurrentDomain.FriendlyName.Replace(".exe", "")

        Dim doublon = From com In Process.GetProcesses Where exécute(com, monappexécutable) Select com
        ' The running copy counts itself, so a count above 1 means another copy exists. lang then
        ' shows the message and ends the program before startup is reached.
        If doublon.Count > 1 Then
            lang()
        Else
        End If
        ' startup is called whether the ping succeeds, fails or throws, so the network check has
        ' no effect on what follows.
        Try
            If My.Computer.Network.Ping("www.google.fr") Then
                startup()
            Else
                startup()
            End If
        Catch ex As Exception
            startup()
        End Try


    End Sub
    Public Sub lang()
        fr()

    End Sub
    ' Whether the process runs this program. Under Mono another copy is named after the runtime
    ' (mono-sgen), and the program is found among its modules; a process that has ended or can't
    ' be read is not one.
    Private Function exécute(com As Process, nom As String) As Boolean
        Try
            Return com.ProcessName = nom OrElse com.Modules.Cast(Of ProcessModule).Any(Function(m) m.ModuleName = nom & ".exe")
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' End terminates the whole application right after the message box is closed, with no further
    ''' cleanup in this form.
    ''' </summary>
    Public Sub fr()
        MsgBox("l'application est déja en cours d'éxecution", MsgBoxStyle.Critical)
        End
    End Sub
    ''' <summary>
    ''' Called once from Form4_Load after all path variables are set, because it reads lançer.txt
    ''' under repertoire.
    ''' </summary>
    Public Sub startup()
        ProgressBar1.Hide()
        Dim mondossier() As String
        mondossier = File.ReadAllLines(repertoire & "lançer.txt")
        Try
            ' Both branches are empty, so the value of the first line only matters through its
            ' conversion. Text that is not numeric, or an empty file, jumps to the Catch block.
            If mondossier(0) = 0 Then

            ElseIf mondossier(0) = 1 Then

            Else
            End If

            ' ShowDialog blocks until Form196 closes, and Me.Hide runs only afterwards. On this
            ' path Timer1 is not started here.
            If nomprofilsdef = 1 Then
                Form196.ShowDialog()
            Else
                Timer1.Start()
            End If
        Catch ex As Exception
            ' Any failure reading or converting the first line ends up here: the timer is stopped
            ' and Form84 is shown instead of the progress sequence.
            Timer1.Stop()
            Form84.Show()

        End Try

        ' The form is hidden rather than closed, so Timer1 keeps ticking and the Tick handler
        ' still drives the progress bar.
        Me.Hide()
    End Sub

    Private Sub Form4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F8 starts utilitaires.exe from the startup folder and then End terminates this program,
        ' even if the timer is running.
        If e.KeyData = Keys.F8 Then
            Process.Start(Application.StartupPath & "\utilitaires.exe")
            End
        End If


    End Sub


End Class
