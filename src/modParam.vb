''' <summary>
''' Settings and session state shared application-wide as module globals.
''' </summary>
Module modParam

    Public minimalDBVersion As Integer = 1

    'Suffix of the label columns (fLabel_fr)
    Public langFR As String = "fr"

    'Bed types: a regular bed is drawn as a rectangle, any other type as an ellipse
    Public Enum bedType
        Regular = 1
    End Enum

    'Default values for bed
    Public defaultNewBedWidth As Decimal = 100
    Public defaultNewBedLength As Decimal = 100
    Public defaultNewBedLabel As String = "P"
    Public defaultNewBedType As String = 1

    'Default value for culturalarea
    Public defaultNewAreaWidth As Decimal = 200
    Public defaultNewAreaLength As Decimal = 600
    Public defaultNewAreaLabel As String = "Nouvelle zone de culture"
    Public defaultNewAreaType As String = 1
    Public defaultNewAreaZoom As Decimal = 0.5

    'Default value for weightUnit
    Public defaultWeightUnitID As String = 1

    'Default value for CultivationLayout
    Public defaultCultivationLayoutID As Integer = 5

    'Global variable
    Public bedResizeBoxLength As Integer = 16 'A bed resize box is a X x X wide

    ''' <summary>
    ''' Read from user settings when the module is first used; restoreSession assigns it again.
    ''' </summary>
    Public currentGardenID As Integer = My.Settings.lastSetting_GardenID
    Public currentSeasonID As Integer = 0
    Public currentClimateID As Integer = 1

    'Configuration des variables pour les zoom
    Public areaZoomRatioIncremet As Decimal = 2
    ''' <summary>
    ''' The area zoom ratio is kept between areaMinZoomRatio and areaMaxZoomRatio.
    ''' </summary>
    Public areaMinZoomRatio As Decimal = 0.01
    Public areaMaxZoomRatio As Decimal = 10
    Public gridSpace As Integer = 50
    Public gridIncrement As Integer = 10
    Public distanceLineOffset As Integer = 10
    ''' <summary>
    ''' Untyped, so it takes whatever type the setting holds.
    ''' </summary>
    Public cultivationBackupPercentage = My.Settings.prefCultivationBackup

    'Configuration des variables pour les zoom
    Public maxGraphicsFontSize As Integer = 18

    'Configuration des variables image par défaut
    Public defaultCultivationIconSize As Integer = 32
    Public defaultCultivationMinSize As Integer = 16
    Public currentCultivationImageTemplate As String = "Template1"

    'Operating instructions
    Public currentCulture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture

    'Default DB param
    Public dbPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Sunny sky/Sow/")
    ''' <summary>
    ''' dbName is appended directly to dbPath, which is why dbPath ends with a separator.
    ''' </summary>
    Public dbName As String = "MyGardens.mdb"
    ''' <summary>
    ''' Ends with "/" because the empty database name is concatenated straight onto it.
    ''' </summary>
    Public dbEmptyPath As String = My.Application.Info.DirectoryPath & "/Data/"
    ''' <summary>
    ''' Gives "empty_MyGardens.mdb" for the default dbName.
    ''' </summary>
    Public dbEmptyName As String = "empty_" & dbName
    ''' <summary>
    ''' Empty until setDefaultParameters runs, and every query here opens a connection with it.
    ''' </summary>
    Public localDBConnectionString As String

    'Default Servers links
    Public serverUsersURL As String = My.Settings.serverUsersURL

    Public appLabelVersion As String = "Version beta 0.1"

    Public Sub setDefaultParameters()

        'Affectation des paramètres de connexion à la bonne base de données (Locale)
        localDBConnectionString = getCnxString(dbPath & dbName)

    End Sub

    ''' <summary>
    ''' The provider is chosen by OS bitness, not process bitness: ACE 12.0 on 64-bit Windows, Jet
    ''' 4.0 otherwise.
    ''' </summary>
    Public Function getCnxString(dbPathName As String) As String

        'Affectation des paramètres de connexion à la bonne base de données

        Dim serverPathName As String

        'Configure the reference to the microsoft access engine depending others libs installed on OS
        If Environment.Is64BitOperatingSystem Then
            serverPathName = "PROVIDER=Microsoft.Ace.OLEDB.12.0;Data Source=" & dbPathName & ";Jet OLEDB:Database Password=<DB_PASSWORD>" & ";"
        Else
            serverPathName = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPathName & ";Jet OLEDB:Database Password=<DB_PASSWORD>" & ";"
        End If

        Return serverPathName

    End Function

    Public selectedArea As Area
    Public selectedBed As Bed
    Public selectedCell As BedCell

    Public licenceSalt As String = "<LICENCE_SALT>"

    Public cultivationImagesPath As String

End Module
