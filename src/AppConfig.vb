' Holds the scanning portal's persisted settings as properties on a Westwind AppConfiguration
' subclass: window placement, RFID reader and antenna tuning, plant, line and product identifiers,
' timers and purge intervals. The constructor first sets the GTIN numbering fields and then calls
' SetDefaults, so a new instance has values before anything is read from storage. The base class
' calls OnCreateDefaultProvider to pick the store, and this class returns an XML file provider
' under the application data folder. The base class then moves property values to and from that
' file through the returned provider.
Imports System.Windows.Forms
Imports Westwind.Utilities.Configuration

Public Class AppConfig
    Inherits AppConfiguration
    Friend Const [Global] As String = "CabineTrack.Syritec.ScanningPortal"
    ''' <summary>
    ''' This is a ReadOnly instance field rather than a Const because Rectangle is a structure, and
    ''' VB constants only allow primitive types, strings, dates and enums. Its value is a zero-size
    ''' rectangle at the origin.
    ''' </summary>
    Private ReadOnly DefaultBounds As New Rectangle(0, 0, 0, 0)
    Const DefaultWindowState As FormWindowState = FormWindowState.Normal
    Const DefaultVerboseLoggingEnabled As Boolean = False
    Const DefaultInstalledResourceCode As String = "VszE3PyWU0sG/AwIowG+JPE7SRSE1dmElTzA26m7uJo="
    Const DefaultPortalObservationsPurgeDays As Integer = 180
    Const DefaultObservationLogPurgeDays As Integer = 180
    Const DefaultCoreEndPointName As String = "netTcp_CoreMain"
    Const DefaultG400IPAddress As String = "172.16.0.21"
    Const DefaultG400IPPort As Integer = 10
    Const DefaultPlantCode As String = "Oklahoma City"
    Const DefaultPlantValue As Integer = 1
    Const DefaultLineCode As String = "Recode"
    Const DefaultLineValue As Integer = 5
    Const DefaultSKUCode As String = ""
    Const DefaultGTINValue As Long = 0
    '
    'Reader Mode  (AutoSet, Single_Target_Reduced_Range)
    '
    Const DefaultImpinj_Reader_Address As String = "172.16.0.21"
    ''' <summary>
    ''' The reader, search and session settings are plain strings, not enums, so the compiler never
    ''' checks them against the options listed in these comments.
    ''' </summary>
    Const DefaultRFID_ReaderMode As String = "AutoSet"
    '
    'Search Mode (SingleTarget, DualTarget, Dual_Target_BtoAsSelect, Dual_Target_with_Reselect)
    '
    Const DefaultRFID_SearchMode As String = "Dual_Target"
    '
    'Session (Session0, Session1, Session2, Session3)
    '
    Const DefaultRFID_Session As String = "Session1"
    Const DefaultRFID_ROSpecTriggerDuration As Integer = 10
    Const DefaultCore_Call_Duration As String = "000"
    '
    'Antenna TX/RX Power (Antenna UserId)
    'Antenna 1 - 4
    '
    Const DefaultAntTxPower_dBm As Double = 22
    ''' <summary>
    ''' SetDefaults uses one TX power default and one RX sensitivity default for all four antennas.
    ''' Each antenna can be changed separately afterward.
    ''' </summary>
    Const DefaultAntRxSens_dBm As Integer = -70
    Const DefaultRFID_ScanTime_Sec As Integer = 300
    Const DefaultRescanResetTmr As Integer = 30
    ''' <summary>
    ''' The reset interval and window are stored as text, with the start and end as 24-hour "HH:mm"
    ''' strings rather than Date values.
    ''' </summary>
    Const DefaultResetInterval As String = "10"
    Const DefaultResetStartTime As String = "02:00"
    Const DefaultResetEndTime As String = "12:00"
    ''' <summary>
    ''' This is a time-only Date literal, so its date part is the Date type's minimum value.
    ''' </summary>
    Const DefaultPrevious_Time_Interval As Date = #12:00:00 PM#
    Const DefaultTags_Read_Count As Integer = 0
    Const DefaultPortal_Name As String = "Portal Scan"
    Const DefaultView_Font_Size As String = "Medium"
    Const DefaultTagRemoveFromList As Integer = 300
    Const DefaultDuplicateTagRead As Integer = 300
    Const DefaultOverrideProduct As Boolean = False
    Const DefaultWriteTimeOut_sec As Integer = 60

    Public Property Bounds As Rectangle

    Public Property WindowState As FormWindowState

    Public Property VerboseLoggingEnabled As Boolean

    Public Property InstalledResourceCode As String

    Public Property PortalObservationsPurgeDays As Integer

    Public Property ObservationLogPurgeDays As Integer
    Public Property CoreEndPointName As String

    ''' <summary>
    ''' SetDefaults never assigns these two properties, despite the matching constants above. A new
    ''' instance keeps Nothing and 0 until stored values are loaded.
    ''' </summary>
    Public Property G400IPAddress As String
    Public Property G400IPPort As Integer
    Public Property PrinterIPAddress As String
    Public Property MessageTimeOut_Seconds As Integer
    ''' <summary>
    ''' These GTIN fields are set only in the constructor, not in SetDefaults. A later call to
    ''' SetDefaults leaves them unchanged.
    ''' </summary>
    Public Property GTINCompanyPrefix As ULong
    Public Property GRINPartition As Byte
    Public Property GTINFilter As Byte
    Public Property GTINReferecnce As ULong
    Public Property PlantCode As String

    Public Property PlantValue As Integer

    Public Property LineCode As String

    Public Property LineValue As Integer

    Public Property ProductFamily As String

    Public Property ProductFamilyValue As String

    Public Property SKUCode As String

    Public Property ProductDesc As String

    Public Property GTINValue As Long

    ''' <summary>
    ''' SetDefaults never assigns these counters and product fields, so they start at their type
    ''' defaults.
    ''' </summary>
    Public Property TampDelay As Decimal
    Public Property TagOnBundle As Integer
    Public Property PalletsProducedCnt As Integer
    Public Property TagsOnBundleCnt As Integer
    Public Property CurrentDate As Date
    Public Property Impinj_Reader_Address As String

    Public Property RFID_ReaderMode As String
    Public Property RFID_SearchMode As String
    Public Property RFID_Session As String

    Public Property Core_Call_Duration As String

    Public Property Portal_Reset_Count As String

    Public Property RescanResetTmr As Integer
    Public Property Time_Reset_Count As String

    Public Property Tags_Read_Count As Integer

    Public Property Previous_Time_Interval As Date

    Public Property Portal_Name As String

    Public Property View_Font_Size As String

    Public Property RFID_ROSpecTriggerDuration As Integer

    Public Property Ant1TxPower_dBm As Double
    Public Property Ant1RxSens_dBm As Integer
    Public Property Ant1Enabled As Boolean
    Public Property Ant1UserId As String
    Public Property Ant2TxPower_dBm As Double
    Public Property Ant2RxSens_dBm As Integer
    Public Property Ant2Enabled As Boolean
    Public Property Ant2UserId As String
    Public Property Ant3TxPower_dBm As Double
    Public Property Ant3RxSens_dBm As Integer
    Public Property Ant3Enabled As Boolean
    Public Property Ant3UserId As String
    Public Property Ant4TxPower_dBm As Double
    Public Property Ant4RxSens_dBm As Integer
    Public Property Ant4Enabled As Boolean
    Public Property Ant4UserId As String

    Public Property TagRemoveFromList As Integer
    Public Property DuplicateTagRead As Integer
    Public Property RFID_ScanTime_Sec As Integer
    Public Property WriteTimeOut_sec As Integer
    Public Property OverrideProduct As Boolean
    ''' <summary>
    ''' Overwrites most properties with their defaults. Calling it after settings have been loaded
    ''' discards those loaded values. The GTIN fields and the properties noted above are not
    ''' touched.
    ''' </summary>
    Public Sub SetDefaults()
        Bounds = DefaultBounds
        WindowState = DefaultWindowState
        InstalledResourceCode = DefaultInstalledResourceCode
        PortalObservationsPurgeDays = DefaultPortalObservationsPurgeDays
        ObservationLogPurgeDays = DefaultObservationLogPurgeDays
        VerboseLoggingEnabled = DefaultVerboseLoggingEnabled
        PlantCode = DefaultPlantCode
        PlantValue = DefaultPlantValue
        LineCode = DefaultLineCode
        LineValue = DefaultLineValue
        SKUCode = DefaultSKUCode
        GTINValue = DefaultGTINValue

        CoreEndPointName = DefaultCoreEndPointName
        ' The printer address, message timeout and CurrentDate use inline literals instead of
        ' named constants. CurrentDate starts at a fixed value, not the current day.
        PrinterIPAddress = "172.16.0.21"
        MessageTimeOut_Seconds = 10
        CurrentDate = #12/14/2021#
        Impinj_Reader_Address = DefaultImpinj_Reader_Address
        RFID_ReaderMode = DefaultRFID_ReaderMode
        RFID_SearchMode = DefaultRFID_SearchMode
        RFID_Session = DefaultRFID_Session
        RFID_ROSpecTriggerDuration = DefaultRFID_ROSpecTriggerDuration
        Core_Call_Duration = DefaultCore_Call_Duration
        ' The counters are kept as zero-padded text, so any code that increments them must parse
        ' the string and format it again.
        Portal_Reset_Count = "000"
        Time_Reset_Count = "000"
        RescanResetTmr = DefaultRescanResetTmr
        Tags_Read_Count = DefaultTags_Read_Count
        Previous_Time_Interval = DefaultPrevious_Time_Interval

        Portal_Name = DefaultPortal_Name
        View_Font_Size = DefaultView_Font_Size
        Ant1TxPower_dBm = DefaultAntTxPower_dBm
        Ant1RxSens_dBm = DefaultAntRxSens_dBm
        ' All four antennas start enabled with the user id "AUTO".
        Ant1Enabled = True
        Ant1UserId = "AUTO"
        Ant2TxPower_dBm = DefaultAntTxPower_dBm
        Ant2RxSens_dBm = DefaultAntRxSens_dBm
        Ant2Enabled = True
        Ant2UserId = "AUTO"
        Ant3TxPower_dBm = DefaultAntTxPower_dBm
        Ant3RxSens_dBm = DefaultAntRxSens_dBm
        Ant3Enabled = True
        Ant3UserId = "AUTO"
        Ant4TxPower_dBm = DefaultAntTxPower_dBm
        Ant4RxSens_dBm = DefaultAntRxSens_dBm
        Ant4Enabled = True
        Ant4UserId = "AUTO"

        TagRemoveFromList = DefaultTagRemoveFromList
        DuplicateTagRead = DefaultDuplicateTagRead
        OverrideProduct = DefaultOverrideProduct

        RFID_ScanTime_Sec = DefaultRFID_ScanTime_Sec 'Time allowed for RFD to re-scan tag.
        WriteTimeOut_sec = DefaultWriteTimeOut_sec
    End Sub

    ''' <summary>
    ''' MyBase.New runs first so the base class is ready before any property is assigned. The GTIN
    ''' fields are set before SetDefaults, which leaves them alone.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        GTINCompanyPrefix = 87928000UL
        GRINPartition = 3
        GTINFilter = 1
        GTINReferecnce = 0UL
        SetDefaults()
    End Sub

    ''' <summary>
    ''' The base class calls this when no provider is supplied. It returns a file provider typed on
    ''' AppConfig, so the file's layout follows this class's public properties.
    ''' </summary>
    Protected Overrides Function OnCreateDefaultProvider(sectionName As String, configData As Object) As IConfigurationProvider
        Dim prov = New ConfigurationFileConfigurationProvider(Of AppConfig)()
        ' The folder must exist before the provider tries to write the XML file into it.
        If Not IO.Directory.Exists(GlobalFunctions.GetAppDataFolder()) Then
            IO.Directory.CreateDirectory(GlobalFunctions.GetAppDataFolder())
        End If
        ' The section name passed in by the base class selects the part of the XML file that holds
        ' these settings.
        prov.ConfigurationSection = sectionName
        prov.ConfigurationFile = System.IO.Path.Combine(GlobalFunctions.GetAppDataFolder(), "ScanningPortal.xml")

        prov.EncryptionKey = "ENCRYPTION_KEY_PLACEHOLDER"
        prov.PropertiesToEncrypt = ""
        Return prov
    End Function
End Class
