''' <summary>
''' Groups the program's option lists as nested enums, so other classes refer to them as
''' Enums.Name.Value. Each member gets an implicit integer value counting from 0 in declaration
''' order, so inserting or reordering members changes any value that is stored or compared as a
''' number. Holzbalken switches on Bemessungsnormen, HolzTyp and KLED, and Lastkombination starts
''' every combination as Grenzzustand.Tragfaehigkeit.
''' </summary>
Public Class Enums

    Public Enum Einschraubwinkel
        SOLLAVO_90_45_links
        SOLLAVO_90_45_rechts
        SOLLAVO_135_45
    End Enum

    Public Enum InnenlagerZustand
        temoraer
        permanent
    End Enum

    Public Enum Bemessungsnormen
        DIN1052_2004
        SIA_265
        EC5
        NTC_2008
    End Enum

    Public Enum Bemessungssituationen
        staendig_voruebergehend
        g_staendig
        rare_selten
        perm_quasistaendig
    End Enum

    Public Enum Grenzzustand
        Tragfaehigkeit
        Gebrauchstauglichkeit
        Brand
    End Enum

    Public Enum Zeitpunkt
        t0
        too
    End Enum

    Public Enum StbNormen
        DIN1045
        SIA_261
        EC2
        NTC_2008
    End Enum

    Public Enum Ueberlagerungsnorm
        DIN1055_100
        SIA260
        EC0
        NTC
    End Enum

    Public Enum Lastart
        Gleichlast               'distributed loads
        Einzellast               'concentrated loads
        Blocklast                'uniform concentrated loads
    End Enum

    Public Enum HolzTyp
        SW
        HW
        GL
    End Enum

    Public Enum Beton
        C20_25
        C25_30
        C30_37
        C35_45
        C40_45
        C45_55
        C50_60
    End Enum

    Public Enum Verbindertyp
        SOLLAVO_VB_100
        SOLLAVO_VB_165
    End Enum

    Public Enum ExportOptionen
        print
        ToPdf
        ToRtf
        ToXls
        ToHtml
    End Enum

    Public Enum BrandschutzNorm
        DIN4102
        EC1995_1_2
        SIA
    End Enum

    Public Enum StahlQualitaet
        S235
    End Enum

    Public Enum KLED
        ' kurz     --> 1 Tag-1 Woche
        staendig
        lang
        mittel
        kurz
        sehr_kurz
    End Enum

    Public Enum FittingDirection
        horizontal
        vertical
    End Enum
End Class
