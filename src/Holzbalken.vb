''' <summary>
''' Holzbalken - Klasse zur Definition der Baustoffwerte.
''' </summary>
Public Class Holzbalken

    ' Die relevanten Membervariablen!
    Private _Breite As Double
    ''' <summary>
    ''' Width and height of the rectangular section. When IsDippelbaum is set, they are passed
    ''' together with _Radius to BaSys.Statik.DippelBaum instead of going into the rectangle
    ''' formulas.
    ''' </summary>
    Private _Hoehe As Double
    Private _Radius As Double
    Private _IsDippelbaum As Boolean
    Private _Materialnorm As String
    Private _Festigkeitsklasse As String
    Private _Holzart As Enums.HolzTyp
    Private _Nkl As Integer
    Private _sig_bk As Double
    Private _sig_t0k As Double
    Private _sig_t90k As Double
    Private _sig_c0k As Double
    Private _sig_c90k As Double
    Private _sig_vk As Double
    Private _Emean_t0 As Double
    Private _E05 As Double
    Private _Emean_too As Double
    ''' <summary>
    ''' The constructor fills fifteen factors here for the chosen norm: Nutzungsklasse 1 to 3 times
    ''' five load durations. kmod(KLED) reads one of them.
    ''' </summary>
    Private _KmodMatrix As New KmodMatrix
    ''' <summary>
    ''' The initial 1.3 is overwritten in each constructor branch. The GammaM property returns this
    ''' field for every norm except NTC_2008, where it derives the value from Holzart instead.
    ''' </summary>
    Private _GammaM As Single = 1.3
    Private _Abbrandrate As Double = 0.8              ' Einheit [mm/min].
    Private _Feuerwiderstandsdauer As Integer = 30    ' Einheit [min].
    Private _E_d_fi As Double = 0.0
    ''' <summary>
    ''' Starts at 1.0 for every norm; the constructor never changes it, only the kcr setter does.
    ''' </summary>
    Private _kcr As Single = 1.0                      ' Schwindkoeffizient. 28.02.07
    ''' <summary>
    ''' The initial 350 is written again by each constructor branch.
    ''' </summary>
    Private _Rho As Single = 350.0                    ' Eigengewicht in kg/m3, notwendig für Schwingungsanalyse

    ''' <summary>
    ''' Every constructor branch sets these to 0.6 and 0.8. kdef_2 is the creep factor in E_Mean_too
    ''' for Nutzungsklasse 2, while Nutzungsklasse 1 there uses a fixed 1.6 rather than 1 + kdef_1.
    ''' </summary>
    Public kdef_1, kdef_2 As Single

    ''' <summary>
    ''' The norm argument only picks the starting material data. Geometry starts as a 160 x 220
    ''' rectangle with radius 80, and Holzart is set to SW after the Select. The design properties
    ''' later read the norm from MainForm.HbvTraeger, not from this argument.
    ''' </summary>
    Sub New(ByVal Norm As Enums.Bemessungsnormen)
        ' Voreinstellungen!
        _Breite = 160
        _Hoehe = 220
        _IsDippelbaum = False
        _Radius = 80
        ' Each branch writes the same set of fields, so a field added to one branch must be added
        ' to all three to keep the norms consistent.
        Select Case Norm
            Case Enums.Bemessungsnormen.EC5
                _Materialnorm = "Eurocode 5"
                _Festigkeitsklasse = "C24"
                _Nkl = 1
                _GammaM = 1.3
                _sig_bk = 24
                _sig_t0k = 14
                _sig_t90k = 0.4
                _sig_c0k = 21
                _sig_c90k = 2.5
                _sig_vk = 2.0
                _Emean_t0 = 11000
                _KmodMatrix.kmod_Nkl1_staendig = 0.6
                _KmodMatrix.kmod_Nkl1_lang = 0.7
                _KmodMatrix.kmod_Nkl1_mittel = 0.8
                _KmodMatrix.kmod_Nkl1_kurz = 0.9
                _KmodMatrix.kmod_Nkl1_sehrkurz = 1.1
                _KmodMatrix.kmod_Nkl2_staendig = 0.6
                _KmodMatrix.kmod_Nkl2_lang = 0.7
                _KmodMatrix.kmod_Nkl2_mittel = 0.8
                _KmodMatrix.kmod_Nkl2_kurz = 0.9
                _KmodMatrix.kmod_Nkl2_sehrkurz = 1.1
                _KmodMatrix.kmod_Nkl3_staendig = 0.5
                _KmodMatrix.kmod_Nkl3_lang = 0.55
                _KmodMatrix.kmod_Nkl3_mittel = 0.65
                _KmodMatrix.kmod_Nkl3_kurz = 0.7
                _KmodMatrix.kmod_Nkl3_sehrkurz = 0.9
                kdef_1 = 0.6
                kdef_2 = 0.8
                _Rho = 350.0 'f.Nadelholz
            Case Enums.Bemessungsnormen.SIA_265
                _Materialnorm = "SIA 265:2012"
                _Festigkeitsklasse = "C24"
                _Nkl = 1
                ' With GammaM at 1.0 and every Nutzungsklasse 1 factor at 1.0, SIA values pass
                ' through unchanged. The Sigma_*_d properties also return the characteristic value
                ' directly under SIA_265.
                _GammaM = 1.0
                _sig_bk = 14
                _sig_t0k = 8
                _sig_t90k = 0.1
                _sig_c0k = 12
                _sig_c90k = 1.8
                _sig_vk = 1.5
                _Emean_t0 = 11000
                _KmodMatrix.kmod_Nkl1_staendig = 1.0
                _KmodMatrix.kmod_Nkl1_lang = 1.0
                _KmodMatrix.kmod_Nkl1_mittel = 1.0
                _KmodMatrix.kmod_Nkl1_kurz = 1.0
                _KmodMatrix.kmod_Nkl1_sehrkurz = 1.0
                _KmodMatrix.kmod_Nkl2_staendig = 0.8
                _KmodMatrix.kmod_Nkl2_lang = 0.8
                _KmodMatrix.kmod_Nkl2_mittel = 0.8
                _KmodMatrix.kmod_Nkl2_kurz = 0.8
                _KmodMatrix.kmod_Nkl2_sehrkurz = 0.8
                _KmodMatrix.kmod_Nkl3_staendig = 0.6
                _KmodMatrix.kmod_Nkl3_lang = 0.6
                _KmodMatrix.kmod_Nkl3_mittel = 0.6
                _KmodMatrix.kmod_Nkl3_kurz = 0.6
                _KmodMatrix.kmod_Nkl3_sehrkurz = 0.6
                kdef_1 = 0.6
                kdef_2 = 0.8
                _Rho = 350.0                    'f.Nadelholz
            Case Enums.Bemessungsnormen.NTC_2008
                _Materialnorm = "NTC:2008"
                ' GammaM does not return this stored 1.5 under NTC_2008; the getter derives 1.5 or
                ' 1.45 from Holzart instead.
                _GammaM = 1.5
                _Festigkeitsklasse = "C24"
                _Nkl = 1
                _sig_bk = 24
                _sig_t0k = 14
                _sig_t90k = 0.4
                _sig_c0k = 21
                _sig_c90k = 2.5
                _sig_vk = 2.0
                _Emean_t0 = 11000
                _KmodMatrix.kmod_Nkl1_staendig = 0.6
                _KmodMatrix.kmod_Nkl1_lang = 0.7
                _KmodMatrix.kmod_Nkl1_mittel = 0.8
                _KmodMatrix.kmod_Nkl1_kurz = 0.9
                _KmodMatrix.kmod_Nkl1_sehrkurz = 1.0
                _KmodMatrix.kmod_Nkl2_staendig = 0.6
                _KmodMatrix.kmod_Nkl2_lang = 0.7
                _KmodMatrix.kmod_Nkl2_mittel = 0.8
                _KmodMatrix.kmod_Nkl2_kurz = 0.9
                _KmodMatrix.kmod_Nkl2_sehrkurz = 1.0
                _KmodMatrix.kmod_Nkl3_staendig = 0.5
                _KmodMatrix.kmod_Nkl3_lang = 0.55
                _KmodMatrix.kmod_Nkl3_mittel = 0.65
                _KmodMatrix.kmod_Nkl3_kurz = 0.7
                _KmodMatrix.kmod_Nkl3_sehrkurz = 0.9
                kdef_1 = 0.6
                kdef_2 = 0.8
                _Rho = 350.0                    'f.Nadelholz
        End Select
        ' Runs after the Select so every norm starts as SW. Under NTC_2008 this makes GammaM
        ' return 1.5 until Holzart is changed to GL.
        _Holzart = Enums.HolzTyp.SW
    End Sub

    ''' <summary>
    ''' Only a label. Changing it updates no strength or stiffness value; those must be set through
    ''' the Sigma_* and E_* properties.
    ''' </summary>
    Public Property Festigkeitsklasse() As String
        Get
            Return _Festigkeitsklasse
        End Get
        Set(ByVal value As String)
            _Festigkeitsklasse = value
        End Set
    End Property

    ''' <summary>
    ''' Sicherheitsbeiwert des Materials.
    ''' </summary>
    Public ReadOnly Property GammaM() As Single
        Get
            ' The norm comes from the global MainForm.HbvTraeger, so the result follows the
            ' currently selected girder norm even if this object was built for another one.
            ' Example under NTC_2008: GL gives 1.45, while SW or HW give 1.5. Under EC5 the stored
            ' 1.3 is returned.
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Enums.Bemessungsnormen.NTC_2008
                    Select Case Holzart
                        Case Enums.HolzTyp.GL
                            Return 1.45
                        Case Else
                            Return 1.5
                    End Select
                Case Else
                    Return _GammaM
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Label text only; it does not switch the norm used by GammaM or by the design strengths.
    ''' </summary>
    Public Property MaterialNorm() As String
        Get
            Return _Materialnorm
        End Get
        Set(ByVal value As String)
            _Materialnorm = value
        End Set
    End Property

    Public Property Holzart() As Enums.HolzTyp
        Get
            Return _Holzart
        End Get
        Set(ByVal Value As Enums.HolzTyp)
            _Holzart = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any integer, but kmod handles only 1 to 3 and E_Mean_too only 1 and 2.
    ''' Other values make those getters return 0.
    ''' </summary>
    Public Property Nutzungsklasse() As Integer
        Get
            Return _Nkl
        End Get
        Set(ByVal value As Integer)
            _Nkl = value
        End Set
    End Property

    ''' <summary>
    ''' kmod(KLED) reads from whatever matrix is held here, so assigning a new one replaces all
    ''' fifteen factors set by the constructor.
    ''' </summary>
    Public Property Kmod() As KmodMatrix
        Get
            Return _KmodMatrix
        End Get
        Set(ByVal Value As KmodMatrix)
            _KmodMatrix = Value
        End Set
    End Property

    'hier E-Mittelwert Kurzzeitbelastung
    Public Property E_Mean_t0() As Double
        Get
            Return _Emean_t0
        End Get
        Set(ByVal value As Double)
            _Emean_t0 = value
        End Set
    End Property

    Public Property E_05() As Double
        Get
            Return _E05
        End Get
        Set(ByVal value As Double)
            _E05 = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the long-term modulus by dividing the short-term mean by a creep divisor. For
    ''' Nutzungsklasse 3, or any value other than 1 and 2, no branch returns, so the getter gives 0.
    ''' </summary>
    Public ReadOnly Property E_Mean_too() As Double
        Get
            ' Example with E_Mean_t0 = 11000: Nkl 1 gives 11000 / 1.6 = 6875, and Nkl 2 gives
            ' 11000 / 1.8 = 6111.1.
            Select Case _Nkl
                Case 1
                    Return _Emean_t0 * 1 / 1.6
                Case 2
                    Return _Emean_t0 * 1 / (1 + kdef_2)
            End Select
        End Get
    End Property

    ''' <summary>Schwindkoeffizient.</summary>
    Public Property kcr() As Single
        Get
            Return _kcr
        End Get
        Set(ByVal Value As Single)
            _kcr = Value
        End Set
    End Property

    ''' <summary>
    ''' Rohdichte Holz in kg/m3 (f.Schwingungsanalyse)
    ''' </summary>
    Public Property Rho() As Single
        Get
            Return _Rho
        End Get
        Set(ByVal Value As Single)
            _Rho = Value
        End Set
    End Property

    Public Property Sigma_Bk() As Double
        Get
            Return _sig_bk
        End Get
        Set(ByVal Value As Double)
            _sig_bk = Value
        End Set
    End Property

    Public Property Sigma_t_0_k() As Double
        Get
            Return _sig_t0k
        End Get
        Set(ByVal Value As Double)
            _sig_t0k = Value
        End Set
    End Property

    Public Property Sigma_t_90_k() As Double
        Get
            Return _sig_t90k
        End Get
        Set(ByVal Value As Double)
            _sig_t90k = Value
        End Set
    End Property

    Public Property Sigma_c_0_k() As Double
        Get
            Return _sig_c0k
        End Get
        Set(ByVal Value As Double)
            _sig_c0k = Value
        End Set
    End Property

    Public Property Sigma_c_90_k() As Double
        Get
            Return _sig_c90k
        End Get
        Set(ByVal Value As Double)
            _sig_c90k = Value
        End Set
    End Property

    Public Property Sigma_v_k() As Double
        Get
            Return _sig_vk
        End Get
        Set(ByVal Value As Double)
            _sig_vk = Value
        End Set
    End Property

    ''' <summary>
    ''' Design bending strength; this is also the default indexer of the class. Under SIA_265 it
    ''' returns the characteristic value and ignores kmod and Gamma_M; otherwise it returns f_k *
    ''' kmod / Gamma_M. Example with EC5 defaults, kmod 0.8 and Gamma_M 1.3: 24 * 0.8 / 1.3 = 14.77.
    ''' The two factors can be taken from kmod(KLED) and GammaM.
    ''' </summary>
    Default Public ReadOnly Property Sigma_Bd(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Enums.Bemessungsnormen.SIA_265
                    Return _sig_bk
                Case Else
                    Return _sig_bk * kmod / Gamma_M
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Same rule as Sigma_Bd, for tension parallel to grain. EC5 defaults with kmod 0.9 and Gamma_M
    ''' 1.3 give 14 * 0.9 / 1.3 = 9.69.
    ''' </summary>
    Public ReadOnly Property Sigma_t_0_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Enums.Bemessungsnormen.SIA_265
                    Return _sig_t0k
                Case Else
                    Return _sig_t0k * kmod / Gamma_M
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Tension perpendicular to grain. The EC5 default 0.4 with kmod 0.6 and Gamma_M 1.3 gives
    ''' 0.18, while SIA_265 returns the stored 0.1 as is.
    ''' </summary>
    Public ReadOnly Property Sigma_t_90_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Enums.Bemessungsnormen.SIA_265
                    Return _sig_t90k
                Case Else
                    Return _sig_t90k * kmod / Gamma_M
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Compression parallel to grain. NTC_2008 defaults with kmod 0.8 and Gamma_M 1.5 give 21 * 0.8
    ''' / 1.5 = 11.2.
    ''' </summary>
    Public ReadOnly Property Sigma_c_0_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Enums.Bemessungsnormen.SIA_265
                    Return _sig_c0k
                Case Else
                    Return _sig_c0k * kmod / Gamma_M
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Compression perpendicular to grain. The EC5 default 2.5 with kmod 0.8 and Gamma_M 1.3 gives
    ''' 1.54.
    ''' </summary>
    Public ReadOnly Property Sigma_c_90_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Enums.Bemessungsnormen.SIA_265
                    Return _sig_c90k
                Case Else
                    Return _sig_c90k * kmod / Gamma_M
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Shear. Under SIA_265 the stored 1.5 comes back whatever factors are passed; under other
    ''' norms, for example, 2.0 * 0.9 / 1.5 = 1.2.
    ''' </summary>
    Public ReadOnly Property Sigma_v_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Enums.Bemessungsnormen.SIA_265
                    Return _sig_vk
                Case Else
                    Return _sig_vk * kmod / Gamma_M
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Selects the geometry used by the section properties below. True routes them through
    ''' DippelBaum with width, height and radius; false uses the plain rectangle.
    ''' </summary>
    Public Property IsDippelbaum() As Boolean
        Get
            Return _IsDippelbaum
        End Get
        Set(ByVal value As Boolean)
            _IsDippelbaum = value
        End Set
    End Property

    Public Property Balkenbreite() As Double
        Get
            Return _Breite
        End Get
        Set(ByVal value As Double)
            _Breite = value
        End Set
    End Property

    Public Property Balkenhoehe() As Double
        Get
            Return _Hoehe
        End Get
        Set(ByVal value As Double)
            _Hoehe = value
        End Set
    End Property

    ''' <summary>
    ''' Read only by the DippelBaum branches; rectangular sections ignore it.
    ''' </summary>
    Public Property RadiusDippelbaum() As Double
        Get
            Return _Radius
        End Get
        Set(ByVal value As Double)
            _Radius = value
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new DippelBaum from the current fields, so changes to width, height or
    ''' radius take effect immediately. Rectangle with defaults: 160 * 220 = 35200.
    ''' </summary>
    Public ReadOnly Property Balkenflaeche() As Double
        Get
            If (IsDippelbaum) Then
                Dim Baum As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return Baum.Flaeche_Gesamt
            Else
                Return _Breite * _Hoehe
            End If
        End Get
    End Property

    ''' <summary>
    ''' Section modulus at the top edge. For a rectangle it equals the bottom one, b * h² / 6 = 160
    ''' * 48400 / 6 = 1290666.7 with the defaults, while DippelBaum supplies separate top and bottom
    ''' values.
    ''' </summary>
    Public ReadOnly Property BalkenWiderstand_Wy_o() As Double
        Get
            If (IsDippelbaum) Then
                Dim Baum As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return Baum.WyO
            Else
                Return (_Breite * (_Hoehe ^ 2) / 6)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Bottom-edge counterpart of BalkenWiderstand_Wy_o, taking DippelBaum.WyU for that shape.
    ''' </summary>
    Public ReadOnly Property BalkenWiderstand_Wy_u() As Double
        Get
            If (IsDippelbaum) Then
                Dim Baum As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return Baum.WyU
            Else
                Return (_Breite * (_Hoehe ^ 2) / 6)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Second moment of area. The defaults give 160 * 220³ / 12 = 141973333.3.
    ''' </summary>
    Public ReadOnly Property BalkenTraegheit_Iy() As Double
        Get
            If (IsDippelbaum) Then
                Dim Baum As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return Baum.Iy
            Else
                Return _Breite * _Hoehe ^ 3 / 12     'Siehe: Holzkonstruktionen, Helmut Blass, Seite 364.
            End If
        End Get
    End Property

    ''' <summary>
    ''' Looks up the modification factor first by _Nkl, then by load duration. Example: EC5 with
    ''' Nutzungsklasse 3 and KLED.kurz gives 0.7. A Nutzungsklasse outside 1 to 3 matches no branch,
    ''' and the getter returns 0.
    ''' </summary>
    Public ReadOnly Property kmod(ByVal KLED As Enums.KLED) As Single
        Get
            Select Case _Nkl
                Case 1
                    Select Case KLED
                        Case Enums.KLED.staendig
                            Return _KmodMatrix.kmod_Nkl1_staendig
                        Case Enums.KLED.lang
                            Return _KmodMatrix.kmod_Nkl1_lang
                        Case Enums.KLED.mittel
                            Return _KmodMatrix.kmod_Nkl1_mittel
                        Case Enums.KLED.kurz
                            Return _KmodMatrix.kmod_Nkl1_kurz
                        Case Enums.KLED.sehr_kurz
                            Return _KmodMatrix.kmod_Nkl1_sehrkurz
                    End Select
                Case 2
                    Select Case KLED
                        Case Enums.KLED.staendig
                            Return _KmodMatrix.kmod_Nkl2_staendig
                        Case Enums.KLED.lang
                            Return _KmodMatrix.kmod_Nkl2_lang
                        Case Enums.KLED.mittel
                            Return _KmodMatrix.kmod_Nkl2_mittel
                        Case Enums.KLED.kurz
                            Return _KmodMatrix.kmod_Nkl2_kurz
                        Case Enums.KLED.sehr_kurz
                            Return _KmodMatrix.kmod_Nkl2_sehrkurz
                    End Select
                Case 3
                    Select Case KLED
                        Case Enums.KLED.staendig
                            Return _KmodMatrix.kmod_Nkl3_staendig
                        Case Enums.KLED.lang
                            Return _KmodMatrix.kmod_Nkl3_lang
                        Case Enums.KLED.mittel
                            Return _KmodMatrix.kmod_Nkl3_mittel
                        Case Enums.KLED.kurz
                            Return _KmodMatrix.kmod_Nkl3_kurz
                        Case Enums.KLED.sehr_kurz
                            Return _KmodMatrix.kmod_Nkl3_sehrkurz
                    End Select
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Feuerwiderstandsdauer (30, 60 oder 90 [min]).
    ''' </summary>
    Public Property Feuerwiderstandsdauer() As Integer
        Get
            Return _Feuerwiderstandsdauer
        End Get
        Set(ByVal value As Integer)
            ' Stored as given; nothing here limits it to 30, 60 or 90. The default is 30.
            _Feuerwiderstandsdauer = value
        End Set
    End Property


    ''' <summary>
    ''' E_d_fit wird nur aus Konsistenzgründen eingefügt.
    ''' </summary>
    Public Property E_d_fi() As Double
        Get
            Return _E_d_fi
        End Get
        Set(ByVal value As Double)
            _E_d_fi = value
        End Set
    End Property
End Class
