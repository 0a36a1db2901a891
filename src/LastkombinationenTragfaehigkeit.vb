' Builds factored load combinations for an HbvTraeger and picks the governing ones. The
' constructor chooses one of three superposition routines from UeberlagerungsNorm, falling back to
' the DIN/EC routine for any other value. Each routine splits the girder's Lastfaelle into
' KLED.staendig and all others, creates combinations through SuperPosition, which adds factored
' characteristic internal forces at 201 positions for both the t0 and too states, appends them to
' _lastkombinationen and finally runs the four SetMaxKombi methods. The properties only read
' stored results; LastkombinationBrand also depends on a governing shear combination having been
' found.
Imports BradaVan.Hbv.Enums

Public Class LastkombinationenTragfaehigkeit

    ''' <summary>
    ''' Filled only by the routine the constructor calls; Lastkombinationen hands out this same list
    ''' object, so changes by callers do not reach the governing fields until a SetMaxKombi method
    ''' runs again.
    ''' </summary>
    Private _lastkombinationen As List(Of Lastkombination) = New List(Of Lastkombination)
    Private _hbv As HbvTraeger

    ''' <summary>
    ''' These stay Nothing when no load cases exist, because each SetMaxKombi method exits early on
    ''' an empty list.
    ''' </summary>
    Private _maxkombiHolz_Moment As Lastkombination
    Private _maxkombiHolz_Querkraft As Lastkombination
    Private _maxkombiHolz_Schubfluss As Lastkombination
    Private _maxkombiBeton As Lastkombination

    Sub New(ByRef HolzBetonVerbundtraeger As HbvTraeger)
        _hbv = HolzBetonVerbundtraeger
        _lastkombinationen.Clear()

        Select Case _hbv.UeberlagerungsNorm
            Case Enums.Ueberlagerungsnorm.DIN1055_100
                Ueberlagerung_DIN_EC()
            Case Enums.Ueberlagerungsnorm.NTC
                Ueberlagerung_NTC()
            Case Enums.Ueberlagerungsnorm.SIA260
                Ueberlagerung_SIA260()
            Case Else
                Ueberlagerung_DIN_EC()
        End Select

    End Sub

    Public ReadOnly Property Lastkombinationen As List(Of Lastkombination)
        Get
            Return _lastkombinationen
        End Get
    End Property

    Public ReadOnly Property MassgebendeKombinationHolz_Moment As Lastkombination
        Get
            Return _maxkombiHolz_Moment
        End Get
    End Property

    Public ReadOnly Property MassgebendeKombinationHolz_Querkraft As Lastkombination
        Get
            Return _maxkombiHolz_Querkraft
        End Get
    End Property

    Public ReadOnly Property MassgebendeKombinationHolz_Schubfluss As Lastkombination
        Get
            Return _maxkombiHolz_Schubfluss
        End Get
    End Property

    Public ReadOnly Property MassgebendeKombinationBeton As Lastkombination
        Get
            Return _maxkombiBeton
        End Get
    End Property

    ''' <summary>
    ''' Creates a new combination on every read from the t0 forces of the governing shear
    ''' combination scaled by kf11 at positions 0 to 200; with no load cases _maxkombiHolz_Querkraft
    ''' is Nothing and this getter throws NullReferenceException.
    ''' </summary>
    Public ReadOnly Property LastkombinationBrand As Lastkombination
        Get
            Dim BrandKombination As Lastkombination
            BrandKombination = New Lastkombination("Brand", 1, 1.0)

            ' Every Bemessungsnorm branch yields 0.65, so the factor does not depend on the
            ' standard.
            Dim kf11 As Single = 0.65
            Select Case _hbv.Bemessungsnorm
                Case BemessungsNormen.DIN1052_2004
                    kf11 = 0.65
                Case BemessungsNormen.EC5
                    kf11 = 0.65
                Case Else
                    kf11 = 0.65
            End Select


            For i As Integer = 0 To 200



                BrandKombination.Schnittgroessen_t0(i) = kf11 * _maxkombiHolz_Querkraft.Schnittgroessen_t0(i)
            Next

            Return BrandKombination
        End Get
    End Property

    ''' <summary>
    ''' Picks the combination with the largest |Moment_Holz / Kmod| over all positions and both time
    ''' states. Dividing by Kmod weighs demand against each combination's modification factor: 100
    ''' with Kmod 0.6 gives 166.7 and beats 140 with Kmod 0.9, which gives 155.6. The strict
    ''' comparison keeps the earlier combination on ties, and if every value is 0 the first
    ''' combination is kept.
    ''' </summary>
    Public Sub SetMaxKombiHolz_Moment()
        Dim maxwert As Double = 0.0
        Dim Maxkombi As Lastkombination
        ' Index 0 on an empty list throws ArgumentOutOfRangeException; the catch turns that into
        ' an early exit that leaves the field unchanged.
        Try
            Maxkombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try

        Dim kmod As Double = _lastkombinationen(0).Kmod


        For Each Lk As Lastkombination In _lastkombinationen
            For pos As Integer = 0 To 200

                If Math.Abs(Lk.Schnittgroessen_t0(pos).Moment_Holz / Lk.Kmod) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_t0(pos).Moment_Holz / Lk.Kmod)
                    Maxkombi = Lk
                End If

                If Math.Abs(Lk.Schnittgroessen_too(pos).Moment_Holz / Lk.Kmod) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_too(pos).Moment_Holz / Lk.Kmod)
                    Maxkombi = Lk
                End If

            Next
        Next

        _maxkombiHolz_Moment = Maxkombi
    End Sub
    ''' <summary>
    ''' Same search as SetMaxKombiHolz_Moment using Querkraft_Holz / Kmod; its result also feeds
    ''' LastkombinationBrand.
    ''' </summary>
    Public Sub SetMaxKombiHolz_Querkraft()
        Dim maxwert As Double = 0.0
        Dim Maxkombi As Lastkombination
        Try
            Maxkombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try
        Dim kmod As Double = _lastkombinationen(0).Kmod

        For Each Lk As Lastkombination In _lastkombinationen
            For pos As Integer = 0 To 200

                If Math.Abs(Lk.Schnittgroessen_t0(pos).Querkraft_Holz / Lk.Kmod) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_t0(pos).Querkraft_Holz / Lk.Kmod)
                    Maxkombi = Lk
                End If

                If Math.Abs(Lk.Schnittgroessen_too(pos).Querkraft_Holz / Lk.Kmod) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_too(pos).Querkraft_Holz / Lk.Kmod)
                    Maxkombi = Lk
                End If

            Next
        Next

        _maxkombiHolz_Querkraft = Maxkombi
    End Sub
    ''' <summary>
    ''' Same search as SetMaxKombiHolz_Moment using Schubfluss / Kmod.
    ''' </summary>
    Public Sub SetMaxKombiHolz_Schubfluss()
        Dim maxwert As Double = 0.0
        Dim Maxkombi As Lastkombination
        Try
            Maxkombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try
        Dim kmod As Double = _lastkombinationen(0).Kmod

        For Each Lk As Lastkombination In _lastkombinationen
            For pos As Integer = 0 To 200

                If Math.Abs(Lk.Schnittgroessen_t0(pos).Schubfluss / Lk.Kmod) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_t0(pos).Schubfluss / Lk.Kmod)
                    Maxkombi = Lk
                End If

                If Math.Abs(Lk.Schnittgroessen_too(pos).Schubfluss / Lk.Kmod) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_too(pos).Schubfluss / Lk.Kmod)
                    Maxkombi = Lk
                End If

            Next
        Next

        _maxkombiHolz_Schubfluss = Maxkombi
    End Sub

    ''' <summary>
    ''' Same search on the raw |Moment_Beton| without dividing by Kmod, so the modification factor
    ''' plays no part in choosing the concrete combination.
    ''' </summary>
    Public Sub SetMaxKombiBeton()
        Dim maxwert As Double = 0.0
        Dim Maxkombi As Lastkombination
        Try
            Maxkombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try
        For Each Lk As Lastkombination In _lastkombinationen
            For pos As Integer = 0 To 200

                If Math.Abs(Lk.Schnittgroessen_t0(pos).Moment_Beton) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_t0(pos).Moment_Beton)
                    Maxkombi = Lk
                End If

                If Math.Abs(Lk.Schnittgroessen_too(pos).Moment_Beton) > maxwert Then
                    maxwert = Math.Abs(Lk.Schnittgroessen_too(pos).Moment_Beton)
                    Maxkombi = Lk
                End If

            Next
        Next

        _maxkombiBeton = Maxkombi
    End Sub

    ''' <summary>
    ''' Partial factors 1.35 for permanent and 1.5 for variable cases. With p permanent and v
    ''' variable cases it adds one permanent-only combination when p &gt; 0, then v combinations
    ''' with a single variable case and v with each variable case leading in turn; e.g. p = 2, v = 3
    ''' gives 7 combinations numbered 1 to 7. Without permanent cases KombiName stays empty,
    ''' numbering starts at 2 and every name begins with " + ".
    ''' </summary>
    Private Sub Ueberlagerung_DIN_EC()

        'Initialisierung

        Dim StLastfaelle As List(Of Lastfall) = New List(Of Lastfall)
        Dim VeLastfaelle As List(Of Lastfall) = New List(Of Lastfall)


        Dim kmod As Single = 0.0
        Dim KombiName As String = ""
        Dim KlEin As String = ""
        Dim Kombi As Integer = 0
        StLastfaelle.Clear()
        VeLastfaelle.Clear()

        'Sortierung in ständige und vorrübergehende Last:
        For Each Lastfall As Lastfall In _hbv.Lastfaelle
            ' Every KLED other than staendig goes to the variable list.
            If Lastfall.KLED = KLED.staendig Then
                StLastfaelle.Add(Lastfall)
            Else
                VeLastfaelle.Add(Lastfall)
            End If
        Next

        Dim Lastkombi As Lastkombination


        Kombi = 1


        If StLastfaelle.Count > 0 Then
            ' Display name such as 1.35*(LF1+LF2); the & operator converts the number with the
            ' current culture, so the decimal separator may be a comma.
            KombiName = 1.35 & "*(LF" & StLastfaelle(0).LastfallNummer.ToString
            For i As Integer = 1 To StLastfaelle.Count - 1
                KombiName = KombiName & "+LF" & StLastfaelle(i).LastfallNummer.ToString
            Next
            KombiName = KombiName & ")"

            kmod = StLastfaelle(0).Kmod

            ' The permanent-only combination takes the beam's kmod for KLED.staendig, not the Kmod
            ' of a load case.
            Lastkombi = New Lastkombination(KombiName, Kombi, _hbv.Holzbalken.kmod(KLED.staendig))
            For Each Lastfall As Lastfall In StLastfaelle
                SuperPosition(1.35, Lastkombi, Lastfall)
            Next
            _lastkombinationen.Add(Lastkombi)
        End If

        Dim Lastfall_temp As Lastfall
        kmod = 0.0

        'maximale einzelne Beanspruchung:
        If VeLastfaelle.Count > 0 Then

            ' One combination per variable case, alone at 1.5 on top of all permanent cases at
            ' 1.35, carrying that case's own Kmod.
            For Each VeLastfall As Lastfall In VeLastfaelle
                Kombi = Kombi + 1
                KlEin = " + " & 1.5 & "*LF" & VeLastfall.LastfallNummer.ToString
                Lastkombi = New Lastkombination(KombiName & KlEin, Kombi, VeLastfall.Kmod)

                For Each Lastfall As Lastfall In StLastfaelle
                    SuperPosition(1.35, Lastkombi, Lastfall)

                Next
                SuperPosition(1.5, Lastkombi, VeLastfall)
                _lastkombinationen.Add(Lastkombi)
            Next

            'Führende:

            For j As Integer = 0 To VeLastfaelle.Count - 1

                Kombi = Kombi + 1

                kmod = 0.0

                ' VeLastfaelle(0) leads at 1.5 and every other variable case accompanies it at
                ' 1.5·psi0; because the list is rotated at the end of each pass, cases A, B, C
                ' yield A + ψB + ψC, then B + ψC + ψA, then C + ψA + ψB.
                KlEin = " + " & 1.5 & "*LF" & VeLastfaelle(0).LastfallNummer.ToString
                For i As Integer = 1 To VeLastfaelle.Count - 1
                    KlEin = KlEin & " + " & 1.5 & "*" & VeLastfaelle(i).psi0.ToString & "*LF" & VeLastfaelle(i).LastfallNummer.ToString
                Next

                For Each Lastfall As Lastfall In VeLastfaelle
                    ' The combination's Kmod is the largest Kmod among all variable cases, not
                    ' only the leading one, so it is the same in every pass; permanent cases are
                    ' not considered.
                    If kmod < Lastfall.Kmod Then
                        kmod = Lastfall.Kmod
                    End If
                Next
                Lastkombi = New Lastkombination(KombiName & KlEin, Kombi, kmod)

                For Each Lastfall As Lastfall In StLastfaelle
                    SuperPosition(1.35, Lastkombi, Lastfall)
                Next

                SuperPosition(1.5, Lastkombi, VeLastfaelle(0))
                For i As Integer = 1 To VeLastfaelle.Count - 1
                    SuperPosition(1.5 * VeLastfaelle(i).psi0, Lastkombi, VeLastfaelle(i))
                Next
                _lastkombinationen.Add(Lastkombi)

                ' Moves the first case to the end; Add before RemoveAt keeps Count constant and
                ' the loop bound was fixed at entry, so after Count passes the list is back in its
                ' original order.
                Lastfall_temp = VeLastfaelle(0)
                VeLastfaelle.Add(Lastfall_temp)
                VeLastfaelle.RemoveAt(0)
            Next
        End If

        ' Runs only after all combinations exist, since each search scans the whole list; on an
        ' empty list each simply returns.
        SetMaxKombiHolz_Moment()
        SetMaxKombiHolz_Querkraft()
        SetMaxKombiHolz_Schubfluss()
        SetMaxKombiBeton()
    End Sub
    ''' <summary>
    ''' Same sequence as Ueberlagerung_DIN_EC with 1.35 and 1.5; the accompanying variable cases in
    ''' the leading combinations are scaled by psi0 alone instead of 1.5·psi0.
    ''' </summary>
    Private Sub Ueberlagerung_SIA260()
        'Initialisierung

        Dim StLastfaelle As List(Of Lastfall) = New List(Of Lastfall)
        Dim VeLastfaelle As List(Of Lastfall) = New List(Of Lastfall)


        Dim kmod As Single = 0.0
        Dim KombiName As String = ""
        Dim KlEin As String = ""
        Dim Kombi As Integer = 0
        StLastfaelle.Clear()
        VeLastfaelle.Clear()

        'Sortierung in ständige und vorrübergehende Last:
        For Each Lastfall As Lastfall In _hbv.Lastfaelle
            If Lastfall.KLED = KLED.staendig Then
                StLastfaelle.Add(Lastfall)
            Else
                VeLastfaelle.Add(Lastfall)
            End If
        Next

        Dim Lastkombi As Lastkombination


        Kombi = 1


        If StLastfaelle.Count > 0 Then
            KombiName = 1.35 & "*(LF" & StLastfaelle(0).LastfallNummer.ToString
            For i As Integer = 1 To StLastfaelle.Count - 1
                KombiName = KombiName & "+LF" & StLastfaelle(i).LastfallNummer.ToString
            Next
            KombiName = KombiName & ")"

            kmod = StLastfaelle(0).Kmod

            Lastkombi = New Lastkombination(KombiName, Kombi, _hbv.Holzbalken.kmod(KLED.staendig))
            For Each Lastfall As Lastfall In StLastfaelle
                SuperPosition(1.35, Lastkombi, Lastfall)
            Next
            _lastkombinationen.Add(Lastkombi)
        End If

        Dim Lastfall_temp As Lastfall
        kmod = 0.0

        'maximale einzelne Beanspruchung:
        If VeLastfaelle.Count > 0 Then

            For Each VeLastfall As Lastfall In VeLastfaelle
                Kombi = Kombi + 1
                KlEin = " + " & 1.5 & "*LF" & VeLastfall.LastfallNummer.ToString
                Lastkombi = New Lastkombination(KombiName & KlEin, Kombi, VeLastfall.Kmod)

                For Each Lastfall As Lastfall In StLastfaelle
                    SuperPosition(1.35, Lastkombi, Lastfall)

                Next
                SuperPosition(1.5, Lastkombi, VeLastfall)
                _lastkombinationen.Add(Lastkombi)
            Next

            'Führende:

            For j As Integer = 0 To VeLastfaelle.Count - 1

                Kombi = Kombi + 1

                kmod = 0.0

                KlEin = " + " & 1.5 & "*LF" & VeLastfaelle(0).LastfallNummer.ToString
                For i As Integer = 1 To VeLastfaelle.Count - 1
                    KlEin = KlEin & " + " & 1.5 & "*" & VeLastfaelle(i).psi0.ToString & "*LF" & VeLastfaelle(i).LastfallNummer.ToString
                Next

                For Each Lastfall As Lastfall In VeLastfaelle
                    If kmod < Lastfall.Kmod Then
                        kmod = Lastfall.Kmod
                    End If
                Next
                Lastkombi = New Lastkombination(KombiName & KlEin, Kombi, kmod)

                For Each Lastfall As Lastfall In StLastfaelle
                    SuperPosition(1.35, Lastkombi, Lastfall)
                Next

                SuperPosition(1.5, Lastkombi, VeLastfaelle(0))
                For i As Integer = 1 To VeLastfaelle.Count - 1
                    ' Factor 1.0·psi0: e.g. psi0 = 0.7 adds 0.7 times the case, against 1.05 in
                    ' the DIN/EC routine.
                    SuperPosition(1.0 * VeLastfaelle(i).psi0, Lastkombi, VeLastfaelle(i))
                Next
                _lastkombinationen.Add(Lastkombi)

                Lastfall_temp = VeLastfaelle(0)
                VeLastfaelle.Add(Lastfall_temp)
                VeLastfaelle.RemoveAt(0)
            Next
        End If

        SetMaxKombiHolz_Moment()
        SetMaxKombiHolz_Querkraft()
        SetMaxKombiHolz_Schubfluss()
        SetMaxKombiBeton()
    End Sub
    ''' <summary>
    ''' Same sequence as Ueberlagerung_DIN_EC but with 1.3 instead of 1.35 on permanent cases, both
    ''' in the factors and in the combination names.
    ''' </summary>
    Private Sub Ueberlagerung_NTC()
        'Initialisierung

        Dim StLastfaelle As List(Of Lastfall) = New List(Of Lastfall)
        Dim VeLastfaelle As List(Of Lastfall) = New List(Of Lastfall)


        Dim kmod As Single = 0.0
        Dim KombiName As String = ""
        Dim KlEin As String = ""
        Dim Kombi As Integer = 0
        StLastfaelle.Clear()
        VeLastfaelle.Clear()

        'Sortierung in ständige und vorrübergehende Last:
        For Each Lastfall As Lastfall In _hbv.Lastfaelle
            If Lastfall.KLED = KLED.staendig Then
                StLastfaelle.Add(Lastfall)
            Else
                VeLastfaelle.Add(Lastfall)
            End If
        Next

        Dim Lastkombi As Lastkombination


        Kombi = 1


        If StLastfaelle.Count > 0 Then
            KombiName = 1.3 & "*(LF" & StLastfaelle(0).LastfallNummer.ToString
            For i As Integer = 1 To StLastfaelle.Count - 1
                KombiName = KombiName & "+LF" & StLastfaelle(i).LastfallNummer.ToString
            Next
            KombiName = KombiName & ")"

            kmod = StLastfaelle(0).Kmod

            Lastkombi = New Lastkombination(KombiName, Kombi, _hbv.Holzbalken.kmod(KLED.staendig))
            For Each Lastfall As Lastfall In StLastfaelle
                SuperPosition(1.3, Lastkombi, Lastfall)
            Next
            _lastkombinationen.Add(Lastkombi)
        End If

        Dim Lastfall_temp As Lastfall
        kmod = 0.0

        'maximale einzelne Beanspruchung:
        If VeLastfaelle.Count > 0 Then

            For Each VeLastfall As Lastfall In VeLastfaelle
                Kombi = Kombi + 1
                KlEin = " + " & 1.5 & "*LF" & VeLastfall.LastfallNummer.ToString
                Lastkombi = New Lastkombination(KombiName & KlEin, Kombi, VeLastfall.Kmod)

                For Each Lastfall As Lastfall In StLastfaelle
                    SuperPosition(1.3, Lastkombi, Lastfall)

                Next
                SuperPosition(1.5, Lastkombi, VeLastfall)
                _lastkombinationen.Add(Lastkombi)
            Next

            'Führende:

            For j As Integer = 0 To VeLastfaelle.Count - 1

                Kombi = Kombi + 1

                kmod = 0.0

                KlEin = " + " & 1.5 & "*LF" & VeLastfaelle(0).LastfallNummer.ToString
                For i As Integer = 1 To VeLastfaelle.Count - 1
                    KlEin = KlEin & " + " & 1.5 & "*" & VeLastfaelle(i).psi0.ToString & "*LF" & VeLastfaelle(i).LastfallNummer.ToString
                Next

                For Each Lastfall As Lastfall In VeLastfaelle
                    If kmod < Lastfall.Kmod Then
                        kmod = Lastfall.Kmod
                    End If
                Next
                Lastkombi = New Lastkombination(KombiName & KlEin, Kombi, kmod)

                For Each Lastfall As Lastfall In StLastfaelle
                    SuperPosition(1.3, Lastkombi, Lastfall)
                Next

                SuperPosition(1.5, Lastkombi, VeLastfaelle(0))
                For i As Integer = 1 To VeLastfaelle.Count - 1
                    SuperPosition(1.5 * VeLastfaelle(i).psi0, Lastkombi, VeLastfaelle(i))
                Next
                _lastkombinationen.Add(Lastkombi)

                Lastfall_temp = VeLastfaelle(0)
                VeLastfaelle.Add(Lastfall_temp)
                VeLastfaelle.RemoveAt(0)
            Next
        End If

        SetMaxKombiHolz_Moment()
        SetMaxKombiHolz_Querkraft()
        SetMaxKombiHolz_Schubfluss()
        SetMaxKombiBeton()
    End Sub
    ''' <summary>
    ''' Adds Lastfaktor times the load case's characteristic internal forces to the combination at
    ''' each of the 201 positions, separately for t0 and too. It accumulates, so calling it twice
    ''' for the same case doubles that share; e.g. factor 1.35 on a characteristic value of 10 adds
    ''' 13.5. All four arrays need at least 201 elements.
    ''' </summary>
    Private Sub SuperPosition(ByVal [Lastfaktor] As Double, ByRef Lk As Lastkombination, ByRef Lf As Lastfall)

        For i As Integer = 0 To 200
            Lk.Schnittgroessen_t0(i) += [Lastfaktor] * Lf.CharakteristischeSchnittgroessen_t0(i)
            Lk.Schnittgroessen_too(i) += [Lastfaktor] * Lf.CharakteristischeSchnittgroessen_too(i)
        Next

    End Sub

End Class
