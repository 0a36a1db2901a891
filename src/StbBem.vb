''' <summary>
''' Designs a rectangular concrete section for bending with normal force by searching for the strain
''' state whose resisting moment matches MEd within Tol percent, then sizes the tension steel As1.
''' Callers set MEd and NEd and call Berechnen_EC2. That method drives Beiw_alfaR_ka, Ber_MRd and
''' Stahlspannung, which share their results through fields such as ksi, aR, ka, FFcd and sigsd.
''' </summary>
Public Class StbBem
    Public MEd, NEd As Double
    Private b, h, d As Double

    Private ec, ec2, ec2u, es, xsi, aR, ka As Double

    Private iBG As Integer 'Bruchgleichgewicht

    Dim _fck, fcd, FFcd, MRd, dMd, alfa, gammac, gammacs, fyk, fyd, sigsd, Emods As Double
    Dim gammas As Single 'TeilsicherheitsfaktorStahl

    Dim ksi, z As Double
    Dim Tol As Single

    Public As1, As2 As Double
    Private blnEC2, blnVerfest, blnQuerschnitt As Boolean 'QUerschnittsbreite zu gering
    Public Druckbewehrung_erforderlich As Boolean = False
    Public Sub New(ByVal Breite As Double, ByVal Hoehe As Double, ByVal Fck As Double, _
                   ByVal StatischeHoehe As Double)
        b = Breite
        h = Hoehe
        d = StatischeHoehe
        _fck = Fck
        gammac = 1.5
        gammacs = 1.0
        gammas = 1.15
        fyk = 500.0
        Emods = 200000.0
        Tol = 1.0
        blnVerfest = False
    End Sub
    Public Sub Berechnen_EC2()
        Dim es1, ec1 As Double
        Dim VZ As Double
        ' With NEd = 0 the ratio is infinite or NaN, and the comparison below is then false, so
        ' the second branch runs.
        VZ = MEd / NEd
        ' h/2 - (h - d) equals d - h/2, the distance from mid-depth to the tension steel.
        If VZ < h / 2 - (h - d) Then
            'Grundfall 1 - Zugfließen / Zugfestigkeit ausschöpfen

            'Grundfall 1 - Zugfestigkeit ausschöpfen
            es = 25
            Call Stahlspannung(es)
            ' FFcd holds whatever the last Ber_MRd call left, which is zero on a fresh instance.
            As1 = (NEd + FFcd) / sigsd
        Else
            'Grunfall 1&2 - Betondruck voll ausgenutzt

            blnQuerschnitt = False
            ec = -3.5
            es = 25
            alfa = 0.85
            fcd = alfa * _fck / gammac / gammacs
            Call Beiw_alfaR_ka(ec)
            ksi = (Math.Abs(ec)) / (Math.Abs(ec) + es)
            Call Ber_MRd()
            ' With ec fixed at -3.5, the steel strain grows in 0.01 steps, which lowers ksi from
            ' near 1, until MRd comes within Tol percent of MEd.
            If MRd < MEd Then
                ec = -3.5
                es1 = 0.0
                Do
                    es1 = es1 + 0.01
                    ksi = (Math.Abs(ec)) / (Math.Abs(ec) + es1)
                    Call Ber_MRd()
                Loop Until dMd / MRd * 100 < Tol Or es1 > 25.01

                es = es1
                If dMd / MRd * 100 > Tol Or es1 > 25.01 Then
                    blnQuerschnitt = True
                    Exit Sub
                End If
            Else
                es = 25
                ec1 = 0.0
                ' The steel strain stays at 25 and the concrete strain is stepped down from -0.01,
                ' recomputing aR and ka on each step.
                Do
                    ec1 = ec1 - 0.01
                    Call Beiw_alfaR_ka(ec1)
                    ksi = (Math.Abs(ec1)) / (Math.Abs(ec1) + es)

                    Call Ber_MRd()
                Loop Until dMd / MRd * 100 < Tol Or ec1 < -3.51
                ec = ec1
                If dMd / MRd * 100 > Tol Or ec1 < -3.51 Then
                    blnQuerschnitt = True
                    Exit Sub
                End If

            End If
            ' If ksi exceeds 0.45, the method only sets the flag and returns before As1 is
            ' computed.
            If ksi > 0.45 Then
                MsgBox(MainForm.Sprache.String_bezogene_Druckzonenhoehe & " " & _
                                Format(ksi, "0.00") & " > 0,45: " & _
                                MainForm.Sprache.String_Betonquerschnitt_zu_gering, MsgBoxStyle.OkOnly)
                Druckbewehrung_erforderlich = True
                Exit Sub
            End If
            Call Stahlspannung(es)
            'ENDE Vorgehen bei Erreichen der Spannungsstauchlinie
            As1 = (NEd + FFcd) / sigsd
        End If
    End Sub
    Public Sub Stahlspannung(ByVal eps As Double)

        If eps < 2.174 Then
            ' Elastic below 2.174 per mille, so eps 1 gives 200; above it the stress is fyk/gammas
            ' = 434.8.
            sigsd = Emods * eps / 1000
        Else

            If blnVerfest Then ' SLapproximation mit Verfestigung
                sigsd = (fyk + 1.0952422675895908 * (eps - 2.174)) / gammas
            Else
                sigsd = fyk / gammas
            End If
        End If
    End Sub
    Public Sub Beiw_alfaR_ka(ByVal ec As Double)
        Dim s As Double
        s = Math.Abs(ec)
        ' For -3.5 the next If also matches and overwrites these with 8.5/10.5 = 0.810 and 0.416.
        If ec = -3.5 Then
            aR = 0.81
            ka = 0.416
        End If
        If ec >= -3.5 And ec < -2 Then
            aR = (3 * s - 2) / 3 / s
            ka = (s * (3 * s - 4) + 2) / 2 / s / (3 * s - 2)
        End If

        If ec >= -2 And ec <= 0.0 Then
            aR = s / 2 - s * s / 12
            ka = (8 - s) / (24 - 4 * s)
        End If
    End Sub
    Public Function Voelligkeitsbeiwert(ByVal ec As Double) As Double
        ' Branches on the signed strain while the formulas use its magnitude, so any negative
        ' strain takes the first formula.
        If ec < 2 Then
            Return 1 / 12 * Math.Abs(ec) * (6 - Math.Abs(ec))
        Else
            Return (3 * Math.Abs(ec) - 2) / (3 * Math.Abs(ec))
        End If
    End Function
    Public Function Beiwert_Ka(ByVal ec As Double) As Double
        If ec < 2 Then
            Return (8 - Math.Abs(ec)) / (4 * (6 - Math.Abs(ec)))
        Else
            Return (Math.Abs(ec) * (3 * Math.Abs(ec) - 4) + 2) / (2 * Math.Abs(ec) * (3 * Math.Abs(ec) - 2))
        End If
    End Function

    Public Sub Ber_MRd()

        ' MRd is the concrete force times its lever arm plus NEd about the steel; the search loops
        ' use dMd as the gap to MEd.
        FFcd = aR * ksi * d * b * fcd
        z = d * (1.0 - ka * ksi)
        MRd = FFcd * z + NEd * (h / 2 - (h - d))
        dMd = Math.Abs(MEd - MRd)
    End Sub


End Class
