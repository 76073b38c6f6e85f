''' <summary>
''' Holds the application's shared state as module-level fields: folder and file paths under the
''' user's ApplicationData folder and a backup folder beside it, server addresses, version strings
''' and integer counters. Most paths are built from earlier fields: repertoire and repertoirebacup
''' are the roots, and subfolders such as film, compte and configbackup are the bases for the files
''' inside them. VB initializes these fields in declaration order on first use of the module, so
''' each field depends on those above it.
''' </summary>
Module variable
    ''' <summary>
    ''' Ends with a separator, so names appended directly, such as settings1.txt, land inside this
    ''' folder.
    ''' </summary>
    Public repertoire As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média\"
    ''' <summary>
    ''' Holds the same value as repertoire but is a separate field; misajours and the profile paths
    ''' are built from it once, at initialization.
    ''' </summary>
    Public repertoireavis As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média\"
    Public repertoirebacup As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\lecteur média backup\"
    Public passftp As String = ""
    ''' <summary>
    ''' Must stay below repertoirebacup, because initializers run top to bottom and reading it
    ''' earlier would build from an empty value.
    ''' </summary>
    Public configbackup As String = repertoirebacup & "\configuration\"
    Public dossérie As String = repertoire & "\Séries\"
    Public fichierconfigbackup As String = configbackup & "\configuration.txt"
    Public utilitairetemps As String = configbackup & "\utilitaire.txt"
    Public lastedbackup As String = configbackup & "\lasted backup.txt"
    Public mesbacup As String = repertoirebacup & "\mes backup\"
    Public settings1 As String = repertoire & "settings1.txt"
    Public settings2 As String = repertoire & "settings2.txt"
    Public settings3 As String = repertoire & "settings3.txt"
    Public notification As String = repertoire & "notification.txt"
    Public théme As String = repertoire & "théme.txt"
    Public historique As String = repertoire & "historique.txt"
    Public lançer As String = repertoire & "lançer.txt"
    ''' <summary>
    ''' The test form packs this folder into repertoire + "test.LM", which sits outside film, so the
    ''' archive is not written into the folder being zipped.
    ''' </summary>
    Public film As String = repertoire & "\film\"
    Public filmhc As String = film & "film.txt"
    Public misajours As String = repertoireavis & "\mis a jours\"
    Public Favoris1 As String = repertoire & "\Favoris\"
    Public Favoris2 As String = repertoire & "favoris.txt"
    Public setting As String = film & "setting.txt"
    Public settings4 As String = film & "setting 2.txt"
    Public settings5 As String = film & "setting 3.txt"
    Public musique As String = repertoire & "\musique\"
    Public musiquepar As String = musique & "paraméttre.txt"
    Public startpage As String = repertoire & "start page.txt"
    Public discté As String = repertoire & "\dictée\"
    Public radio As String = repertoire & "\radio\"
    Public like2 As String = film & "\like\"
    Public marqueur As String = repertoire & "\Marqueur\"
    Public misa As String = misajours & "téléchargment.txt"
    Public dev As String = repertoire & "dev.txt"
    Public portable As String = repertoire & "\portable\"
    Public compte As String = repertoire & "\compte\"
    Public servertemps As Integer = 0
    Public servertemps2 As Integer = 0
    Public testdev2 As Integer = 0
    ''' <summary>
    ''' AppSettings returns Nothing for a missing "ipserver" key, and If(,) then falls back to the
    ''' built-in FTP address; with no declared type the field is Object.
    ''' </summary>
    Public ipserver = If(Configuration.ConfigurationManager.AppSettings("ipserver"), "ftp://ftpuser@192.168.1.37:21/")
    Public ipsite = "http://player-site.example:81/"
    Public compteco As String = compte & "compte.txt"
    Public comtpeco2 As String = compte & "connecter.txt"
    Public localhost As String = compte & "localhost.txt"
    Public cozip As String = compte & "\co\"
    Public settingcompte As String = cozip & "/setting.txt"
    Public date1 As String = compte & "date.txt"
    Public php As String = compte & "index.php"
    Public dictéenligne As String = discté & "\en Dicté en ligne\"
    Public dictétemp As String = repertoire & "dicté temp.txt"
    Public imgmusique As String = repertoire & "img.txt"
    Public ettt As String = repertoire & "éditeur de texte.txt"
    Public marqueurtemp As String = repertoire & "marqueur temps.txt"
    Public couleur As String = repertoire & "color.txt"
    Public dosparamètres As String = repertoire & "\paramètres\"
    Public fichiermisauto As String = dosparamètres & "mis a jour automatique.txt"
    Public interface1 As String = dosparamètres & "interface.txt"
    Public misdlok As Integer = 0
    Public misdlno As Integer = 0
    Public dosentère As String = misajours & "\version présédante\"
    Public betavr As String = "1.9.3"
    Public vr As String = "1.9.3"
    ''' <summary>
    ''' Copies betavr's value once, at module initialization; assigning betavr later leaves vr2
    ''' unchanged.
    ''' </summary>
    Public vr2 As String = betavr
    Public lecteurnom As String = "Lecteur média portable"
    Public exporterconfig As String = ""
    Public importconfig As String = ""
    ''' <summary>
    ''' The Integer 0 is converted implicitly, so beta starts as the string "0".
    ''' </summary>
    Public beta As String = 0
    Public lisb5 As Integer = 0
    Public lisb6 As Integer = 0
    Public lisb7 As Integer = 0
    ''' <summary>
    ''' Resolves to the same file path as utilitairetemps, since both append the same name to
    ''' configbackup.
    ''' </summary>
    Public utilitairestemp As String = configbackup & "\utilitaire.txt"
    Public dosplaylist As String = repertoire & "\playlist\"
    Public fichierinstall As String = repertoire & "\fichierinstall.txt"
    Public playlistnom As String = ""
    Public payliststorelit As Integer = 0
    Public dosprofils As String = repertoireavis & "profils\"
    Public profils As String = repertoireavis & "profils.txt"
    Public nomprofilsdef As Integer = 0
    Public nomprofils As String = ""
    Public coutprofils As Integer = 0
    Public doscontroleparantal As String = repertoire & "\Contrôle parental\"
    Public mailcontroleparantal As String = doscontroleparantal & "\mail.txt"
    Public passcontroleparantal As String = doscontroleparantal & "\pass.txt"
    Public optioncontrleparantal As String = doscontroleparantal & "\option.txt"
    Public vrdev As Integer = 0
    Public fichiermisajourdev As String = dosparamètres & "\canal.txt"
    Public canalmis As Integer = 0
    Public vrportable As Integer = 1
End Module
