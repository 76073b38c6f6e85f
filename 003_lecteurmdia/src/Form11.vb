' Prepares the data folders and default setting files each time Form11 loads, then hands control
' to the main window. The load handler creates each missing folder and writes default values into
' each missing settings file. It also deletes leftover temporary files and folders, all reached
' through path variables shared across the program. Partway through, it calls a chain (internet or
' lang4, then set2, set3, set4, set5, passe). Each step ensures one more settings file and calls
' the next, and passe opens Form136 or Form1 and closes Form4 and this form. After that chain
' returns, the handler pads settings1 to seven lines and ensures the remaining defaults.
Imports System.IO

Public Class Form11

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When a "lecteur média" folder sits beside the executable, the shared base paths point at
        ' it, and the backup path points at a sibling "lecteur média backup" folder. Otherwise
        ' they keep whatever values they already hold, and every later path built from repertoire
        ' follows that choice.
        If IO.Directory.Exists(Application.StartupPath + "/lecteur média/") Then
            repertoire = Application.StartupPath + "/lecteur média/"
            repertoireavis = Application.StartupPath + "/lecteur média/"
            repertoirebacup = Application.StartupPath + "/lecteur média backup/"
        Else

        End If

        ' a, b and g become the first, second and fourth lines of a newly created settings1 below,
        ' which gives 0, 1, 1, 0 together with the literal third line.
        Dim a As Integer
        a = 0
        Dim b As Integer
        b = 1
        Dim c As Integer
        c = 0
        Dim g As Integer
        g = 0

        ' A leftover co.zip and transfaire.txt are removed on every start, so neither survives
        ' from one session into the next.
        If IO.File.Exists(repertoire & "co.zip") Then
            IO.File.Delete(repertoire & "co.zip")
        End If
        If IO.File.Exists(My.Application.Info.DirectoryPath + "/transfaire.txt") Then
            IO.File.Delete(My.Application.Info.DirectoryPath + "/transfaire.txt")
        End If
        ' CreateDirectory also creates any missing parent folders, so a nested path such as the
        ' widgets folder under dosparamètres works even on a first run.
        If Not IO.Directory.Exists(repertoire) Then
            IO.Directory.CreateDirectory(repertoire)

        End If

        If Not IO.Directory.Exists(compte) Then
            IO.Directory.CreateDirectory(compte)
        End If

        If Not IO.Directory.Exists(dosplaylist) Then
            IO.Directory.CreateDirectory(dosplaylist)
        End If
        If Not IO.Directory.Exists(dosparamètres) Then
            IO.Directory.CreateDirectory(dosparamètres)
        End If
        If Not IO.Directory.Exists(configbackup) Then
            IO.Directory.CreateDirectory(configbackup)
        End If
        If Not IO.Directory.Exists(mesbacup) Then
            IO.Directory.CreateDirectory(mesbacup)
        End If
        If Not IO.Directory.Exists(cozip) Then
            IO.Directory.CreateDirectory(cozip)
        End If
        If Not IO.Directory.Exists(dossérie) Then
            IO.Directory.CreateDirectory(dossérie)
        End If
        If Not IO.Directory.Exists(dosparamètres & "\widgets\") Then
            IO.Directory.CreateDirectory(dosparamètres & "\widgets\")
        End If

        ' Each default file follows one pattern: an existing file is left untouched whatever it
        ' holds, and a missing one is created with a default value. This one starts at 0 and is
        ' read back as canalmis in passe.
        If IO.File.Exists(fichiermisajourdev) Then

        Else
            Dim sw17 As IO.StreamWriter
            sw17 = New System.IO.StreamWriter(fichiermisajourdev)
            sw17.WriteLine("0")
            sw17.Close()
        End If
        If Not IO.Directory.Exists(dosentère) Then
            IO.Directory.CreateDirectory(dosentère)
        End If


        ' Every file in the cozip folder is deleted at each start while the folder itself is kept;
        ' GetFiles lists files only, so subfolders stay.
        Dim fichiers = IO.Directory.GetFiles(cozip)
        For Each fichier In fichiers
            Dim info As New IO.FileInfo(fichier)
            IO.File.Delete(fichier)
        Next
        If IO.File.Exists(comtpeco2) Then

        Else
            Dim sw16 As IO.StreamWriter
            sw16 = New System.IO.StreamWriter(comtpeco2)
            sw16.WriteLine("0")
            sw16.Close()
        End If
        ' Three lines of 0 are written, so indexes 0 to 2 can be read on a fresh install.
        If IO.File.Exists(fichierconfigbackup) Then

        Else
            Dim sw16 As IO.StreamWriter
            sw16 = New System.IO.StreamWriter(fichierconfigbackup)
            sw16.WriteLine("0")
            sw16.WriteLine("0")
            sw16.WriteLine("0")
            sw16.Close()
        End If
        If IO.File.Exists(lastedbackup) Then

        Else
            Dim sw16 As IO.StreamWriter
            sw16 = New System.IO.StreamWriter(lastedbackup)
            sw16.WriteLine("0")
            sw16.Close()
        End If
        If IO.File.Exists(couleur) Then

        Else
            Dim sw15 As IO.StreamWriter
            sw15 = New System.IO.StreamWriter(couleur)
            sw15.WriteLine("0")
            sw15.Close()
        End If
        ' Unlike most defaults here, this value starts at 10.
        If IO.File.Exists(marqueurtemp) Then

        Else
            Dim sw14 As IO.StreamWriter
            sw14 = New System.IO.StreamWriter(marqueurtemp)
            sw14.WriteLine("10")
            sw14.Close()
        End If
        If IO.File.Exists(localhost) Then

        Else
            Dim sw14 As IO.StreamWriter
            sw14 = New System.IO.StreamWriter(localhost)
            sw14.WriteLine("0")
            sw14.Close()
        End If
        If IO.File.Exists(lastedbackup) Then

        Else
            Dim sw13 As IO.StreamWriter
            sw13 = New System.IO.StreamWriter(localhost)
            sw13.WriteLine("0")
            sw13.Close()
        End If
        If IO.File.Exists(dosparamètres & "\widgets\" & "lançer.txt") Then

        Else
            Dim sw14 As IO.StreamWriter
            sw14 = New System.IO.StreamWriter(dosparamètres & "\widgets\" & "lançer.txt")
            sw14.WriteLine("0")
            sw14.Close()
        End If
        ' interface1 defaults to 1, which makes passe open Form1; a stored 0 sends the user to
        ' Form136 instead.
        If IO.File.Exists(interface1) Then

        Else
            Dim sw12 As IO.StreamWriter
            sw12 = New System.IO.StreamWriter(interface1)
            sw12.WriteLine("1")
            sw12.Close()
        End If
        If IO.File.Exists(compteco) Then

        Else
            Dim sw11 As IO.StreamWriter
            sw11 = New System.IO.StreamWriter(compteco)
            sw11.WriteLine("0")
            sw11.Close()


        End If
        If Not IO.Directory.Exists(film) Then
            Dim film1 As IO.DirectoryInfo = IO.Directory.CreateDirectory(film)
        End If
        If Not IO.Directory.Exists(like2) Then
            IO.Directory.CreateDirectory(like2)
        End If
        If Not IO.Directory.Exists(marqueur) Then
            Dim marqueur1 As IO.DirectoryInfo = IO.Directory.CreateDirectory(marqueur)
        End If
        If Not IO.Directory.Exists(radio) Then
            Dim radio2 As IO.DirectoryInfo = IO.Directory.CreateDirectory(radio)

        End If
        If Not IO.Directory.Exists(misajours) Then
            Dim MISAJOUR1 As IO.DirectoryInfo = IO.Directory.CreateDirectory(misajours)
        End If
        If Not IO.Directory.Exists(doscontroleparantal) Then
            Dim dossange As IO.DirectoryInfo = IO.Directory.CreateDirectory(doscontroleparantal)
        End If
        If Not IO.Directory.Exists(portable) Then
            Dim portablefile As IO.DirectoryInfo = IO.Directory.CreateDirectory(portable)
        Else
        End If
        ' Its first line becomes testdev2 in passe, so it must exist before the chain started
        ' further down.
        If IO.File.Exists(fichiermisauto) Then
        Else
            Dim sw13 As IO.StreamWriter
            sw13 = New System.IO.StreamWriter(fichiermisauto)
            sw13.WriteLine("0")
            sw13.Close()

        End If
        ' Favoris2 is deleted on every load instead of being given a default, as misa is further
        ' down.
        If IO.File.Exists(Favoris2) Then

            IO.File.Delete(Favoris2)
        Else
        End If
        If Not IO.Directory.Exists(musique) Then
            Dim music As IO.DirectoryInfo = IO.Directory.CreateDirectory(musique)
        End If
        If IO.File.Exists(musiquepar) Then

        Else
            Dim sw7 As IO.StreamWriter
            sw7 = New System.IO.StreamWriter(musiquepar)
            sw7.WriteLine("1")


            sw7.Close()
        End If
        If Not IO.Directory.Exists(Favoris1) Then
            Dim Favoris As IO.DirectoryInfo = IO.Directory.CreateDirectory(Favoris1)

        End If
        ' The history file starts with a single empty line rather than a value.
        If IO.File.Exists(historique) Then

        Else
            Dim sw6 As IO.StreamWriter
            sw6 = New System.IO.StreamWriter(historique)
            sw6.WriteLine()
            sw6.Close()
        End If
        If IO.File.Exists(mailcontroleparantal) Then

        Else
            Dim sw6 As IO.StreamWriter
            sw6 = New System.IO.StreamWriter(mailcontroleparantal)
            sw6.WriteLine("0")
            sw6.Close()
        End If
        If IO.File.Exists(passcontroleparantal) Then

        Else
            Dim sw6 As IO.StreamWriter
            sw6 = New System.IO.StreamWriter(passcontroleparantal)
            sw6.WriteLine("0")
            sw6.Close()
        End If
        ' Seven lines of 0 are written, so indexes 0 to 6 can be read on a fresh install.
        If IO.File.Exists(optioncontrleparantal) Then

        Else
            Dim sw6 As IO.StreamWriter
            sw6 = New System.IO.StreamWriter(optioncontrleparantal)
            sw6.WriteLine("0")
            sw6.WriteLine("0")
            sw6.WriteLine("0")
            sw6.WriteLine("0")
            sw6.WriteLine("0")
            sw6.WriteLine("0")
            sw6.WriteLine("0")
            sw6.Close()
        End If
        If IO.File.Exists(settings5) Then

        Else
            Dim sw5 As IO.StreamWriter
            sw5 = New System.IO.StreamWriter(settings5)
            sw5.WriteLine("0")
            sw5.Close()
        End If
        If IO.File.Exists(settings4) Then

        Else
            Dim sw4 As IO.StreamWriter
            sw4 = New System.IO.StreamWriter(settings4)
            sw4.WriteLine("1")
            sw4.Close()
        End If

        If IO.File.Exists(startpage) Then

        Else
            Dim sw3 As IO.StreamWriter
            sw3 = New System.IO.StreamWriter(startpage)
            sw3.WriteLine("0")
            sw3.Close()
        End If

        If IO.File.Exists(setting) Then

        Else
            Dim sw1 As IO.StreamWriter
            sw1 = New System.IO.StreamWriter(setting)
            sw1.WriteLine("0")
            sw1.Close()
        End If
        If IO.File.Exists(filmhc) Then
        Else
            Dim sw3 As IO.StreamWriter
            sw3 = New System.IO.StreamWriter(filmhc)
            sw3.WriteLine("0")
            sw3.Close()
        End If

        If Not IO.Directory.Exists(discté) Then
            Dim CD As IO.DirectoryInfo = IO.Directory.CreateDirectory(discté)
        End If
        If IO.File.Exists(misa) Then
            IO.File.Delete(misa)
        Else
        End If

        If IO.File.Exists(dev) Then
        Else
            Dim sw12 As IO.StreamWriter
            sw12 = New System.IO.StreamWriter(dev)
            sw12.WriteLine("0")
            sw12.Close()
        End If
        ' The third line of settings1 (index 2) chooses the route: 1 goes through internet and
        ' mis, anything else goes straight to lang4. Both end in passe, which opens the next form
        ' before the rest of this handler runs. A file with fewer than three lines, or a
        ' non-numeric third line, makes this test throw outside any Try.
        If IO.File.Exists(settings1) Then
            Dim settings() As String
            ' lire le fichier ligne par ligne
            settings = System.IO.File.ReadAllLines(settings1)
            ' chaque ligne dans le fichier est à présent disponible dans le tableau settings
            If settings(2) = 1 Then
                internet()
            Else
                lang4()
            End If
        Else
            ' A missing settings1 is written as 0, 1, 1, 0 and lang4 is called directly, without
            ' passing through internet and mis.
            Dim sw1 As IO.StreamWriter
            sw1 = New System.IO.StreamWriter(settings1)
            sw1.WriteLine(a)
            sw1.WriteLine(b)
            sw1.WriteLine("1")
            sw1.WriteLine(g)
            sw1.Close()
            lang4()
        End If
        ' Reading lines(4) throws when the file has only four lines or that line is not numeric.
        ' The Catch then rewrites the file as its first four lines plus 0. Example: a fresh
        ' 0,1,1,0 becomes 0,1,1,0,0.
        Dim lines() As String = System.IO.File.ReadAllLines(settings1)
        Try
            If lines(4) = 1 Or lines(4) = 0 Then
            End If
        Catch ex As Exception

            Dim settingces() As String = System.IO.File.ReadAllLines(settings1)
            Dim setting1 As String = settingces(0)
            Dim setting2 As String = settingces(1)
            Dim setting3 As String = settingces(2)
            Dim setting4 As String = settingces(3)
            Dim setting5 As Integer = 0
            Dim changestream As IO.StreamWriter
            changestream = New System.IO.StreamWriter(settings1)
            changestream.WriteLine(setting1)
            changestream.WriteLine(setting2)
            changestream.WriteLine(setting3)
            changestream.WriteLine(setting4)
            changestream.WriteLine(setting5)
            changestream.Close()
        End Try

        ' The same check is applied to the sixth line: when it is missing or not numeric, the file
        ' becomes its first five lines plus 1 and 5. The fresh example above thus ends as
        ' 0,1,1,0,0,1,5. This must follow the previous step, which guarantees the line copied as
        ' setting5.
        Dim lines4() As String = System.IO.File.ReadAllLines(settings1)
        Try
            If lines4(5) = 1 Or lines4(5) = 0 Then
            End If
        Catch ex As Exception

            Dim settingces() As String = System.IO.File.ReadAllLines(settings1)
            Dim setting1 As String = settingces(0)
            Dim setting2 As String = settingces(1)
            Dim setting3 As String = settingces(2)
            Dim setting4 As String = settingces(3)
            Dim setting5 As String = settingces(4)
            Dim setting11 As Integer = 1
            Dim setting21 As Integer = 5
            Dim changestream As IO.StreamWriter
            changestream = New System.IO.StreamWriter(settings1)
            changestream.WriteLine(setting1)
            changestream.WriteLine(setting2)
            changestream.WriteLine(setting3)
            changestream.WriteLine(setting4)
            changestream.WriteLine(setting5)
            changestream.WriteLine(setting11)
            changestream.WriteLine(setting21)
            changestream.Close()
        End Try
        ' imgmusique and ettt each start with three lines of 0.
        If IO.File.Exists(imgmusique) Then

        Else
            Dim ai12 As IO.StreamWriter
            ai12 = New IO.StreamWriter(imgmusique)
            ai12.WriteLine("0")
            ai12.WriteLine("0")
            ai12.WriteLine("0")
            ai12.Close()
        End If
        If IO.File.Exists(ettt) Then
        Else

            Dim ai13 As IO.StreamWriter
            ai13 = New IO.StreamWriter(ettt)
            ai13.WriteLine("0")
            ai13.WriteLine("0")
            ai13.WriteLine("0")
            ai13.Close()
        End If
        ' compteco, comtpeco2 and localhost were already checked earlier in this handler, so on a
        ' normal run these find the file present.
        If IO.File.Exists(compteco) Then
        Else
            Dim ai18 As IO.StreamWriter
            ai18 = New IO.StreamWriter(compteco)
            ai18.WriteLine("0")
            ai18.Close()
        End If
        If IO.File.Exists(comtpeco2) Then
        Else
            Dim ai18 As IO.StreamWriter
            ai18 = New IO.StreamWriter(comtpeco2)
            ai18.WriteLine("0")
            ai18.Close()
        End If
        If IO.File.Exists(localhost) Then
        Else
            Dim ai18 As IO.StreamWriter
            ai18 = New IO.StreamWriter(localhost)
            ai18.WriteLine("0")
            ai18.Close()
        End If
        ' utilitairetemps is the only file in this block that the handler has not already checked.
        If IO.File.Exists(utilitairetemps) Then
        Else
            Dim ai18 As IO.StreamWriter
            ai18 = New IO.StreamWriter(utilitairetemps)
            ai18.WriteLine("0")
            ai18.Close()
        End If
        If IO.Directory.Exists(dictéenligne) Then
        Else
            IO.Directory.CreateDirectory(dictéenligne)
        End If
        ' Every file in dictéenligne is deleted on each start. The path is rebuilt as dictéenligne
        ' plus the bare name, which points at the listed file only when dictéenligne ends with a
        ' path separator.
        Dim fichierss = IO.Directory.GetFiles(dictéenligne)
        For Each fichier In fichierss
            Dim info As New IO.FileInfo(fichier)

            'par son nom
            IO.File.Delete(dictéenligne & info.Name)

        Next


    End Sub
    ''' <summary>
    ''' internet and mis only forward to lang4, so both branches of the settings1 test reach the
    ''' same chain.
    ''' </summary>
    Sub internet()

        mis()
    End Sub
    Sub mis()
        lang4()
    End Sub
    ''' <summary>
    ''' lang4 starts the chain in which each step ensures one settings file and then calls the next,
    ''' ending in passe.
    ''' </summary>
    Sub lang4()
        set2()
    End Sub
    ''' <summary>
    ''' A missing settings2 gets pass, cor, forc as 0, 0, 1; an existing one is kept as it is, and
    ''' set3 runs in both cases. The base folder is created first so the file can be written.
    ''' </summary>
    Sub set2()
        Dim pass As Integer
        pass = 0
        Dim cor As Integer
        cor = 0
        Dim forc As Integer
        forc = 1

        If Not IO.Directory.Exists(repertoire) Then
            IO.Directory.CreateDirectory(repertoire)
        End If
        If IO.File.Exists(settings2) Then
            set3()
        Else

            Dim sw4 As IO.StreamWriter
            sw4 = New System.IO.StreamWriter(settings2)
            sw4.WriteLine(pass)
            sw4.WriteLine(cor)
            sw4.WriteLine(forc)
            sw4.Close()
            set3()
        End If
    End Sub
    ''' <summary>
    ''' A missing settings3 gets four lines, 0, 1, 1, 0 from chemin1, chemin2, nbr and max; set4
    ''' follows either way.
    ''' </summary>
    Sub set3()

        Dim chemin1 As Integer
        chemin1 = 0
        Dim chemin2 As Integer
        chemin2 = 1

        Dim nbr As Integer
        nbr = 1

        Dim max As Integer
        max = 0
        If IO.File.Exists(settings3) Then
            set4()
        Else
            Dim sw6 As IO.StreamWriter
            sw6 = New System.IO.StreamWriter(settings3)
            sw6.WriteLine(chemin1)
            sw6.WriteLine(chemin2)
            sw6.WriteLine(nbr)
            sw6.WriteLine(max)
            sw6.Close()
            set4()
        End If

    End Sub
    ''' <summary>
    ''' notification defaults to a single 1, then set5 runs.
    ''' </summary>
    Sub set4()
        Dim nbr9 As Integer
        nbr9 = 1

        If IO.File.Exists(notification) Then
            set5()
        Else
            Dim sw9 As IO.StreamWriter
            sw9 = New System.IO.StreamWriter(notification)
            sw9.WriteLine(nbr9)
            sw9.Close()
            set5()
        End If

    End Sub
    ''' <summary>
    ''' théme defaults to a single 1, and passe is called whether or not the file had to be created.
    ''' </summary>
    Sub set5()
        Dim nbr11 As Integer
        nbr11 = 1

        If IO.File.Exists(théme) Then
            Call passe()
        Else
            Dim sw11 As IO.StreamWriter
            sw11 = New System.IO.StreamWriter(théme)
            sw11.WriteLine(nbr11)
            sw11.Close()
            Call passe()
        End If

    End Sub

    ''' <summary>
    ''' passe needs fichiermisajourdev, fichiermisauto and interface1 to have a first line. The load
    ''' handler creates each one when missing before it reaches the chain, but an existing empty
    ''' file makes the (0) index throw.
    ''' </summary>
    Sub passe()
        ' The update choices saved by Form3, which misajour reads.
        canalmis = System.IO.File.ReadAllLines(fichiermisajourdev)(0)
        testdev2 = System.IO.File.ReadAllLines(fichiermisauto)(0)
        Dim pilines() As String = System.IO.File.ReadAllLines(interface1)
        ' The first line is converted to a number for this comparison: 0 opens Form136, any other
        ' number opens Form1, and a non-numeric value throws. In both branches Form4 and this form
        ' are closed afterwards.
        If pilines(0) = 0 Then
            Form136.Show()
            Form4.Close()
            Me.Close()
        Else
            Form1.Show()
            Form4.Close()
            Me.Close()
        End If
    End Sub
End Class
