' Models a cross-section of total height h and width b: a full lower rectangle of height h − r,
' topped by a band of height r that is a middle rectangle of width b − 2r plus a half-disc area
' πr²/2. The constructor derives the part dimensions once, and every property recomputes from them
' on each read. Part areas and centroid heights, measured upward from the bottom edge, feed
' Schwerpunkt_z and the base moment Ib_Gesamt, which give Iy, Smax and the two section moduli.
Namespace BaSys.Statik
Public Class DippelBaum

    Dim _breite_Unterechteck As Double
    Dim _breite_Zwischenrechteck As Double
    Dim _hoehe_Unterechteck As Double
    Dim _hoehe_Zwischenrechteck As Double
    Dim _radius As Double

    Dim _gesamthoehe As Double
    Dim _gesamtbreite As Double

    ''' <summary>
    ''' Clamps the radius to half the width so the middle rectangle never gets a negative width;
    ''' e.g. b = 20, h = 30, r = 15 becomes r = 10, giving a middle width of 0 and a lower height of
    ''' 20.
    ''' </summary>
    Sub New(ByVal breite As Double, ByVal hoehe As Double, ByVal radius As Double)
        If 2 * radius > breite Then
            radius = breite / 2.0
        End If

        _breite_Unterechteck = breite
        _breite_Zwischenrechteck = breite - 2 * radius
        _hoehe_Unterechteck = hoehe - radius
        _hoehe_Zwischenrechteck = radius
        _radius = radius

        _gesamthoehe = hoehe
        _gesamtbreite = breite
    End Sub

    Private ReadOnly Property Schwerpunkt_Unterrechteck_z As Double
        Get
            Return _hoehe_Unterechteck / 2.0
        End Get
    End Property
    Private ReadOnly Property Schwerpunkt_Zwischenrechteck_z As Double
        Get
            Return _hoehe_Unterechteck + _hoehe_Zwischenrechteck / 2.0
        End Get
    End Property
    Private ReadOnly Property Schwerpunkt_Halbkreis_z As Double
        Get
            ' Half-disc centroid lies 4r/(3π) above the top of the lower rectangle, e.g. 20 + 4.24
            ' = 24.24 for r = 10.
            Return _hoehe_Unterechteck + 4 * _radius / (3 * Math.PI)
        End Get
    End Property


    Private ReadOnly Property Flaeche_Unterrechteck_z As Double
        Get
            Return _breite_Unterechteck * _hoehe_Unterechteck
        End Get
    End Property
    Private ReadOnly Property Flaeche_Zwischenrechteck_z As Double
        Get
            Return _breite_Zwischenrechteck * _hoehe_Zwischenrechteck
        End Get
    End Property
    Private ReadOnly Property Flaeche_Halbkreis_z As Double
        Get
            ' 180/360 · π r² is half a disc, 157.08 for r = 10.
            Return 180 / 360 * Math.PI * _radius ^ 2
        End Get
    End Property
    Private ReadOnly Property Iy_Unterrechteck As Double
        Get
            Return _breite_Unterechteck * _hoehe_Unterechteck ^ 3 / 12.0
        End Get
    End Property
    Private ReadOnly Property Iy_Zwischenrechteck As Double
        Get
            Return _breite_Zwischenrechteck * _hoehe_Zwischenrechteck ^ 3 / 12.0
        End Get
    End Property
    Private ReadOnly Property Iy_Halbkreis As Double
        Get
            Return 0.10975696064646578 * _radius ^ 4
        End Get
    End Property

    Public ReadOnly Property Flaeche_Gesamt As Double
        Get
            Return (Flaeche_Unterrechteck_z + Flaeche_Zwischenrechteck_z + Flaeche_Halbkreis_z)
        End Get
    End Property
    Private ReadOnly Property Ib_Gesamt As Double
        Get
            Dim Iz_Gesamt As Double
            ' Each part's own term plus area times centroid height squared, so the sum is the
            ' second moment about the bottom edge z = 0, not about the centroid.
            Iz_Gesamt = Iy_Unterrechteck + Flaeche_Unterrechteck_z * Schwerpunkt_Unterrechteck_z ^ 2 _
                        + Iy_Zwischenrechteck + Flaeche_Zwischenrechteck_z * Schwerpunkt_Zwischenrechteck_z ^ 2 _
                        + Iy_Halbkreis + Flaeche_Halbkreis_z * Schwerpunkt_Halbkreis_z ^ 2

            Return Iz_Gesamt
        End Get
    End Property
    Public ReadOnly Property Schwerpunkt_z As Double
        Get
            Dim z_S As Double
            ' Area-weighted mean of the part centroids; for b = 20, h = 30, r = 10: (400·10 + 0 +
            ' 157.08·24.24) / 557.08 ≈ 14.02 above the bottom edge.
            z_S = (Flaeche_Halbkreis_z * Schwerpunkt_Halbkreis_z _
                    + Flaeche_Unterrechteck_z * Schwerpunkt_Unterrechteck_z _
                    + Flaeche_Zwischenrechteck_z * Schwerpunkt_Zwischenrechteck_z) / Flaeche_Gesamt
            Return z_S
        End Get
    End Property
    Public ReadOnly Property Iy As Double
        Get
            Dim Iy_Gesamt As Double
            ' Shifts the base moment to the centroidal axis: I = I_base − A·z_S².
            Iy_Gesamt = Ib_Gesamt - Flaeche_Gesamt * Schwerpunkt_z ^ 2
            Return Iy_Gesamt
        End Get
    End Property
    ''' <summary>
    ''' First moment about the neutral axis of the area on one side of it (500 in the example above).
    ''' </summary>
    Public ReadOnly Property Smax As Double
        Get
            Dim S_max As Double
            Dim z_S As Double = Schwerpunkt_z
            If z_S <= _hoehe_Unterechteck Then
                ' The area below the axis is a b-by-z_S rectangle with centroid at z_S/2, so S =
                ' b·z_S²/2; the example above gives 20·14.02²/2 ≈ 1965.
                S_max = _breite_Unterechteck * z_S ^ 2 / 2.0
            Else
                ' Neutral axis lies in the upper band: first moment of the part above it, a = height of the axis within the band.
                Dim a As Double = z_S - _hoehe_Unterechteck
                Dim r As Double = _radius
                ' With r = 0 the band areas vanish and z_S is half the lower height, so this
                ' branch runs only for r > 0; a stays between 0 and r because the centroid cannot
                ' lie above the top edge, keeping a/r valid for Asin.
                S_max = _breite_Zwischenrechteck * (r - a) ^ 2 / 2.0 _
                        + 2.0 / 3.0 * (r ^ 2 - a ^ 2) ^ 1.5 _
                        - a * (Math.PI * r ^ 2 / 2.0 - a * Math.Sqrt(r ^ 2 - a ^ 2) - r ^ 2 * Math.Asin(a / r))
            End If

            Return S_max
        End Get
    End Property
    Public ReadOnly Property WyO As Double
        Get
            Dim Wy_Oben As Double
            ' Distance from the centroid to the top edge; the total height is unaffected by the
            ' radius clamp in the constructor, while WyU divides by z_S, the distance to the
            ' bottom edge.
            Wy_Oben = Iy / (_gesamthoehe - Schwerpunkt_z)
            Return Wy_Oben
        End Get
    End Property
    Public ReadOnly Property WyU As Double
        Get
            Dim Wy_Unten As Double
            Wy_Unten = Iy / (Schwerpunkt_z)
            Return Wy_Unten
        End Get
    End Property
    Public ReadOnly Property DippelbaumHoehe As Double
        Get
            Return _gesamthoehe
        End Get
    End Property

End Class
End Namespace
