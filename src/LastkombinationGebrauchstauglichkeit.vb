' Builds the serviceability load combinations of a composite beam for one design situation. The
' constructor picks one of three superposition routines by that situation. Each routine selects
' the beam's load cases by their KLED, adds their factored characteristic internal forces and
' support reactions into new Lastkombination objects through SuperPosition, and stores them in
' _lastkombinationen. It then calls SetMaxKombiVerformung, which picks the combination with the
' largest absolute deformation.
Imports BradaVan.Hbv.Zustand
Public Class LastkombinationGebrauchstauglichkeit

    Private _lastkombinationen As List(Of Lastkombination)
    Private _hbv As HbvTraeger

    ''' <summary>
    ''' Written only by SetMaxKombiVerformung, so it stays Nothing while no combination has been
    ''' built.
    ''' </summary>
    Private _maxkombi_verformung As Lastkombination

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    Public Sub New(ByRef HolzBetonVerbundtraeger As HbvTraeger, ByVal Bemessungssituation As Enums.Bemessungssituationen)
        _lastkombinationen = New List(Of Lastkombination)
        _hbv = HolzBetonVerbundtraeger
        _lastkombinationen.Clear()
        ' A design situation other than these three leaves the list empty and
        ' MassgebendeKombination Nothing.
        Select Case Bemessungssituation
            Case Enums.Bemessungssituationen.g_staendig
                Ueberlagerung_DIN_EC_SIA_g()
            Case Enums.Bemessungssituationen.perm_quasistaendig
                Ueberlagerung_DIN_EC_SIA_perm()
            Case Enums.Bemessungssituationen.rare_selten
                Ueberlagerung_DIN_EC_SIA_rare()
        End Select
    End Sub

    ''' <summary>
    ''' Liefert die überlagerten Lastkombinationen zurück.
    ''' </summary>
    Public ReadOnly Property Lastkombinationen() As List(Of Lastkombination)
        Get
            ' Returns the internal list itself, so changes made by a caller change this object's
            ' combinations.
            Return _lastkombinationen
        End Get
    End Property

    ''' <summary>
    ''' Liefert:
    ''' Die maßgebenden Lastkombination für die Verformungsnachweise  
    ''' </summary>
    Public ReadOnly Property MassgebendeKombination() As Lastkombination
        Get
            Return _maxkombi_verformung
        End Get
    End Property

    ''' <summary>
    ''' Checks all 201 points (0 to 200) in both the t0 and the too state. Because the comparison is
    ''' strict, a tie keeps the earlier combination. If every deformation is zero, the first
    ''' combination is kept. The list needs at least one entry, since index 0 is read.
    ''' </summary>
    Public Sub SetMaxKombiVerformung()
        Dim maxkombi As Lastkombination
        Dim maxverformung As Double = 0
        maxkombi = _lastkombinationen(0)
        For Each lk In _lastkombinationen
            For i As Integer = 0 To 200
                If Math.Abs(lk.Schnittgroessen_t0(i).Verformung) > maxverformung Then
                    maxverformung = Math.Abs(lk.Schnittgroessen_t0(i).Verformung)
                    maxkombi = lk
                End If
                If Math.Abs(lk.Schnittgroessen_too(i).Verformung) > maxverformung Then
                    maxverformung = Math.Abs(lk.Schnittgroessen_too(i).Verformung)
                    maxkombi = lk
                End If
            Next
        Next
        _maxkombi_verformung = maxkombi
    End Sub

    ''' <summary>
    ''' Sums all permanent load cases with factor 1 into a single combination. For example,
    ''' permanent LF1 and LF3 give the name "LF1+LF3". With no permanent case nothing is added.
    ''' </summary>
    Friend Sub Ueberlagerung_DIN_EC_SIA_g()
        'KLED = immer auf der sicheren Seite
        Dim kleds As List(Of Lastfall) = New List(Of Lastfall)
        Dim bezeichnung As String = ""
        kleds.Clear()
        For Each lf In _hbv.Lastfaelle
            If lf.KLED = Enums.KLED.staendig Then
                kleds.Add(lf)
            End If
        Next
        If kleds.Count > 0 Then
            bezeichnung = "LF" + kleds(0).LastfallNummer.ToString
            For i As Integer = 1 To kleds.Count - 1
                bezeichnung = bezeichnung + "+LF" + kleds(i).LastfallNummer.ToString
            Next
            Dim neueLastkombination As Lastkombination
            neueLastkombination = New Lastkombination(bezeichnung, 1, 1)
            For Each lf In kleds
                SuperPosition(1, neueLastkombination, lf)
            Next
            _lastkombinationen.Add(neueLastkombination)
            SetMaxKombiVerformung()
        End If
    End Sub

    ''' <summary>
    ''' Sums every non-permanent load case, scaled by its psi2, into one combination. For example,
    ''' LF2 with psi2 0.3 and LF4 with psi2 0.6 give "0.3*LF2+0.6*LF4". Permanent cases are not part
    ''' of this sum.
    ''' </summary>
    Friend Sub Ueberlagerung_DIN_EC_SIA_perm()
        'KLED = immer auf der sicheren Seite
        Dim kleds As List(Of Lastfall) = New List(Of Lastfall)
        Dim bezeichnung As String = ""
        kleds.Clear()
        For Each lf In _hbv.Lastfaelle
            If lf.KLED <> Enums.KLED.staendig Then
                kleds.Add(lf)
            End If
        Next
        If kleds.Count > 0 Then
            bezeichnung = kleds(0).psi2.ToString + "*LF" + kleds(0).LastfallNummer.ToString
            For i As Integer = 1 To kleds.Count - 1
                bezeichnung = bezeichnung + "+" + kleds(i).psi2.ToString + "*LF" + kleds(i).LastfallNummer.ToString
            Next
            Dim neueLastkombination As Lastkombination
            neueLastkombination = New Lastkombination(bezeichnung, 1, 1)
            For Each lf In kleds
                SuperPosition(lf.psi2, neueLastkombination, lf)
            Next
            _lastkombinationen.Add(neueLastkombination)
            SetMaxKombiVerformung()
        End If
    End Sub

    ''' <summary>
    ''' Builds one combination per non-permanent load case. Each case leads once with factor 1,
    ''' while all others are scaled by their psi0.
    ''' </summary>
    Friend Sub Ueberlagerung_DIN_EC_SIA_rare()
        Dim kleds As List(Of Lastfall) = New List(Of Lastfall)
        Dim psi As Single = 0
        Dim bezeichnung As String = ""
        Dim lf_temp As Lastfall
        Dim lk_nummer As Integer = 1
        kleds.Clear()
        For Each lf In _hbv.Lastfaelle
            If lf.KLED <> Enums.KLED.staendig Then
                kleds.Add(lf)
            End If
        Next
        If kleds.Count > 0 Then
            For laeufer = 0 To kleds.Count - 1
                bezeichnung = "LF" + kleds(0).LastfallNummer.ToString
                If kleds.Count > 1 Then
                    For i As Integer = 1 To kleds.Count - 1
                        bezeichnung = bezeichnung + "+" + kleds(i).psi0.ToString + "*LF" + kleds(i).LastfallNummer.ToString
                    Next
                End If

                Dim neueLastkombination As Lastkombination
                neueLastkombination = New Lastkombination(bezeichnung, 3, 1)
                SuperPosition(1, neueLastkombination, kleds(0))
                For i As Integer = 1 To kleds.Count - 1
                    SuperPosition(kleds(i).psi0, neueLastkombination, kleds(i))
                Next
                ' Rotates the list so that the next pass leads with the next case. For example,
                ' with LF2, LF4, LF5 the passes lead with LF2, then LF4 (followed by LF5, LF2),
                ' then LF5. After n passes the list is back in its original order.
                lf_temp = kleds(0)
                kleds.Add(lf_temp)
                kleds.RemoveAt(0)
                _lastkombinationen.Add(neueLastkombination)

            Next
            ' Called once after all rotations, so every combination built here is compared.
            SetMaxKombiVerformung()

        End If
    End Sub

    ''' <summary>
    ''' Accumulates into Lk in place: each call adds factor times the characteristic values at all
    ''' 201 points for both time states, plus the support reactions. The result is therefore the
    ''' running sum over every call made on that combination.
    ''' </summary>
    Private Sub SuperPosition(ByVal Lastfaktor As Double, ByRef Lk As Lastkombination, ByRef Lf As Lastfall)
        'Überlagert unter Anwendung des übergebenen Lastfaktors den Lastfall Lf in die Lastkombination Lk.
        'Berücksichtigt werden nur Schnittgrößen.
        For i As Integer = 0 To 200
            Lk.Schnittgroessen_t0(i) += Lastfaktor * Lf.CharakteristischeSchnittgroessen_t0(i)
            Lk.Schnittgroessen_too(i) += Lastfaktor * Lf.CharakteristischeSchnittgroessen_too(i)
        Next
        Lk.Auflagerkraefte += Lastfaktor * Lf.CharakteristischeAuflagerkraefte
    End Sub
End Class
