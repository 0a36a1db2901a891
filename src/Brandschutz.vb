''' <summary>
''' Derives the fire-case values of an HbvTraeger's timber beam once, in the constructor, and
''' exposes them through read-only properties. The constructor picks one of two routines by
''' Bemessungsnorm. Both compute a charring depth from a rate per timber type and the fire duration
''' tf, and reduce the residual section to modification factors. They also derive two connector
''' factors from the connector edge distance, then turn the beam's characteristic values into
''' fire-case strengths and stiffness. The results are a snapshot, and both routines write tf back
''' to the beam as Feuerwiderstandsdauer.
''' </summary>
Public Class Brandschutz
  Private Hbv As HbvTraeger
  Private LK_BS As Hbv.LastkombinationenTragfaehigkeit
  Private tf As Integer

  Private _Abbrandrate As Double
  Private _Abbrandtiefe As Double
  Private ur As Double
  Private Ar As Double

  Private k_fi As Double
  Private fd_fi As Double
  Private Gd_fi As Double
  Private kmod_fi_m As Double
  Private kmod_fi_t As Double
  Private kmod_fi_c As Double

  Private a As Double

  Private fd_m_d_fi As Double
  Private fd_c_0_d_fi As Double
  Private fd_c_90_d_fi As Double
  Private fd_t_0_d_fi As Double
  Private fd_t_90_d_fi As Double
  Private fd_v_d_fi As Double
  Private Ed_fi As Double

  Private _VerbinderreihenBrand As Integer
  Private _VerbinderreihenAusfall As Integer
  Private _kmod_fi_vb_Tragfaehigkeit As Double
  Private _kmod_fi_vb_Verschiebungsmodul As Double


  ''' <summary>
  ''' Every property value is fixed here; any Bemessungsnorm other than SIA_265 falls through to the
  ''' EC routine.
  ''' </summary>
  Public Sub New(ByRef HolzBetonVerbundTraeger As HbvTraeger)
    Hbv = HolzBetonVerbundTraeger

    tf = HolzBetonVerbundTraeger.Feuerwiderstand
    With Hbv
      Select Case .Bemessungsnorm
        Case Enums.Bemessungsnormen.SIA_265
          BS_Nachweis_SIA()
        Case Else
          BS_Nachweis_EC()
      End Select
    End With
  End Sub


  'Berechnungen nach 3.2.3.2 in EC 5-1-2.
  Private Sub BS_Nachweis_EC()
    With Hbv

      Select Case .Holzbalken.Holzart
        Case Enums.HolzTyp.SW
          _Abbrandrate = 0.8
          k_fi = 1.25
        Case Enums.HolzTyp.GL
          _Abbrandrate = 0.7
          k_fi = 1.15
        Case Enums.HolzTyp.HW
          _Abbrandrate = 0.55
          k_fi = 1.1
        ' Timber types not listed take the SW values.
        Case Else
          _Abbrandrate = 0.8
          k_fi = 1.25
      End Select
      .Holzbalken.Feuerwiderstandsdauer = tf
      ' Example: GL with tf = 30 gives 0.7 * 30 = 21 of charring on each exposed face.
      _Abbrandtiefe = _Abbrandrate * tf
      ' Heated perimeter of the residual section: two reduced sides plus the bottom, narrowed on
      ' both edges, with the top left out, divided by 1000. With Balkenhoehe 200, Balkenbreite 120
      ' and depth 21: (179 * 2 + 78) / 1000 = 0.436.
      ur = ((.Holzbalken.Balkenhoehe - _Abbrandtiefe) * 2 + .Holzbalken.Balkenbreite - 2 * _Abbrandtiefe) / 1000
      ' Residual area divided by 1000000; in the same example 179 * 78 / 1000000 = 0.013962.
      Ar = (.Holzbalken.Balkenhoehe - _Abbrandtiefe) * (.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe) / 1000000

      ' A burned-through section gives zero factors and keeps ur / Ar from being used. The two
      ' dimension checks catch the case where both dimensions are negative and Ar is still
      ' positive.
      If Ar <= 0 Or .Holzbalken.Balkenhoehe - _Abbrandtiefe <= 0 Or .Holzbalken.Balkenbreite - 2 * _Abbrandtiefe <= 0 Then
        kmod_fi_m = 0
        kmod_fi_c = 0
        kmod_fi_t = 0
      Else
        ' Example continued: ur / Ar ≈ 31.2, so kmod_fi_m ≈ 1 - 0.156 = 0.844. Math.Max stops thin
        ' sections at 0.
        kmod_fi_m = Math.Max(1 - 0.005 * ur / Ar, 0)
        kmod_fi_c = Math.Max(1 - 0.008 * ur / Ar, 0)
        kmod_fi_t = Math.Max(1 - 0.0030303030303030303 * ur / Ar, 0)
      End If

      'Verbinderfaktor
      a = .Schubfuge.VerbinderRandabstandBrandschutz
      ' Piecewise linear in a: 0 up to 0.6 * tf, 0.44 at 0.8 * tf + 5 and exactly 1 at tf + 28, so
      ' neighbouring branches meet without a jump. Example tf = 30, a = 25: (11 - 7.92) / 11 =
      ' 0.28.
      If a <= 0.6 * tf Then
        _kmod_fi_vb_Tragfaehigkeit = 0
      ElseIf a > 0.6 * tf And a <= 0.8 * tf + 5 Then
        _kmod_fi_vb_Tragfaehigkeit = (0.44 * a - 0.264 * tf) / (0.2 * tf + 5)
      ElseIf a > 0.8 * tf And a <= tf + 28 Then
        _kmod_fi_vb_Tragfaehigkeit = (0.56 * a - 0.36 * tf + 7.32) / (0.2 * tf + 23)
      Else
        _kmod_fi_vb_Tragfaehigkeit = 1
      End If
      ' Same shape for the slip modulus: 0 up to 0.6 * tf, 0.2 at 0.8 * tf + 3 and 1 from tf + 24.
      ' Example tf = 30, a = 25: (5 - 3.6) / 9 ≈ 0.156.
      If a <= 0.6 * tf Then
        _kmod_fi_vb_Verschiebungsmodul = 0
      ElseIf a > 0.6 * tf And a <= 0.8 * tf + 3 Then
        _kmod_fi_vb_Verschiebungsmodul = (0.2 * a - 0.12 * tf) / (0.2 * tf + 3)
      ElseIf a > 0.8 * tf + 3 And a <= tf + 24 Then
        _kmod_fi_vb_Verschiebungsmodul = (0.8 * a - 0.6 * tf + 1.8) / (0.2 * tf + 21)
      Else
        _kmod_fi_vb_Verschiebungsmodul = 1
      End If

      ' Each value is its characteristic value times k_fi times the factor for its stress type.
      ' Shear uses the compression factor and the modulus uses the tension factor.
      fd_m_d_fi = kmod_fi_m * k_fi * .Holzbalken.Sigma_Bk
      fd_c_0_d_fi = kmod_fi_c * k_fi * .Holzbalken.Sigma_c_0_k
      fd_c_90_d_fi = kmod_fi_c * k_fi * .Holzbalken.Sigma_c_90_k
      fd_t_0_d_fi = kmod_fi_t * k_fi * .Holzbalken.Sigma_t_0_k
      fd_t_90_d_fi = kmod_fi_t * k_fi * .Holzbalken.Sigma_t_90_k
      fd_v_d_fi = kmod_fi_c * k_fi * .Holzbalken.Sigma_v_k
      Ed_fi = kmod_fi_t * k_fi * .Holzbalken.E_05
    End With
  End Sub

  'Berechnungen noch nicht überprüft 14.9.07
  Private Sub BS_Nachweis_SIA()
    ' Same charring, section and connector steps as BS_Nachweis_EC apart from the HW rate; the
    ' section factors computed here do not enter the strengths below.
    With Hbv
      Select Case .Holzbalken.Holzart
        Case Enums.HolzTyp.SW
          _Abbrandrate = 0.8
        Case Enums.HolzTyp.GL
          _Abbrandrate = 0.7
        Case Enums.HolzTyp.HW
          _Abbrandrate = 0.5
        Case Else
          _Abbrandrate = 0.8
      End Select
      .Holzbalken.Feuerwiderstandsdauer = tf


      _Abbrandtiefe = _Abbrandrate * tf
      ur = ((.Holzbalken.Balkenhoehe - _Abbrandtiefe) * 2 + .Holzbalken.Balkenbreite - 2 * _Abbrandtiefe) / 1000
      Ar = (.Holzbalken.Balkenhoehe - _Abbrandtiefe) * (.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe) / 1000000

      If Ar <= 0 Or .Holzbalken.Balkenhoehe - _Abbrandtiefe <= 0 Or .Holzbalken.Balkenbreite - 2 * _Abbrandtiefe <= 0 Then
        kmod_fi_m = 0
        kmod_fi_c = 0
        kmod_fi_t = 0
      Else
        kmod_fi_m = Math.Max(1 - 0.005 * ur / Ar, 0)
        kmod_fi_c = Math.Max(1 - 0.008 * ur / Ar, 0)
        kmod_fi_t = Math.Max(1 - 0.0030303030303030303 * ur / Ar, 0)
      End If

      'Verbinderfaktor
      a = .Schubfuge.VerbinderRandabstandBrandschutz
      If a <= 0.6 * tf Then
        _kmod_fi_vb_Tragfaehigkeit = 0
      ElseIf a > 0.6 * tf And a <= 0.8 * tf + 5 Then
        _kmod_fi_vb_Tragfaehigkeit = (0.44 * a - 0.264 * tf) / (0.2 * tf + 5)
      ElseIf a > 0.8 * tf And a <= tf + 28 Then
        _kmod_fi_vb_Tragfaehigkeit = (0.56 * a - 0.36 * tf + 7.32) / (0.2 * tf + 23)
      Else
        _kmod_fi_vb_Tragfaehigkeit = 1
      End If
      If a <= 0.6 * tf Then
        _kmod_fi_vb_Verschiebungsmodul = 0
      ElseIf a > 0.6 * tf And a <= 0.8 * tf + 3 Then
        _kmod_fi_vb_Verschiebungsmodul = (0.2 * a - 0.12 * tf) / (0.2 * tf + 3)
      ElseIf a > 0.8 * tf + 3 And a <= tf + 24 Then
        _kmod_fi_vb_Verschiebungsmodul = (0.8 * a - 0.6 * tf + 1.8) / (0.2 * tf + 21)
      Else
        _kmod_fi_vb_Verschiebungsmodul = 1
      End If

      ' Strengths and modulus are the characteristic values times a flat 1.8, independent of the
      ' residual section; the modulus starts from E_Mean_t0 instead of E_05.
      fd_m_d_fi = 1.8 * .Holzbalken.Sigma_Bk
      fd_c_0_d_fi = 1.8 * .Holzbalken.Sigma_c_0_k
      fd_c_90_d_fi = 1.8 * .Holzbalken.Sigma_c_90_k
      fd_t_0_d_fi = 1.8 * .Holzbalken.Sigma_t_0_k
      fd_t_90_d_fi = 1.8 * .Holzbalken.Sigma_t_90_k
      fd_v_d_fi = 1.8 * .Holzbalken.Sigma_v_k
      Ed_fi = 1.8 * .Holzbalken.E_Mean_t0
    End With
  End Sub

  Public ReadOnly Property Abbrandrate() As Double
    Get
      Return _Abbrandrate
    End Get
  End Property

  Public ReadOnly Property BiegefestigkeitBrand() As Double
    Get
      Return fd_m_d_fi
    End Get
  End Property

  Public ReadOnly Property Druckfestigkeit_0_Brand() As Double
    Get
      Return fd_c_0_d_fi
    End Get
  End Property

  Public ReadOnly Property Druckfestigkeit_90_Brand() As Double
    Get
      Return fd_c_90_d_fi
    End Get
  End Property

  Public ReadOnly Property Zugfestigkeit_0_Brand() As Double
    Get
      Return fd_t_0_d_fi
    End Get
  End Property

  Public ReadOnly Property Zugfestigkeit_90_Brand() As Double
    Get
      Return fd_t_90_d_fi
    End Get
  End Property

  Public ReadOnly Property SchubfestigkeitBrand() As Double
    Get
      Return fd_v_d_fi
    End Get
  End Property

  Public ReadOnly Property EmodulBrand() As Double
    Get
      Return Ed_fi
    End Get
  End Property

  Public ReadOnly Property Abbrandtiefe() As Double
    Get
      Return _Abbrandtiefe
    End Get
  End Property

  Public ReadOnly Property kmod_fi_Verbinder_Tragfaehigkeit() As Double
    Get
      Return _kmod_fi_vb_Tragfaehigkeit
    End Get
  End Property

  Public ReadOnly Property kmod_fi_Verbinder_Verschieblichkeit() As Double
    Get
      Return _kmod_fi_vb_Verschiebungsmodul
    End Get
  End Property
End Class
