' Draws an elevation of an HbvTraeger over its span: concrete slab, formwork gap, timber beam and
' end supports, followed by the shear connectors and a dimension chain of their spacing. Draw
' builds connector positions from the Schubfuge zone settings and shifts them so both end gaps
' match. In symmetric mode it keeps the left half and mirrors it. Each position is then drawn with
' a drawer object chosen by screw type. Orientation follows either paired mode or the sign of the
' shear flow from the governing load combination. The screw count ends up in anz, so
' VerbinderStueckzahl reflects the latest Draw call and is 0 before any.
Option Explicit On
Option Strict On

Imports System.Drawing.Drawing2D

Namespace Grafix
Public Class VB_VerteilungDraw

    Private anz As Integer

    Public ReadOnly Property VerbinderStueckzahl() As Integer
        Get
            Return anz
        End Get
    End Property

    ''' <summary>
    ''' Sprachdaten is only read, for the count label drawn in the top-left corner.
    ''' </summary>
    Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics, ByRef Sprachdaten As Sprachdaten)
        Dim gs As Graphics = Graphics

        ' alles glätten
        gs.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
        ' alles löschen
        gs.Clear(Color.Transparent)

        ' Brushes und Pens
        Dim BurlyWoodBrush As Brush
        Dim BrushGray As Brush
        Dim BrushBlack As Brush
        Dim PenBlack As Pen
        Dim PenDashDot As Pen

        Dim Font As Font

        BurlyWoodBrush = New SolidBrush(Color.BurlyWood)
        BrushGray = New SolidBrush(Color.Gray)
        BrushBlack = New SolidBrush(Color.Black)
        PenBlack = New Pen(Color.Black)
        PenDashDot = New Pen(Color.Black)
        Dim MassLinie As MaszLinie = New MaszLinie
        Dim MassText As String
        Dim BalkenRechteck As RectangleF
        Dim stringFormat As StringFormat = New StringFormat()

        Font = New Font("Arial", 8)

        Dim Mittellinie_Dicke As Integer = 80

        PenDashDot.DashStyle = Drawing2D.DashStyle.DashDot

        '------------------------------------------------------------
        'Zeichnen
        Dim NullLinie_x As Integer
        NullLinie_x = 20
        ' So, es geht ans Malen
        Dim y As Integer
        ' X-Richtung
        ' Platte
        Dim Rechteck_Breite As Integer
        Rechteck_Breite = TargetPicSize.Width - 5

        ' Skalieren in Richtung x,y

        Dim Lambda_x As Double
        ' Richtung x
        Lambda_x = (TargetPicSize.Width - 30) / Hbv.Stuetzweite

        Dim Lambda_y As Double
        ' Richtung y
        Lambda_y = TargetPicSize.Height / 3 / (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke + Hbv.Holzbalken.Balkenhoehe + 10)

        Dim Lambda As Double
        ' One factor for both directions keeps the drawing undistorted, and the tighter direction
        ' governs.
        Lambda = Math.Min(Lambda_y, Lambda_x)

        ' Nullinie y planieren:
        y = CInt(TargetPicSize.Height / 10)

        gs.DrawRectangle(PenBlack, NullLinie_x, y, CInt(Lambda * Hbv.Stuetzweite), CInt(Lambda * Hbv.BetonPlatte.Plattendicke))
        ' The fill is inset by one pixel so the outline drawn just before it stays visible.
        gs.FillRectangle(BrushGray, NullLinie_x + 1, y + 1, CInt(Lambda * Hbv.Stuetzweite) - 1, CInt(Lambda * Hbv.BetonPlatte.Plattendicke) - 1)

        Dim Schwerlinie_y As Integer
        ' Setzen Schwerlinie der Betonplatte im ersten Feld
        Schwerlinie_y = CInt(y + Lambda * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke / 2))
        ' y now marks the beam top.
        y = CInt(y + Lambda * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke))
        gs.DrawLine(PenDashDot, NullLinie_x, Schwerlinie_y, CInt(NullLinie_x + Lambda * Hbv.Stuetzweite + 3), Schwerlinie_y)


        ' Holzbalken: richtig skaliert
        BalkenRechteck = New RectangleF(CSng(NullLinie_x), CSng(y), CSng(Lambda * Hbv.Stuetzweite), CSng(Lambda * Hbv.Holzbalken.Balkenhoehe))
        stringFormat.Alignment = StringAlignment.Center
        stringFormat.LineAlignment = StringAlignment.Center

        gs.DrawRectangle(PenBlack, NullLinie_x, y, CInt(Lambda * Hbv.Stuetzweite), CInt(Lambda * Hbv.Holzbalken.Balkenhoehe))
        gs.FillRectangle(BurlyWoodBrush, NullLinie_x + 1, y + 1, CInt(Lambda * Hbv.Stuetzweite) - 1, CInt(Lambda * Hbv.Holzbalken.Balkenhoehe) - 1)

        ' Auflagerpunkte zeichnen
        ' y-Position NullLinie zurückstellen damit alles auf NullLinie zeichnet
        y = CInt(y - Lambda * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke))
        ' Betonauflager: 50mm angenommen
        gs.FillRectangle(BrushGray, CInt(NullLinie_x - Lambda * 50), y, CInt(Lambda * 50), CInt(Lambda * Hbv.BetonPlatte.Plattendicke))
        ' The right support starts one pixel past the span end, next to the slab drawn above.
        gs.FillRectangle(BrushGray, CInt(NullLinie_x + 1 + Lambda * Hbv.Stuetzweite), y, CInt(Lambda * 50), CInt(Lambda * Hbv.BetonPlatte.Plattendicke))

        'y-Pos. Holzbalken
        y = CInt(y + Lambda * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke))

        ' Timber support blocks at beam level, also 50 units wide, placed like the concrete blocks
        ' above.
        gs.FillRectangle(BurlyWoodBrush, CInt(NullLinie_x - Lambda * 50), y, CInt(Lambda * 50), CInt(Lambda * Hbv.Holzbalken.Balkenhoehe))
        gs.FillRectangle(BurlyWoodBrush, CInt(NullLinie_x + 1 + Lambda * Hbv.Stuetzweite), y, CInt(Lambda * 50), CInt(Lambda * Hbv.Holzbalken.Balkenhoehe))

        ' Zeichnen der Auflagerlinie
        gs.DrawLine(PenDashDot, CInt(NullLinie_x), 0, CInt(NullLinie_x), CInt(TargetPicSize.Height - 10))
        gs.DrawLine(PenDashDot, CInt(NullLinie_x + Lambda * Hbv.Stuetzweite), 0, CInt(NullLinie_x + Lambda * Hbv.Stuetzweite), CInt(TargetPicSize.Height - 10))


        ' Betonplatte zeichnen
        y = CInt(y - Lambda * Hbv.Schalungsdicke)

        ' Zeichnen der diversen Verbindungspunkte !

        Dim AbstandAnfangWurzel As Double = 0
        Dim IndexAnfangWurzel As Integer = 0
        Dim AbstandEndeWurzel As Double = 0
        Dim IndexEndeWurzel As Integer = 0
        Dim FlankenAnzahl As Integer = 0

        ' Listen erstellen
        Dim VerbindungsListeVB As New ArrayList
        Dim VerbindungsListeNA As New ArrayList

        ' die Verbindungliste löschen (sonst kanns 2mal eingetragen / gezeichnet werden)
        Dim VerbinderArray_LiNa As VerbundSchraube

        ' Type of the first connector: 135_45, unless the left support is flagged below for
        ' different screwing.
        Dim EinschraubwinkelType_LiNa As [Enum] = Enums.Einschraubwinkel.SOLLAVO_135_45
        Dim EinschraubwinkelType_ReNa As [Enum] = Enums.Einschraubwinkel.SOLLAVO_135_45

        If Hbv.Schubfuge.AuflagerLinksAnders Then EinschraubwinkelType_LiNa = Enums.Einschraubwinkel.SOLLAVO_90_45_links
        If Hbv.Schubfuge.AuflagerRechtsAnders Then EinschraubwinkelType_ReNa = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts

        VerbindungsListeVB.Clear()
        VerbindungsListeNA.Clear()
        ' Reihen
        VerbinderArray_LiNa.VerbinderNummer = 1
        ' The first connector sits this far from the left support: 80 units, or 180 for
        ' SOLLAVO_VB_165. In symmetric mode it is also the minimum clear distance to midspan.
        Select Case Hbv.Schubfuge.Verbindertyp.SchraubenTyp
            Case Enums.Verbindertyp.SOLLAVO_VB_100
                Mittellinie_Dicke = 80
            Case Enums.Verbindertyp.SOLLAVO_VB_165
                Mittellinie_Dicke = 180
            Case Else
                Mittellinie_Dicke = 80
        End Select

        ' VerbinderArray_LiNa is reused for every entry. VerbundSchraube must be a value type
        ' here, since its fields are set without New. Each Add therefore stores a boxed copy that
        ' later changes do not touch.
        VerbinderArray_LiNa.AbsolutPosition = Mittellinie_Dicke
        VerbinderArray_LiNa.Typ = CType(EinschraubwinkelType_LiNa, Enums.Einschraubwinkel)

        VerbindungsListeVB.Add(VerbinderArray_LiNa)

        ' Rechte Seite - Linke Seite
        Dim i_Nagel As Integer
        ' Zone i_Nagel ends at i_Nagel × VB_Bereichlaenge and uses spacing VB_Anordnung(i_Nagel −
        ' 1). A step is taken only while the new position stays strictly below the zone end. For
        ' example, start 80, zone length 500 and spacings 100 then 150 give 180, 280, 380, 480,
        ' then 630, 780, 930.
        For i_Nagel = 1 To 10
            While (VerbinderArray_LiNa.AbsolutPosition + Hbv.Schubfuge.VB_Anordnung(CInt(i_Nagel - 1)) < i_Nagel * Hbv.Schubfuge.VB_Bereichlaenge)
                VerbinderArray_LiNa.VerbinderNummer += 1
                VerbinderArray_LiNa.AbsolutPosition += (Hbv.Schubfuge.VB_Anordnung(CInt(i_Nagel - 1)))
                ' Schrauben im Auflagerbereich senkrecht
                If (Hbv.Schubfuge.AuflagerLinksAnders And VerbinderArray_LiNa.AbsolutPosition < Hbv.Schubfuge.LaengeSenkrechtschraubung) Then
                    VerbinderArray_LiNa.Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_links
                ElseIf (Hbv.Schubfuge.AuflagerRechtsAnders And VerbinderArray_LiNa.AbsolutPosition > Hbv.Stuetzweite - Hbv.Schubfuge.LaengeSenkrechtschraubung) Then
                    VerbinderArray_LiNa.Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                Else
                    VerbinderArray_LiNa.Typ = Enums.Einschraubwinkel.SOLLAVO_135_45
                End If
                VerbindungsListeVB.Add(VerbinderArray_LiNa)
            End While
        Next i_Nagel


        ' Verbinder verteilung diversen Listen erstellen:

        ' Verschieben, damit die Verteilung mittig liegt
        Dim ShiftAbstandWurzel As Double = 0
        Dim IndexLetzterVerbinder As Integer

        IndexLetzterVerbinder = VerbindungsListeVB.Count - 1
        ' Shift that makes the gap before the first connector equal the gap after the last: half
        ' the total free length minus the current first position. For example, span 5000, first 80
        ' and last 4880 give 0.5×(5000−4880+80)−80 = 20, so the connectors then run from 100 to
        ' 4900.
        ShiftAbstandWurzel = (0.5 * (Hbv.Stuetzweite - CType(VerbindungsListeVB.Item(IndexLetzterVerbinder), VerbundSchraube).AbsolutPosition + CType(VerbindungsListeVB.Item(0), VerbundSchraube).AbsolutPosition) - CType(VerbindungsListeVB.Item(0), VerbundSchraube).AbsolutPosition)

        Dim VerbundSchraubeRechts As VerbundSchraube
        ' Shifted copies keep their numbers and types; the new list then replaces
        ' VerbindungsListeVB.
        For Each VerbundSchraubeLinks As VerbundSchraube In VerbindungsListeVB
            VerbundSchraubeRechts.AbsolutPosition = VerbundSchraubeLinks.AbsolutPosition + ShiftAbstandWurzel
            VerbundSchraubeRechts.Typ = VerbundSchraubeLinks.Typ
            VerbundSchraubeRechts.VerbinderNummer = VerbundSchraubeLinks.VerbinderNummer
            VerbindungsListeNA.Add(VerbundSchraubeRechts)
        Next VerbundSchraubeLinks

        VerbindungsListeVB.Clear()
        VerbindungsListeVB = VerbindungsListeNA

        ' Anpassung wenn symmetirsche Verteilung:
        If Hbv.Schubfuge.Symmetrisch Then
            ' Symmetric mode keeps only connectors before midspan that leave at least
            ' Mittellinie_Dicke to it, then mirrors them about half the span. MaxAbstand is
            ' rounded by CInt. For example, with span 5000 and Mittellinie_Dicke 80, a connector
            ' at 2400 is kept (100 ≥ 80) and mirrored to 2600, while one at 2450 is dropped.
            Dim VerbinderListe As New ArrayList
            Dim VerbinderListeNull As New ArrayList
            Dim MaxAbstand As Double
            Dim VerbinderNr As Integer

            Dim VerbundschraubeNull As VerbundSchraube

            Dim i_Verb As Integer

            ' Maximaler Abstand
            MaxAbstand = CInt(Hbv.Stuetzweite / 2)
            VerbinderListe.Clear()
            VerbinderListeNull.Clear()
            ' Liste erstellt
            For Each VerbundschraubeNull In VerbindungsListeVB
                If (VerbundschraubeNull.AbsolutPosition < MaxAbstand And MaxAbstand - VerbundschraubeNull.AbsolutPosition >= Mittellinie_Dicke) Then
                    VerbinderListe.Add(VerbundschraubeNull)
                End If
            Next VerbundschraubeNull

            ' Letzte Nr
            VerbinderNr = CType(VerbinderListe(VerbinderListe.Count - 1), VerbundSchraube).VerbinderNummer
            ' Walking the kept list backwards makes the mirrored positions ascend, with numbering
            ' continuing from the last kept number. At least one connector must pass the filter;
            ' otherwise reading index −1 just above raises an exception.
            For i_Verb = VerbinderListe.Count - 1 To 0 Step -1
                Dim VerbinderNull As New VerbundSchraube
                Dim VerbindungsAbstandNull As Double
                ' Hälfte(Anfang) (Ende)           Absoluter Abstand
                VerbindungsAbstandNull = (Hbv.Stuetzweite / 2 - CType(VerbinderListe(i_Verb), VerbundSchraube).AbsolutPosition)

                VerbinderNull.VerbinderNummer = VerbinderNr + 1
                ' Mirror image: midspan plus the distance by which the kept connector lies before
                ' it.
                VerbinderNull.AbsolutPosition = CSng(Hbv.Stuetzweite / 2 + VerbindungsAbstandNull)

                ' Only SOLLAVO_90_45_links maps to SOLLAVO_90_45_rechts; every other type mirrors to
                ' SOLLAVO_135_45.
                If (CType(VerbinderListe(i_Verb), VerbundSchraube).Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_links) Then
                    VerbinderNull.Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                Else
                    VerbinderNull.Typ = Enums.Einschraubwinkel.SOLLAVO_135_45
                End If

                VerbinderListeNull.Add(VerbinderNull)
                VerbinderNr += 1

            Next i_Verb

            ' The list is rebuilt as the kept left half followed by the mirrored right half, so
            ' positions stay ascending.
            VerbindungsListeVB.Clear()
            ' Diverse Listen einpflegen
            ' Positive (InstortPos)
            For Each VerbundschraubeNull In VerbinderListe
                VerbundSchraubeRechts = CType(VerbundschraubeNull, VerbundSchraube)
                VerbindungsListeVB.Add(VerbundSchraubeRechts)
            Next VerbundschraubeNull
            ' Negative (InStortNeg)
            Dim VerbinderNeg As VerbundSchraube
            For Each VerbinderNeg In VerbinderListeNull
                VerbundSchraubeRechts = CType(VerbinderNeg, VerbundSchraube)
                VerbindungsListeVB.Add(VerbundSchraubeRechts)
            Next VerbinderNeg
        End If

        ' Varianten Verbindung:
        ' Schray 100
        ' Schrauben 165
        Dim SOLLAVOVerbinder As SOLLAVOVerbinderDraw

        ' The drawer is chosen with the same screw-type mapping as Mittellinie_Dicke, and other
        ' types fall back to the VB_100 drawer.
        Select Case Hbv.Schubfuge.Verbindertyp.SchraubenTyp
            Case Enums.Verbindertyp.SOLLAVO_VB_100
                SOLLAVOVerbinder = New SOLLAVOVerbinderDraw_VB100
            Case Enums.Verbindertyp.SOLLAVO_VB_165
                SOLLAVOVerbinder = New SOLLAVOVerbinderDraw_VB165
            Case Else
                SOLLAVOVerbinder = New SOLLAVOVerbinderDraw_VB100
        End Select

        ' Über Liste alle verbinder durchgehen
        Dim VerbindePosition As PointF
        VerbindePosition = New PointF
        ' All connectors share the slab-underside y. Only X changes: NullLinie_x plus position
        ' times Lambda, rounded to whole pixels.
        VerbindePosition.Y = y
        Dim VerbinderSchraube As VerbundSchraube

        ' In paired mode, orientation ignores the shear flow. 135_45 draws +45 and −45, and the
        ' 90_45 types draw one inclined and one vertical screw. Every type counts as two screws
        ' per position and row.
        If Hbv.VerbinderKonfiguration.VerbinderPaarweise Then
            ' Schrauben werden paarweise jeweils eingedreht
            For Each VerbinderSchraube In VerbindungsListeVB
                ' nur noch eine VerbinderAnzahl weil immer paarweise eingebaut
                VerbindePosition.X = CType(NullLinie_x + VerbinderSchraube.AbsolutPosition * Lambda, Integer)
                ' Zeichnen des jeweiligen Schraubentyps
                Select Case VerbinderSchraube.Typ
                    Case Enums.Einschraubwinkel.SOLLAVO_135_45
                        SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 45, Color.Black)
                        SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, -45, Color.Black)
                    Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                        SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 45, Color.Black)
                        ' Senkrecht
                        SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 0, Color.Black)
                    Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                        SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, -45, Color.Black)
                        ' Senkrecht
                        SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 0, Color.Black)
                End Select
            Next VerbinderSchraube

            ' rechnet sich aus: Anzahl Verbinder Anzahl Reihen weil immer paarweise (Anzahl * 2)
            anz = VerbindungsListeVB.Count * Hbv.VerbinderKonfiguration.Verbinderreihen * 2
        Else
            ' Bereich festlegen, in welchem die Querkraft keine Zugkraft sondern eine Stossbelastung generiert:
            ' Intervall: Stützweite / 200
            Dim Querkraftintervall As Single
            ' Shear flow is sampled in steps of a two-hundredth of the span. Each position divided
            ' by this interval, rounded, indexes Schnittgroessen_t0. For example, span 5000 gives
            ' 25, so a connector at 2600 reads index 104.
            Querkraftintervall = CSng(Hbv.Stuetzweite / 200)
            Dim punkte As Integer

            punkte = 0
            anz = 0

            For Each VerbinderSchraube In VerbindungsListeVB
                ' Bestimmen der Punkten in folge Querkraftverlauf

                VerbindePosition.X = CType(NullLinie_x + VerbinderSchraube.AbsolutPosition * Lambda, Integer)

                ' Punkte // Reihen bestimmen
                punkte = CType((VerbinderSchraube.AbsolutPosition) / Querkraftintervall, Integer)

                ' Obere Seite zieht:
                ' Untere Seite zieht:
                If (Hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Schubfluss.Schnittgroessen_t0(CInt(punkte)).Schubfluss < 0) Then
                    ' Zug unten
                    ' Zeichnen der jeweiligen Type
                    Select Case VerbinderSchraube.Typ
                        ' Only 135_45 depends on the sign: negative shear flow draws it at +45,
                        ' zero or positive at −45, and it counts one screw. The 90_45 types draw
                        ' the same pair in both branches and count two. The sum is multiplied by
                        ' the row count afterwards.
                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 45, Color.Black)
                            ' Zähler Schraube +1
                            anz += 1
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 45, Color.Black)
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 0, Color.Black)
                            anz += 2
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, -45, Color.Black)
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 0, Color.Black)
                            anz += 2
                    End Select
                Else
                    ' Zug oben
                    Select Case VerbinderSchraube.Typ
                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, -45, Color.Black)
                            ' Zähler Schraube +1
                            anz += 1
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 45, Color.Black)
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 0, Color.Black)
                            anz += 2
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, -45, Color.Black)
                            SOLLAVOVerbinder.Draw(gs, VerbindePosition, CSng(Lambda), 1, 0, Color.Black)
                            anz += 2
                    End Select

                End If

            Next VerbinderSchraube
            ' rechnet sich aus: Anzahl Verbinder Anzahl Reihen
            anz *= Hbv.VerbinderKonfiguration.Verbinderreihen
        End If

        ' Beschriftung mit Anzahl Schrauben
        gs.DrawString(Sprachdaten.Lbl_Verbinder_BeschriftungaktuelleAnzahl & " " & anz.ToString("0"), Font, BrushBlack, 0, 0)

        ' Abstand berechnen zwischen dennen:
        ' Liste der möglichen Abstände erstellen:

        Dim AbstandListe(VerbindungsListeVB.Count - 1) As Double
        Dim i_Abstand As Integer
        i_Abstand = 0

        For Each VerbinderSchraube In VerbindungsListeVB
            AbstandListe(i_Abstand) = VerbinderSchraube.AbsolutPosition
            i_Abstand += 1
        Next VerbinderSchraube

        Dim AbstandEffektiv As New ArrayList
        Dim MassText_AbstandTxt As New ArrayList

        Dim MassSchritt As Double
        ' MassSchritt starts as the first spacing. With a single connector, AbstandListe(1) does
        ' not exist and the catch uses the first position instead.
        Try
            MassSchritt = AbstandListe(1) - AbstandListe(0)
        Catch
            MassSchritt = AbstandListe(0)
        End Try

        Dim MassAnzahlGesamt As Integer
        MassAnzahlGesamt = 1

        ' AbstandEffektiv collects segment boundaries: 0, the first connector, each connector
        ' where the spacing changes, the last connector and the span. MassText_AbstandTxt holds
        ' one label per segment. The label is empty for the two end gaps and "count x spacing" for
        ' each run of equal spacing.
        AbstandEffektiv.Clear()
        MassText_AbstandTxt.Clear()
        ' erster Abstand ist:
        AbstandEffektiv.Add(0.0)
        AbstandEffektiv.Add(AbstandListe(0))
        MassText_AbstandTxt.Add("")

        ' alle Schritte finden
        Dim i As Integer
        ' A run is closed at connector i when the next spacing differs from the current one,
        ' compared exactly as Doubles. For example, positions 100, 200, 300, 450, 600, 750 give
        ' boundaries 0, 100, 300, 750, span, with labels "", "2 x 100", "3 x 150", "".
        For i = 1 To VerbindungsListeVB.Count - 2
            If AbstandListe(i + 1) - AbstandListe(i) <> MassSchritt Then
                AbstandEffektiv.Add(AbstandListe(i))
                MassText_AbstandTxt.Add(MassAnzahlGesamt.ToString("0") & " x " & MassSchritt.ToString("0"))
                MassSchritt = AbstandListe(i + 1) - AbstandListe(i)
                MassAnzahlGesamt = 1
            Else
                MassAnzahlGesamt += 1
            End If
        Next

        AbstandEffektiv.Add(AbstandListe(VerbindungsListeVB.Count - 1))
        MassText_AbstandTxt.Add(MassAnzahlGesamt.ToString("0") & " x " & MassSchritt.ToString("0"))

        ' letzte Masslinie erzeugen
        AbstandEffektiv.Add(Hbv.Stuetzweite)
        MassText_AbstandTxt.Add("")


        ' The dimension rows are placed below the beam's bottom edge.
        y = CInt(y + Lambda * Hbv.Holzbalken.Balkenhoehe)

        ' vermaszen
        Dim i_Mass As Integer

        ' Each segment gets two dimension rows: the run label at offset Lambda×100 and the
        ' segment's actual length at offset Lambda×300.
        For i_Mass = 0 To AbstandEffektiv.Count - 2
            MassLinie.show(gs, Font, NullLinie_x + Lambda * CType(AbstandEffektiv(i_Mass), Double), y, NullLinie_x + Lambda * CType(AbstandEffektiv(CInt(i_Mass + 1)), Double), y, CStr(MassText_AbstandTxt(i_Mass)), MaszLinie.Place.Unten, Lambda * 100, Color.Black)
            MassText = (CType(AbstandEffektiv(CInt(i_Mass + 1)), Double) - CType(AbstandEffektiv(CInt(i_Mass)), Double)).ToString("0")
            MassLinie.show(gs, Font, NullLinie_x + Lambda * CType(AbstandEffektiv(i_Mass), Double), y, NullLinie_x + Lambda * CType(AbstandEffektiv(CInt(i_Mass + 1)), Double), y, CStr(MassText), MaszLinie.Place.Unten, Lambda * 300, Color.Black)
        Next

        ' Only objects created here are disposed; the Graphics passed in stays with the caller.
        BurlyWoodBrush.Dispose()
        BrushGray.Dispose()
        BrushBlack.Dispose()
        PenBlack.Dispose()
        PenDashDot.Dispose()
        Font.Dispose()
        stringFormat.Dispose()

    End Sub

End Class
End Namespace
