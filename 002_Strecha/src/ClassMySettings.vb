''' <summary>
''' Keeps the program's user settings as key/value pairs in one INI file in the user's local
''' application data folder, reading and writing through the INIAccess helper. Each property reads
''' its key from the file on every get and passes the new value to INIWrite on every set. The object
''' holds no state of its own beyond the file path. Boolean, Integer and Version properties convert
''' the text read from the file, so odd stored text can make a getter throw; String properties hand
''' the text back as read. Reset deletes the whole file at once, and the getters then read from a
''' file that no longer exists.
''' </summary>
Public Class ClassMySettings
    Dim StrechaConfig As String = Application.LocalUserAppDataPath.TrimEnd(Application.ProductVersion.ToCharArray) & "Strecha.ini"
    Public Sub save()

    End Sub
    ''' <summary>
    ''' Deleting the file removes every stored key in both sections at once. File.Delete raises no
    ''' error for a file that is already absent, and any other exception, such as a locked file or
    ''' missing access, is caught and dropped, so Reset never reports a failure to its caller.
    ''' </summary>
    Public Sub Reset()
        Try
            System.IO.File.Delete(StrechaConfig)
        Catch ex As Exception

        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
#Region "Settings"
    ''' <summary>
    ''' Like every backing field in this class, it is overwritten on each get and set but is never
    ''' read to answer a get, so it is not a cache and the file remains the only source of the
    ''' value.
    ''' </summary>
    Private realneMeritkoValue As Boolean
    Public Property realneMeritko() As Boolean
        Get
            ' The fourth argument is the fallback text for this key. VB's implicit conversion then
            ' turns the returned text into a Boolean, so True or False works, while text that is
            ' neither a Boolean word nor a number raises InvalidCastException.
            realneMeritkoValue = INIAccess.INIRead(StrechaConfig, "Settings", "realneMeritko", "False")
            Return realneMeritkoValue
        End Get
        Set(ByVal value As Boolean)
            realneMeritkoValue = value
            ' The value goes to the file on every set, so no separate save step is needed to keep
            ' it.
            INIAccess.INIWrite(StrechaConfig, "Settings", "realneMeritko", realneMeritkoValue)
        End Set
    End Property
    Private tiseValue As Boolean
    Public Property tise() As Boolean
        Get
            tiseValue = INIAccess.INIRead(StrechaConfig, "Settings", "tise", "False")
            Return tiseValue
        End Get
        Set(ByVal value As Boolean)
            tiseValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "tise", tiseValue)
        End Set
    End Property
    Private automatickeAktualizaceValue As Boolean
    Public Property automatickeAktualizace() As Boolean
        Get
            ' Unlike realneMeritko and tise, this property's fallback text is True, so a missing
            ' key reads as enabled.
            automatickeAktualizaceValue = INIAccess.INIRead(StrechaConfig, "Settings", "automatickeAktualizace", "True")
            Return automatickeAktualizaceValue
        End Get
        Set(ByVal value As Boolean)
            automatickeAktualizaceValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "automatickeAktualizace", automatickeAktualizaceValue)
        End Set
    End Property
    Private JustInstalledValue As Boolean
    Public Property JustInstalled() As Boolean
        Get
            JustInstalledValue = INIAccess.INIRead(StrechaConfig, "Settings", "JustInstalled", "True")
            Return JustInstalledValue
        End Get
        Set(ByVal value As Boolean)
            JustInstalledValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "JustInstalled", JustInstalledValue)
        End Set
    End Property
    Private OpenProtokolValue As Boolean
    Public Property OpenProtokol() As Boolean
        Get
            OpenProtokolValue = INIAccess.INIRead(StrechaConfig, "Settings", "OpenProtokol", "True")
            Return OpenProtokolValue
        End Get
        Set(ByVal value As Boolean)
            OpenProtokolValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "OpenProtokol", OpenProtokolValue)
        End Set
    End Property
    Private WriteLangINIValue As Boolean
    Public Property WriteLangINI() As Boolean
        Get
            WriteLangINIValue = INIAccess.INIRead(StrechaConfig, "Settings", "WriteLangINI", "False")
            Return WriteLangINIValue
        End Get
        Set(ByVal value As Boolean)
            WriteLangINIValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "WriteLangINI", WriteLangINIValue)
        End Set
    End Property
    Private LanguageChangedValue As Boolean
    Public Property LanguageChanged() As Boolean
        Get
            LanguageChangedValue = INIAccess.INIRead(StrechaConfig, "Settings", "LanguageChanged", "True")
            Return LanguageChangedValue
        End Get
        Set(ByVal value As Boolean)
            LanguageChangedValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "LanguageChanged", LanguageChangedValue)
        End Set
    End Property
    Private SendErrorReportValue As Boolean
    Public Property SendErrorReport() As Boolean
        Get
            SendErrorReportValue = INIAccess.INIRead(StrechaConfig, "Settings", "SendErrorReport", "True")
            Return SendErrorReportValue
        End Get
        Set(ByVal value As Boolean)
            SendErrorReportValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "SendErrorReport", SendErrorReportValue)
        End Set
    End Property
    Private EkodumValue As Boolean
    Public Property Ekodum() As Boolean
        Get
            EkodumValue = INIAccess.INIRead(StrechaConfig, "Settings", "Ekodum", "False")
            Return EkodumValue
        End Get
        Set(ByVal value As Boolean)
            EkodumValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "Ekodum", EkodumValue)
        End Set
    End Property
    Private CompanyNameValue As String
    ''' <summary>
    ''' String properties need no conversion, so unlike the Boolean, Integer and Version properties
    ''' they cannot throw on unexpected stored text.
    ''' </summary>
    Public Property CompanyName() As String
        Get
            CompanyNameValue = INIAccess.INIRead(StrechaConfig, "Settings", "CompanyName", "URSA")
            Return CompanyNameValue
        End Get
        Set(ByVal value As String)
            CompanyNameValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "CompanyName", CompanyNameValue)
        End Set
    End Property
    Private WorkingDirValue As String
    Public Property WorkingDir() As String
        Get
            ' The fallback is empty, so callers have to treat an empty WorkingDir as not set
            ' rather than as a path.
            WorkingDirValue = INIAccess.INIRead(StrechaConfig, "Settings", "WorkingDir", "")
            Return WorkingDirValue
        End Get
        Set(ByVal value As String)
            WorkingDirValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "WorkingDir", WorkingDirValue)
        End Set
    End Property
    Private gnuplotExeFilePathValue As String
    Public Property gnuplotExeFilePath() As String
        Get
            gnuplotExeFilePathValue = INIAccess.INIRead(StrechaConfig, "Settings", "gnuplotExeFilePath", "")
            Return gnuplotExeFilePathValue
        End Get
        Set(ByVal value As String)
            gnuplotExeFilePathValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "gnuplotExeFilePath", gnuplotExeFilePathValue)
        End Set
    End Property
    Private formatUkladaniValue As String
    Public Property formatUkladani() As String
        Get
            formatUkladaniValue = INIAccess.INIRead(StrechaConfig, "Settings", "formatUkladani", "rtf")
            Return formatUkladaniValue
        End Get
        Set(ByVal value As String)
            formatUkladaniValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "formatUkladani", formatUkladaniValue)
        End Set
    End Property
    Private LanguageValue As String
    Public Property Language() As String
        Get
            LanguageValue = INIAccess.INIRead(StrechaConfig, "Settings", "Language", "Cesky")
            Return LanguageValue
        End Get
        Set(ByVal value As String)
            LanguageValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "Language", LanguageValue)
        End Set
    End Property
    Private NicknameValue As String
    Public Property Nickname() As String
        Get
            NicknameValue = INIAccess.INIRead(StrechaConfig, "Settings", "Nickname", "")
            Return NicknameValue
        End Get
        Set(ByVal value As String)
            NicknameValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "Nickname", NicknameValue)
        End Set
    End Property
    Private OnlineHelpValue As Boolean
    Public Property OnlineHelp() As Boolean
        Get
            OnlineHelpValue = INIAccess.INIRead(StrechaConfig, "Settings", "OnlineHelp", "True")
            Return OnlineHelpValue
        End Get
        Set(ByVal value As Boolean)
            OnlineHelpValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "OnlineHelp", OnlineHelpValue)
        End Set
    End Property
    Private PendingErrorReportValue As String
    Public Property PendingErrorReport() As String
        Get
            PendingErrorReportValue = INIAccess.INIRead(StrechaConfig, "Settings", "PendingErrorReport", "")
            Return PendingErrorReportValue
        End Get
        Set(ByVal value As String)
            PendingErrorReportValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "PendingErrorReport", PendingErrorReportValue)
        End Set
    End Property
    Private PendingUpgradeValue As String
    ''' <summary>
    ''' Only this key is stored in the Upgrades section rather than Settings, but Reset still clears
    ''' it because both sections share the one file.
    ''' </summary>
    Public Property PendingUpgrade() As String
        Get
            PendingUpgradeValue = INIAccess.INIRead(StrechaConfig, "Upgrades", "PendingUpgrade", "")
            Return PendingUpgradeValue
        End Get
        Set(ByVal value As String)
            PendingUpgradeValue = value
            INIAccess.INIWrite(StrechaConfig, "Upgrades", "PendingUpgrade", PendingUpgradeValue)
        End Set
    End Property
    Private previousVersionValue As Version
    Public Property PreviousVersion() As Version
        Get
            previousVersionValue = New Version(INIAccess.INIRead(StrechaConfig, "Settings", "previousVersion", "0.0.0.0"))
            Return previousVersionValue
        End Get
        Set(ByVal value As Version)
            previousVersionValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "previousVersion", previousVersionValue.ToString)
        End Set
    End Property
    Private EmajlValue As String
    Public Property Emajl() As String
        Get
            EmajlValue = INIAccess.INIRead(StrechaConfig, "Settings", "Emajl", "")
            Return EmajlValue
        End Get
        Set(ByVal value As String)
            EmajlValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "Emajl", EmajlValue)
        End Set
    End Property
    Private VersionValue As Version
    Public Property Version() As Version
        Get
            ' This property is read and written the same way as PreviousVersion, under its own
            ' key, so the two values are stored independently.
            VersionValue = New Version(INIAccess.INIRead(StrechaConfig, "Settings", "Version", "0.0.0.0"))
            Return VersionValue
        End Get
        Set(ByVal value As Version)
            VersionValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "Version", VersionValue.ToString)
        End Set
    End Property
#End Region
#Region "S21 and 22"
    ''' <summary>
    ''' Although the code groups these properties in a separate region, they are still stored in the
    ''' Settings section of the file.
    ''' </summary>
    Private zpusobUkladaniValue As Integer
    Public Property zpusobUkladani() As Integer
        Get
            ' VB converts the text to Integer, so the fallback 1 yields the number 1. Non-numeric
            ' text raises InvalidCastException, and text with a fraction is rounded by the
            ' conversion.
            zpusobUkladaniValue = INIAccess.INIRead(StrechaConfig, "Settings", "zpusobUkladani", "1")
            Return zpusobUkladaniValue
        End Get
        Set(ByVal value As Integer)
            zpusobUkladaniValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "zpusobUkladani", zpusobUkladaniValue)
        End Set
    End Property
    Private zobrazeniValue As Integer
    Public Property zobrazeni() As Integer
        Get
            zobrazeniValue = INIAccess.INIRead(StrechaConfig, "Settings", "zobrazeni", "0")
            Return zobrazeniValue
        End Get
        Set(ByVal value As Integer)
            zobrazeniValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "zobrazeni", zobrazeniValue)
        End Set
    End Property
    Private pocetIzocarValue As Integer
    Public Property pocetIzocar() As Integer
        Get
            ' A missing key gives 10 here, making this the only Integer property whose fallback is
            ' neither 0 nor 1.
            pocetIzocarValue = INIAccess.INIRead(StrechaConfig, "Settings", "pocetIzocar", "10")
            Return pocetIzocarValue
        End Get
        Set(ByVal value As Integer)
            pocetIzocarValue = value
            INIAccess.INIWrite(StrechaConfig, "Settings", "pocetIzocar", pocetIzocarValue)
        End Set
    End Property
    Private ukladatValue As Integer
    Public Property ukladat() As Integer
        Get
            ' Like zobrazeni, this property falls back to 0, so a missing key reads as 0 for both.
            ukladatValue = INIAccess.INIRead(StrechaConfig, "Settings", "ukladat", "0")
            Return ukladatValue
        End Get
        Set(ByVal value As Integer)
            ukladatValue = value
            ' As in every Integer setter here, the number is passed straight to INIWrite, and the
            ' next get converts the stored text back to an Integer.
            INIAccess.INIWrite(StrechaConfig, "Settings", "ukladat", ukladatValue)
        End Set
    End Property
#End Region
End Class
