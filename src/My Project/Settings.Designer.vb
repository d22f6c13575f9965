Namespace My

    'Die Benutzereinstellungen des Programms (My.Settings).
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'Mono schreibt nur geänderte Werte richtig in die user.config: vor dem Speichern gilt jeder
        'gelesene Wert als geändert.
        Public Overrides Sub Save()
            For Each Wert As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                Wert.PropertyValue = Wert.PropertyValue
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2026")> _
        Public Property Jahr() As Integer
            Get
                Return CType(Me("Jahr"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Jahr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Land() As Integer
            Get
                Return CType(Me("Land"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Land") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagAdvent() As Boolean
            Get
                Return CType(Me("FeiertagAdvent"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagAdvent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagAllerheiligen() As Boolean
            Get
                Return CType(Me("FeiertagAllerheiligen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagAllerheiligen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagAschermittwoch() As Boolean
            Get
                Return CType(Me("FeiertagAschermittwoch"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagAschermittwoch") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagBußundBettag() As Boolean
            Get
                Return CType(Me("FeiertagBußundBettag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagBußundBettag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagChristiHimmelfahrt() As Boolean
            Get
                Return CType(Me("FeiertagChristiHimmelfahrt"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagChristiHimmelfahrt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagFaschingsdienstag() As Boolean
            Get
                Return CType(Me("FeiertagFaschingsdienstag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagFaschingsdienstag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagFronleichnam() As Boolean
            Get
                Return CType(Me("FeiertagFronleichnam"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagFronleichnam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagHeiligabend() As Boolean
            Get
                Return CType(Me("FeiertagHeiligabend"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagHeiligabend") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagHeiligeDreiKönige() As Boolean
            Get
                Return CType(Me("FeiertagHeiligeDreiKönige"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagHeiligeDreiKönige") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagKarfreitag() As Boolean
            Get
                Return CType(Me("FeiertagKarfreitag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagKarfreitag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagMaifeiertag() As Boolean
            Get
                Return CType(Me("FeiertagMaifeiertag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagMaifeiertag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagMariaHimmelfahrt() As Boolean
            Get
                Return CType(Me("FeiertagMariaHimmelfahrt"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagMariaHimmelfahrt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagMuttertag() As Boolean
            Get
                Return CType(Me("FeiertagMuttertag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagMuttertag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagNationalfeiertag() As Boolean
            Get
                Return CType(Me("FeiertagNationalfeiertag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagNationalfeiertag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagNeujahr() As Boolean
            Get
                Return CType(Me("FeiertagNeujahr"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagNeujahr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagOstermontag() As Boolean
            Get
                Return CType(Me("FeiertagOstermontag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagOstermontag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagOstersonntag() As Boolean
            Get
                Return CType(Me("FeiertagOstersonntag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagOstersonntag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagPfingstmontag() As Boolean
            Get
                Return CType(Me("FeiertagPfingstmontag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagPfingstmontag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagPfingstsonntag() As Boolean
            Get
                Return CType(Me("FeiertagPfingstsonntag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagPfingstsonntag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagReformationstag() As Boolean
            Get
                Return CType(Me("FeiertagReformationstag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagReformationstag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagRosenmontag() As Boolean
            Get
                Return CType(Me("FeiertagRosenmontag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagRosenmontag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagSilvester() As Boolean
            Get
                Return CType(Me("FeiertagSilvester"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagSilvester") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagTagDerDeutschenEinheit() As Boolean
            Get
                Return CType(Me("FeiertagTagDerDeutschenEinheit"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagTagDerDeutschenEinheit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagValentinstag() As Boolean
            Get
                Return CType(Me("FeiertagValentinstag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagValentinstag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagWeihnachtsfeiertag1() As Boolean
            Get
                Return CType(Me("FeiertagWeihnachtsfeiertag1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagWeihnachtsfeiertag1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FeiertagWeihnachtsfeiertag2() As Boolean
            Get
                Return CType(Me("FeiertagWeihnachtsfeiertag2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagWeihnachtsfeiertag2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FeiertagWeißerSonntag() As Boolean
            Get
                Return CType(Me("FeiertagWeißerSonntag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FeiertagWeißerSonntag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9pt")> _
        Public Property FontTermin() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontTermin"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("FontTermin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100, 100")> _
        Public Property TerminFensterLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("TerminFensterLocation"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("TerminFensterLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("300, 200")> _
        Public Property TerminFensterSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("TerminFensterSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("TerminFensterSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0.9")> _
        Public Property TransparenzTermin() As Double
            Get
                Return CType(Me("TransparenzTermin"), Double)
            End Get
            Set(ByVal value As Double)
                Me("TransparenzTermin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")> _
        Public Property Anzeigedauer() As Integer
            Get
                Return CType(Me("Anzeigedauer"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Anzeigedauer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("7")> _
        Public Property Terminvorlauf() As Integer
            Get
                Return CType(Me("Terminvorlauf"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Terminvorlauf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Terminnachlauf() As Integer
            Get
                Return CType(Me("Terminnachlauf"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Terminnachlauf") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TerminFensterWiederholung() As Integer
            Get
                Return CType(Me("TerminFensterWiederholung"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TerminFensterWiederholung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("15")> _
        Public Property TerminErinnerungVorzeit() As Integer
            Get
                Return CType(Me("TerminErinnerungVorzeit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TerminErinnerungVorzeit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property TerminfensterSofortSchließen() As Boolean
            Get
                Return CType(Me("TerminfensterSofortSchließen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TerminfensterSofortSchließen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property TerminAnzeige() As Boolean
            Get
                Return CType(Me("TerminAnzeige"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TerminAnzeige") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ProgrammNichtBeenden() As Boolean
            Get
                Return CType(Me("ProgrammNichtBeenden"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ProgrammNichtBeenden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property SoundAbspielen() As Boolean
            Get
                Return CType(Me("SoundAbspielen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SoundAbspielen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Sounddatei() As String
            Get
                Return CType(Me("Sounddatei"), String)
            End Get
            Set(ByVal value As String)
                Me("Sounddatei") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Filename() As String
            Get
                Return CType(Me("Filename"), String)
            End Get
            Set(ByVal value As String)
                Me("Filename") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FileAktuell() As String
            Get
                Return CType(Me("FileAktuell"), String)
            End Get
            Set(ByVal value As String)
                Me("FileAktuell") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("LightSkyBlue")> _
        Public Property FarbeTermin() As Global.System.Drawing.Color
            Get
                Return CType(Me("FarbeTermin"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("FarbeTermin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("LightPink")> _
        Public Property FarbeGeburtstag() As Global.System.Drawing.Color
            Get
                Return CType(Me("FarbeGeburtstag"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("FarbeGeburtstag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Khaki")> _
        Public Property FarbeHochzeit() As Global.System.Drawing.Color
            Get
                Return CType(Me("FarbeHochzeit"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("FarbeHochzeit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("PaleGreen")> _
        Public Property FarbeNamenstag() As Global.System.Drawing.Color
            Get
                Return CType(Me("FarbeNamenstag"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("FarbeNamenstag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Thistle")> _
        Public Property FarbeAufgabe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FarbeAufgabe"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("FarbeAufgabe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Aquamarine")> _
        Public Property FarbeMehrfach() As Global.System.Drawing.Color
            Get
                Return CType(Me("FarbeMehrfach"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("FarbeMehrfach") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DruckenKalender() As Boolean
            Get
                Return CType(Me("DruckenKalender"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DruckenKalender") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property DruckenAnzahlMonate() As Integer
            Get
                Return CType(Me("DruckenAnzahlMonate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DruckenAnzahlMonate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("7")> _
        Public Property DruckenAnzahlTage() As Integer
            Get
                Return CType(Me("DruckenAnzahlTage"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DruckenAnzahlTage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property DruckAusgleichX() As Decimal
            Get
                Return CType(Me("DruckAusgleichX"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("DruckAusgleichX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property DruckAusgleichY() As Decimal
            Get
                Return CType(Me("DruckAusgleichY"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("DruckAusgleichY") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.SF_Geburtstagstermine.My.MySettings
            Get
                Return Global.SF_Geburtstagstermine.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
