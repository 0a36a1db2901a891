''' <summary>
''' Computes the characteristic internal forces, deformations and support reactions for every load
''' case of a composite beam and stores them on the load case. For each case it builds
''' Statik.Verbundtraegerschnittgroessen results at the time points t0 and too. Forces use the
''' load-bearing limit state and deformations the serviceability state, or both use the fire state
''' when the beam is flagged for fire. Assembly load cases without shoring get a two-stage treatment
''' in which the slab's t0 modulus on hbv is temporarily replaced. The shared hbv object is changed
''' during the run, and its t0 modulus and inner-support settings are written back at the end.
''' </summary>
Public Class LastfallSchnittgroessen

    Public Shared Sub Berechnung(ByRef hbv As HbvTraeger)



        ' Snapshots of the two inner supports' existence flag and position, which are written back
        ' to hbv after all load cases.
        Dim _innenlager1 As New Innenlager
        Dim _innenlager2 As New Innenlager
        '############## Beginn Bugfix 17.06.2014 berechnung des Lastfalls 1 (Annahme nie kriechen oder schwinden)
        Dim Fa_t0 As Double = hbv.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0)
        ' Fa_t0 is the value restored after each temporary change; the too modulus is read here
        ' but never changed in this method.
        Dim Fa_too As Double = hbv.BetonPlatte.E_Modul(Enums.Zeitpunkt.too)
        '############### Ende Bugfix

        'Innenlage1 nach _innenlager1 kopieren
        _innenlager1.Lager_Existiert = hbv.InnenLager1.Lager_Existiert
        _innenlager1.LagerPosition = hbv.InnenLager1.LagerPosition
        'Innenlage2 nach _innenlager2 kopieren
        _innenlager2.Lager_Existiert = hbv.InnenLager2.Lager_Existiert
        _innenlager2.LagerPosition = hbv.InnenLager2.LagerPosition

        Dim schnittgroessen_t0_lf As Statik.Verbundtraegerschnittgroessen
        Dim schnittgroessen_too_lf As Statik.Verbundtraegerschnittgroessen
        Dim schnittgroessen_t0_gzt_gk As Statik.Verbundtraegerschnittgroessen
        Dim schnittgroessen_too_gzt_gk As Statik.Verbundtraegerschnittgroessen
        Dim schnittgroessen_t0_lf1 As Statik.Verbundtraegerschnittgroessen
        Dim schnittgroessen_t0_gzt_gk_lf1 As Statik.Verbundtraegerschnittgroessen

        For Each Lf As Lastfall In hbv.Lastfaelle
            ' An assembly case without shoring is computed once with an altered slab modulus and
            ' once with the real one.
            If Lf.Montagelastfall And hbv.AbspriessungVorhanden = False Then
                'Lastfall 1, nur Eigengewicht ohne ständige Lasten oder kriechen oder schwinden

                '############## Beginn Bugfix 17.06.2014 berechnung des Lastfalls 1 (Annahme nie kriechen oder schwinden)


                hbv.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0) = 0.0000001


                ' These two runs use the near-zero t0 modulus and give the assembly-stage forces
                ' and deformation. The modulus must be restored before the next four runs, which
                ' need the real stiffness.
                schnittgroessen_t0_lf1 = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Tragfaehigkeit)
                schnittgroessen_t0_gzt_gk_lf1 = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)

                hbv.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0) = Fa_t0

                schnittgroessen_t0_lf = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Tragfaehigkeit)
                schnittgroessen_t0_gzt_gk = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)
                schnittgroessen_too_lf = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.too, Enums.Grenzzustand.Tragfaehigkeit)
                schnittgroessen_too_gzt_gk = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.too, Enums.Grenzzustand.Gebrauchstauglichkeit)



                '############## Ende Bugfix 17.06.2014

                For i As Int32 = 0 To 200
                    ' Indices 0 to 200 are copied, so every Schnittgroessen and Characteristic
                    ' array involved must have at least 201 entries.
                    Lf.CharakteristischeSchnittgroessen_t0(i) = schnittgroessen_t0_lf1.Schnittgroessen(i)
                    ' The t0 result is the assembly-stage run alone, while too adds the change
                    ' from t0 to too computed with full stiffness. Example: assembly moment 10,
                    ' normal t0 moment 12 and too moment 15 give 10 + (15 - 12) = 13.
                    Lf.CharakteristischeSchnittgroessen_too(i) = schnittgroessen_t0_lf1.Schnittgroessen(i) + (schnittgroessen_too_lf.Schnittgroessen(i) - schnittgroessen_t0_lf.Schnittgroessen(i))

                    ' Deformation is then overwritten from the serviceability runs and combined
                    ' the same way as the forces above.
                    Lf.CharakteristischeSchnittgroessen_t0(i).Verformung = schnittgroessen_t0_gzt_gk_lf1.Schnittgroessen(i).Verformung
                    Lf.CharakteristischeSchnittgroessen_too(i).Verformung = schnittgroessen_t0_gzt_gk_lf1.Schnittgroessen(i).Verformung + (schnittgroessen_too_gzt_gk.Schnittgroessen(i).Verformung - schnittgroessen_t0_gzt_gk.Schnittgroessen(i).Verformung)
                Next


            Else
                If hbv.Brandfall = True Then
                    ' In the fire case every run uses Grenzzustand.Brand, so the force run and the
                    ' deformation run at one time point are built with the same arguments.
                    schnittgroessen_t0_lf = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Brand)
                    schnittgroessen_t0_gzt_gk = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Brand)
                    schnittgroessen_too_lf = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.too, Enums.Grenzzustand.Brand)
                    schnittgroessen_too_gzt_gk = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.too, Enums.Grenzzustand.Brand)
                    'Für alle zu betrachtenden Schnittstellen der Lastfälle, sowie der Zeitpunkte ts und ts + ∞ wird die Verformung und die Schnittgrößen bestimmt


                    For i As Int32 = 0 To 200
                        Lf.CharakteristischeSchnittgroessen_t0(i) = schnittgroessen_t0_lf.Schnittgroessen(i)
                        Lf.CharakteristischeSchnittgroessen_too(i) = schnittgroessen_too_lf.Schnittgroessen(i)
                        Lf.CharakteristischeSchnittgroessen_t0(i).Verformung = schnittgroessen_t0_gzt_gk.Schnittgroessen(i).Verformung
                        Lf.CharakteristischeSchnittgroessen_too(i).Verformung = schnittgroessen_too_gzt_gk.Schnittgroessen(i).Verformung
                    Next

                Else
                    'Für alle zu betrachtenden Schnittstellen der Lastfälle, sowie der Zeitpunkte ts und ts + ∞ wird die Verformung und die Schnittgrößen bestimmt
                    schnittgroessen_t0_lf = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Tragfaehigkeit)
                    ' Forces come from the load-bearing limit state and deformations from
                    ' serviceability, each at t0 and too, and the two time points are not
                    ' combined.
                    schnittgroessen_t0_gzt_gk = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)
                    schnittgroessen_too_lf = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.too, Enums.Grenzzustand.Tragfaehigkeit)
                    schnittgroessen_too_gzt_gk = New Statik.Verbundtraegerschnittgroessen(hbv, Lf, Enums.Zeitpunkt.too, Enums.Grenzzustand.Gebrauchstauglichkeit)


                    For i As Int32 = 0 To 200
                        Lf.CharakteristischeSchnittgroessen_t0(i) = schnittgroessen_t0_lf.Schnittgroessen(i)
                        Lf.CharakteristischeSchnittgroessen_too(i) = schnittgroessen_too_lf.Schnittgroessen(i)
                        Lf.CharakteristischeSchnittgroessen_t0(i).Verformung = schnittgroessen_t0_gzt_gk.Schnittgroessen(i).Verformung
                        Lf.CharakteristischeSchnittgroessen_too(i).Verformung = schnittgroessen_too_gzt_gk.Schnittgroessen(i).Verformung
                    Next
                End If
            End If
            ' Support reactions come from whichever run filled schnittgroessen_t0_lf. In the
            ' assembly branch that is the run with the restored modulus, not the near-zero one.
            Lf.CharakteristischeAuflagerkraefte = schnittgroessen_t0_lf.Auflagerkraefte
        Next
        '############## Beginn Bugfix 17.06.2014 wieder den ursprünglichen Wert setzen
        hbv.BetonPlatte.E_Modul(Enums.Zeitpunkt.t0) = Fa_t0


        'Innelager Existiert Boolean wieder auf den ursprünglichen Wert setzen
        hbv.InnenLager1.Lager_Existiert = _innenlager1.Lager_Existiert
        ' Whatever the computations did to the inner supports is overwritten by the snapshot.
        ' These writes, like the modulus reset above, run only when the loop finishes without an
        ' exception.
        hbv.InnenLager1.LagerPosition = _innenlager1.LagerPosition
        hbv.InnenLager2.Lager_Existiert = _innenlager2.Lager_Existiert
        hbv.InnenLager2.LagerPosition = _innenlager2.LagerPosition


        '############## Ende Bugfix

    End Sub

End Class
