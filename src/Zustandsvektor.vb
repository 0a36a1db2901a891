''' <summary>
''' Beschreibt einen Zustandsvektor an einer Betonplatte des HBV-Trägers
''' </summary>
Public Structure Zustandsvektor
    'feldvariablen
    Private _i As Integer
    ''' <summary>
    ''' Beton and Holz moment, normal force and shear force, plus shear flow and deflection. Index
    ''' and Rechenpunkt mark the position. Because this is a Structure, every assignment copies all
    ''' ten values.
    ''' </summary>
    Private _x, _M_B, _N_B, _V_B, _M_H, _N_H, _V_H, _T, _w As Double

    ''' <summary>
    ''' Arguments run Beton moment, normal force and shear force, then the same three for Holz, then
    ''' shear flow and deflection. This order differs from the field declaration, so positional
    ''' calls must follow the parameter list.
    ''' </summary>
    Sub New(ByVal Index As Integer, ByVal Rechenpunkt As Double, ByVal M_Beton As Double, _
            ByVal N_Beton As Double, ByVal V_Beton As Double, ByVal M_Holz As Double, _
            ByVal N_Holz As Double, ByVal V_Holz As Double, ByVal Schubfluss As Double, _
            ByVal Verformung As Double)
        'zuweisen
        _M_B = M_Beton
        _N_B = N_Beton
        _V_B = V_Beton
        _M_H = M_Holz
        _N_H = N_Holz
        _V_H = V_Holz
        _T = Schubfluss
        _w = Verformung
        _x = Rechenpunkt
        _i = Index
    End Sub

    Public Property Index() As Integer
        Get
            Return _i
        End Get
        Set(ByVal v As Integer)
            ' Being a value type, a setter changes only the copy it is called on; changes made on
            ' a copy do not reach the original.
            _i = v
        End Set
    End Property
    Public Property Rechenpunkt() As Double
        Get
            Return _x
        End Get
        Set(ByVal v As Double)
            _x = v
        End Set
    End Property
    Public Property Moment_Holz() As Double
        Get
            Return _M_H
        End Get
        Set(ByVal v As Double)
            _M_H = v
        End Set
    End Property
    Public Property Normalkraft_Holz() As Double
        Get
            Return _N_H
        End Get
        Set(ByVal v As Double)
            _N_H = v
        End Set
    End Property
    Public Property Querkraft_Holz() As Double
        Get
            Return _V_H
        End Get
        Set(ByVal v As Double)
            _V_H = v
        End Set
    End Property
    Public Property Moment_Beton() As Double
        Get
            Return _M_B
        End Get
        Set(ByVal v As Double)
            _M_B = v
        End Set
    End Property
    Public Property Normalkraft_Beton() As Double
        Get
            Return _N_B
        End Get
        Set(ByVal v As Double)
            _N_B = v
        End Set
    End Property
    Public Property Querkraft_Beton() As Double
        Get
            Return _V_B
        End Get
        Set(ByVal v As Double)
            _V_B = v
        End Set
    End Property
    Public Property Schubfluss() As Double
        Get
            Return _T
        End Get
        Set(ByVal v As Double)
            _T = v
        End Set
    End Property
    ''' <summary>
    ''' Deflection is scaled, added and subtracted like the forces, so linear combinations of
    ''' vectors weight deflections the same way.
    ''' </summary>
    Public Property Verformung() As Double
        Get
            Return _w
        End Get
        Set(ByVal v As Double)
            _w = v
        End Set
    End Property

    'operatorenüberladung
    Public Shared Operator *(ByVal Skalar As Double, ByVal Vektor As Zustandsvektor) _
           As Zustandsvektor
        'Skalarmultiplikation
        'erzeugung des produktes
        Dim Produkt As New Zustandsvektor(Vektor.Index, Vektor.Rechenpunkt, _
                                          CDbl(Skalar * Vektor.Moment_Beton), _
                                          CDbl(Skalar * Vektor.Normalkraft_Beton), _
                                          CDbl(Skalar * Vektor.Querkraft_Beton), _
                                          CDbl(Skalar * Vektor.Moment_Holz), _
                                          CDbl(Skalar * Vektor.Normalkraft_Holz), _
                                          CDbl(Skalar * Vektor.Querkraft_Holz), _
                                          CDbl(Skalar * Vektor.Schubfluss), _
                                          CDbl(Skalar * Vektor.Verformung))
        'rückgabe
        Return (Produkt)
    End Operator

    ''' <summary>
    ''' Gives the same result as the scalar-first operator, so 2·v equals v·2. The forces, shear
    ''' flow and deflection are scaled, while Index and Rechenpunkt are copied unchanged.
    ''' </summary>
    Public Shared Operator *(ByVal Vektor As Zustandsvektor, ByVal Skalar As Double) _
           As Zustandsvektor
        'alles andere gleich wie beim letzten construktor

        Dim Produkt As New Zustandsvektor(Vektor.Index, Vektor.Rechenpunkt, _
                                          CDbl(Skalar * Vektor.Moment_Beton), _
                                          CDbl(Skalar * Vektor.Normalkraft_Beton), _
                                          CDbl(Skalar * Vektor.Querkraft_Beton), _
                                          CDbl(Skalar * Vektor.Moment_Holz), _
                                          CDbl(Skalar * Vektor.Normalkraft_Holz), _
                                          CDbl(Skalar * Vektor.Querkraft_Holz), _
                                          CDbl(Skalar * Vektor.Schubfluss), _
                                          CDbl(Skalar * Vektor.Verformung))
        'rückgabe
        Return (Produkt)
    End Operator

    ''' <summary>
    ''' Adds component by component, but Index and Rechenpunkt come only from z2, so a + b and b + a
    ''' agree in values but not in position. Example: z1 at index 3, x 1.5, with M_B 10, plus z2 at
    ''' index 4, x 2.0, with M_B 4 gives M_B 14 at index 4, x 2.0.
    ''' </summary>
    Public Shared Operator +(ByVal z1 As Zustandsvektor, ByVal z2 As Zustandsvektor) _
           As Zustandsvektor

        Dim summe As Zustandsvektor

        summe = New Zustandsvektor(z2.Index, z2.Rechenpunkt, z1.Moment_Beton + z2.Moment_Beton, _
                                        z1.Normalkraft_Beton + z2.Normalkraft_Beton, _
                                        z1.Querkraft_Beton + z2.Querkraft_Beton, _
                                        z1.Moment_Holz + z2.Moment_Holz, _
                                        z1.Normalkraft_Holz + z2.Normalkraft_Holz, _
                                        z1.Querkraft_Holz + z2.Querkraft_Holz, _
                                        z1.Schubfluss + z2.Schubfluss, _
                                         z1.Verformung + z2.Verformung)

        'uebergabe
        Return (summe)
    End Operator

    ''' <summary>
    ''' Subtracts z2 from z1 component by component and, like the sum, labels the result with z2's
    ''' Index and Rechenpunkt; with the values above, z1 - z2 gives M_B 6 at index 4.
    ''' </summary>
    Public Shared Operator -(ByVal z1 As Zustandsvektor, ByVal z2 As Zustandsvektor) _
           As Zustandsvektor
        Dim result As Zustandsvektor
        result = New Zustandsvektor(z2.Index, z2.Rechenpunkt, z1.Moment_Beton - z2.Moment_Beton, _
                                        z1.Normalkraft_Beton - z2.Normalkraft_Beton, _
                                        z1.Querkraft_Beton - z2.Querkraft_Beton, _
                                        z1.Moment_Holz - z2.Moment_Holz, _
                                        z1.Normalkraft_Holz - z2.Normalkraft_Holz, _
                                        z1.Querkraft_Holz - z2.Querkraft_Holz, _
                                        z1.Schubfluss - z2.Schubfluss, _
                                        z1.Verformung - z2.Verformung)

        Return (result)
    End Operator
End Structure
