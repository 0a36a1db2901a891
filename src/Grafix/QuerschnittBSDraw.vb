' Draws a to-scale sketch of a timber–concrete composite cross-section under fire onto a
' caller-supplied Graphics. It shows the concrete slab, the formwork layer, the timber beam with
' its charred rim and residual section, the shear connectors, dimension lines and labels. One
' scale factor and a top-left anchor (msNull) are computed first. A moving L/H cursor then walks
' down the layers and across the beam width. The charring depth comes from a Brandschutz object
' built from the same HBV. All drawing is skipped until MainForm reports it is initialized, and
' every brush, pen, font and format created here is disposed at the end.
Option Strict Off
Option Explicit On

Imports BradaVan.Hbv.Enums.Verbindertyp
Imports BradaVan.Hbv.Enums.StatischesSystem

Namespace Grafix
Public Class QuerschnittBSDraw
    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As System.Drawing.Size, ByVal Graphics As System.Drawing.Graphics, ByVal FeuerWiderstandsdauer As Integer)


        ' When the main form is not initialized, nothing is drawn, not even the white background.
        If (MainForm.FlagInitialized) Then

            Dim g As System.Drawing.Graphics
            Dim feuerwiderstand As Integer
            g = Graphics
            feuerwiderstand = FeuerWiderstandsdauer
            With g

                ' ClearType grid fitting keeps the 7-pt labels readable, and the clear wipes any
                ' earlier sketch because the whole picture is redrawn on each call.
                .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                .Clear(Color.White)

                Dim txt As String
                Dim txtAbbrand As String = MainForm.Sprache.Abbrandtiefe
                Dim txtResQuer As String = MainForm.Sprache.Restquerschnitt

                'Stringformate
                Dim txtFormat As New StringFormat()
                ' Right-aligned, top-aligned text puts the slab label over the slab's right end,
                ' because its rectangle starts 12 px above the slab.
                txtFormat.Alignment = StringAlignment.Far
                txtFormat.LineAlignment = StringAlignment.Near

                Dim msNull As Point                                        'Top-Left Punkt der Darstellung
                ' Starts as an empty rectangle; its X, Y, Width and Height are set before each
                ' DrawString.
                Dim txtRec As RectangleF = Nothing                         'Rechteck für Kennzeichnung darstellen

                'Brushes
                Dim holzBrush As Brush = New SolidBrush(Color.BurlyWood)
                Dim restHolzBrush As Brush = New SolidBrush(Color.Black)
                Dim plattenBrush As Brush = New SolidBrush(Color.Gray)
                Dim schalung As Brush = New SolidBrush(Color.SaddleBrown)
                Dim brandBrush As Brush = New SolidBrush(Color.Red)

                'Pens
                Dim blackPen As Pen = New Pen(Color.Black)
                Dim skizzenLinie As Pen = New Pen(Color.Black, 3)

                'Fonts
                Dim fontNorm As Font = New Font("Arial", 7)
                Dim margin As MaszLinie = New MaszLinie

                Dim L As Single, H As Single

                Dim verbinderListe As ArrayList = New ArrayList()

                Dim pf1, pf2 As PointF

                ' A zero span is replaced by 1 on HBV itself, before the Brandschutz object below
                ' is built from that same HBV.
                if HBV.Stuetzweite = 0 then HBV.Stuetzweite = 1

                ' Pixels per millimetre is the smaller of two limits: the slab width may use 70%
                ' of the picture width, and the total depth may use 50% of the picture height.
                ' Example: a 700×400 picture with a 1000 mm slab and 100+20+200 mm depth gives
                ' min(0.49, 0.625) = 0.49.
                Dim horizontalskala As Double = Math.Min(0.7 * TargetPicSize.Width / HBV.BetonPlatte.EffPlattenbreite, 0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))
                ' Centres the slab horizontally, so msNull.X is the slab's left edge.
                msNull.X = CInt(TargetPicSize.Width / 2) - CInt(horizontalskala * HBV.BetonPlatte.EffPlattenbreite / 2)
                ' The vertical anchor sits above the picture centre (height/2.3) and is raised by
                ' half the scaled depth plus 40 mm, which leaves room below the beam for the
                ' dimension lines.
                msNull.Y = CInt(TargetPicSize.Height / 2.3) - CInt(horizontalskala * ((HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe + 40.0) / 2))

                'Beton
                L = msNull.X : H = msNull.Y
                ' Outline first, then a fill offset by 1 px on the top and left and shrunk by 1
                ' px, so the black border stays visible. The same pattern repeats for each layer.
                .DrawRectangle(blackPen, L, H, CInt(horizontalskala * HBV.BetonPlatte.EffPlattenbreite), CInt(horizontalskala * HBV.BetonPlatte.Plattendicke))
                .FillRectangle(plattenBrush, L + 1, H + 1, CInt(horizontalskala * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(horizontalskala * HBV.BetonPlatte.Plattendicke) - 1)

                txtRec.X = L
                txtRec.Y = H - 12
                txtRec.Width = CSng(horizontalskala * HBV.BetonPlatte.EffPlattenbreite)
                txtRec.Height = CSng(horizontalskala * HBV.BetonPlatte.Plattendicke)
                ' Label text is grade plus effective width/thickness in mm; it is drawn into the
                ' rectangle set just above.
                txt = HBV.BetonPlatte.Festigkeitsklasse & " b/h = " & CStr(HBV.BetonPlatte.EffPlattenbreite) & "/" & CStr(HBV.BetonPlatte.Plattendicke) & " mm"
                .DrawString(txt, fontNorm, restHolzBrush, txtRec, txtFormat)

                ' Schalung
                .DrawRectangle(blackPen, L, H + CInt(horizontalskala * HBV.BetonPlatte.Plattendicke), CInt(horizontalskala * HBV.BetonPlatte.EffPlattenbreite), CInt(horizontalskala * HBV.Schalungsdicke))
                ' The formwork band lies directly under the slab and spans the full effective slab
                ' width.
                .FillRectangle(schalung, L + 1, H + 1 + CInt(horizontalskala * HBV.BetonPlatte.Plattendicke), CInt(horizontalskala * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(horizontalskala * HBV.Schalungsdicke) - 1)

                ' Abbrandtiefe (charring depth, mm) from this object drives the red zones, the
                ' residual section, the label and the red dimension lines.
                Dim brandschutzDaten As New Brandschutz(HBV)
                ' When the formwork is thicker than the charring depth, only its bottom
                ' Abbrandtiefe is painted red; otherwise the full formwork thickness is. Each red
                ' strip runs from a slab edge inward to the beam and overlaps the beam by
                ' Abbrandtiefe.
                If (HBV.Schalungsdicke > brandschutzDaten.Abbrandtiefe) Then
                    'Brandfläche
                    .FillRectangle(brandBrush, L + 1, H + 1 + CInt(horizontalskala * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke - brandschutzDaten.Abbrandtiefe)), CInt(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2 + brandschutzDaten.Abbrandtiefe)), CInt(horizontalskala * brandschutzDaten.Abbrandtiefe) - 1)
                    .FillRectangle(brandBrush, L + CInt(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 + HBV.Holzbalken.Balkenbreite / 2 - brandschutzDaten.Abbrandtiefe)), H + 1 + CInt(horizontalskala * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke - brandschutzDaten.Abbrandtiefe)), CInt(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2 + brandschutzDaten.Abbrandtiefe - 1)), CInt(horizontalskala * brandschutzDaten.Abbrandtiefe) - 1)
                Else
                    'Brandfläche
                    .FillRectangle(brandBrush, L + 1, H + 1 + CInt(horizontalskala * HBV.BetonPlatte.Plattendicke), CInt(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2 + brandschutzDaten.Abbrandtiefe)), CInt(horizontalskala * HBV.Schalungsdicke) - 1)
                    .FillRectangle(brandBrush, L + CInt(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 + HBV.Holzbalken.Balkenbreite / 2 - brandschutzDaten.Abbrandtiefe)), H + 1 + CInt(horizontalskala * HBV.BetonPlatte.Plattendicke), CInt(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2 + brandschutzDaten.Abbrandtiefe)), CInt(horizontalskala * HBV.Schalungsdicke) - 1)
                End If

                'Holzquerschnitt
                L += CInt(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2)) : H += CInt(horizontalskala * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))
                ' The cursor now sits at the beam's top-left corner: half the slab/beam width
                ' difference in from the slab edge, below slab and formwork.
                .DrawRectangle(blackPen, L, H, CInt(horizontalskala * HBV.Holzbalken.Balkenbreite), CInt(horizontalskala * HBV.Holzbalken.Balkenhoehe))
                ' The whole beam is filled red first, so whatever the wood fill below leaves
                ' uncovered shows as the charred zone.
                .FillRectangle(brandBrush, L + 1, H + 1, CInt(horizontalskala * HBV.Holzbalken.Balkenbreite) - 1, CInt(horizontalskala * HBV.Holzbalken.Balkenhoehe) - 1)
                ' The residual section is inset by Abbrandtiefe on both sides and at the bottom,
                ' but not at the top under the formwork. Example: b/h = 100/200 with 30 mm
                ' charring leaves a 40/170 core.
                .FillRectangle(holzBrush, L + 1 + CSng(horizontalskala * brandschutzDaten.Abbrandtiefe), H + 1, CInt(horizontalskala * (HBV.Holzbalken.Balkenbreite - 2 * brandschutzDaten.Abbrandtiefe)) - 1, CInt(horizontalskala * (HBV.Holzbalken.Balkenhoehe - brandschutzDaten.Abbrandtiefe)) - 1)

                'Abbrandtiefe + Restquerschnitt
                txtFormat.Alignment = StringAlignment.Center
                txtFormat.LineAlignment = StringAlignment.Center
                ' The label box starts at the beam's centre line and is half a slab wide, with
                ' centred text; the text therefore sits over the beam's right half and beside it.
                txtRec.X = L + CInt(horizontalskala * (HBV.Holzbalken.Balkenbreite / 2)) : txtRec.Y = H
                txtRec.Width = CSng(horizontalskala * HBV.BetonPlatte.EffPlattenbreite / 2) : txtRec.Height = CSng(horizontalskala * HBV.Holzbalken.Balkenhoehe)
                ' The residual dimensions are computed with the same formulas the fill above uses
                ' (b − 2·d, h − d).
                txt = txtAbbrand & ": " & CStr(brandschutzDaten.Abbrandtiefe) & " mm" & vbCrLf & txtResQuer & " b/h = " & CStr(HBV.Holzbalken.Balkenbreite - 2 * brandschutzDaten.Abbrandtiefe) & "/" & CStr(HBV.Holzbalken.Balkenhoehe - brandschutzDaten.Abbrandtiefe) & " mm"
                .DrawString(txt, fontNorm, restHolzBrush, txtRec, txtFormat)

                'Verbinder (Draw)
                Dim schubfugeVerbinder As SOLLAVOVerbinderDraw = New SOLLAVOVerbinderDraw_VB100()

                ' Types other than the two listed keep the VB_100 drawer created above.
                Select Case (HBV.Schubfuge.Verbindertyp.SchraubenTyp)
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        schubfugeVerbinder = New SOLLAVOVerbinderDraw_VB100
                    Case Enums.Verbindertyp.SOLLAVO_VB_165
                        schubfugeVerbinder = New SOLLAVOVerbinderDraw_VB165
                End Select
                ' Moving up by the formwork thickness puts the connector reference line at the
                ' underside of the slab.
                H -= CInt(horizontalskala * HBV.Schalungsdicke)

                'Verbinderliste erstellen & löschen
                verbinderListe.Clear()
                Dim verbinderRec As New PointF

                Dim lbls, lblsNew As Double
                Dim verbinderFarbe As Color
                Dim lowBoundAbsolute, highBoundAbsolute As Single

                ' Rows are placed left to right across the beam width. lbls is the edge distance
                ' to the first connector and lblsNew is the gap between rows, both in mm.
                Dim verbinderAnzahl_Reihen As Integer = HBV.VerbinderKonfiguration.Verbinderreihen

                ' In fire-optimized mode the rows are packed around the beam centre with a fixed
                ' 20 mm gap. Example: paired, 2 rows, b = 160 gives lbls = (160 − 40 − 20)/2 = 50,
                ' with pairs at 50/70 and 90/110, leaving 50 mm on the right.
                If HBV.Schubfuge.VerbinderBrandschutzOptimiert = True Then

                    lblsNew = 20
                    If HBV.VerbinderKonfiguration.Verbinderreihen = 1 Then
                        If HBV.VerbinderKonfiguration.VerbinderPaarweise = True Then
                            lbls = (HBV.Holzbalken.Balkenbreite - lblsNew) / 2
                        Else
                            lbls = HBV.Holzbalken.Balkenbreite / 2
                        End If
                    Else
                        If HBV.VerbinderKonfiguration.VerbinderPaarweise = True Then
                            lbls = (HBV.Holzbalken.Balkenbreite - HBV.VerbinderKonfiguration.Verbinderreihen * lblsNew - (HBV.VerbinderKonfiguration.Verbinderreihen - 1) * lblsNew) / 2
                        Else
                            lbls = (HBV.Holzbalken.Balkenbreite - (HBV.VerbinderKonfiguration.Verbinderreihen - 1) * lblsNew) / 2
                        End If
                    End If
                Else


                    ' überprüfen, ob Rand eingehalten wird (Minimun 30 mm)
                    If HBV.VerbinderKonfiguration.VerbinderPaarweise = True Then
                        ' Without optimization the free width is split into n + 1 equal gaps, with
                        ' a pair counting 20 mm of width. Example: paired, 2 rows, b = 160 gives
                        ' (160 − 40)/3 = 40.
                        lblsNew = (HBV.Holzbalken.Balkenbreite - (HBV.VerbinderKonfiguration.Verbinderreihen * 20.0F)) / (HBV.VerbinderKonfiguration.Verbinderreihen + 1)  ' <<< Berechnung Rand
                    Else
                        lblsNew = (HBV.Holzbalken.Balkenbreite) / (HBV.VerbinderKonfiguration.Verbinderreihen + 1)  ' <<< Berechnung Rand
                    End If

                    lbls = lblsNew

                    ' An edge distance under 30 mm is raised to 30, and the row gap is recomputed
                    ' from the remaining width over the n − 1 gaps between rows.
                    If lbls < 30 Then       ' falls Rand < 30 mm, Rand festlegen und Verbinderreihenabstand anpassen
                        lbls = 30

                        ' Verbinderreihenabstand berechnen
                        If HBV.VerbinderKonfiguration.VerbinderPaarweise = True Then
                            lblsNew = (HBV.Holzbalken.Balkenbreite - 2 * lbls - (HBV.VerbinderKonfiguration.Verbinderreihen * 20.0F)) / (HBV.VerbinderKonfiguration.Verbinderreihen - 1)
                        Else
                            lblsNew = (HBV.Holzbalken.Balkenbreite - 2 * lbls) / (HBV.VerbinderKonfiguration.Verbinderreihen - 1)
                        End If

                        ' überprüfen, ob Verbinderanzahl zu groß ist (Mindestabstand Verbinderreihen = 20 mm)
                        If lblsNew < 20 Then
                            ' If even that gap drops below 20 mm, fixed values of 30/20 are used,
                            ' and the last rows may then lie past the beam's right edge. Example:
                            ' b = 100, 4 single rows gives 20 → 30 edge, 13.3 gap → 30/20, with
                            ' connectors at 30…90.
                            lbls = 30
                            lblsNew = 20
                        End If
                    End If
                End If


                ' Pixel x-positions of the residual section's left and right edges, measured from
                ' the beam's left edge before L moves on.
                lowBoundAbsolute = L + CSng(horizontalskala * brandschutzDaten.Abbrandtiefe)
                highBoundAbsolute = L + CSng(horizontalskala * (HBV.Holzbalken.Balkenbreite - brandschutzDaten.Abbrandtiefe))
                ' L advances from the beam's left edge to the first connector.
                L += CInt(horizontalskala * lbls)

                Dim vLine As Double

                ' In paired mode each row adds two points 20 mm apart, and the cursor advances by
                ' gap + 20. The gap is therefore measured from the second connector of one pair to
                ' the first of the next.
                If (HBV.VerbinderKonfiguration.VerbinderPaarweise) Then
                    For i As Int32 = 0 To verbinderAnzahl_Reihen - 1
                        verbinderRec.X = L
                        verbinderRec.Y = H
                        verbinderListe.Add(verbinderRec)
                        verbinderRec.X = verbinderRec.X + CSng(horizontalskala * 20)
                        verbinderListe.Add(verbinderRec)
                        L += CSng(horizontalskala * (lblsNew + 20))
                    Next

                    ' The list holds pairs in order, so stepping by 2 reads each pair's two points
                    ' at cntv and cntv + 1.
                    For cntv As Int32 = 0 To verbinderListe.Count - 1 Step 2
                        If CType(verbinderListe.Item(cntv), PointF).X < lowBoundAbsolute Or CType(verbinderListe.Item(cntv + 1), PointF).X > highBoundAbsolute Then
                            verbinderFarbe = Color.Black
                        Else
                            verbinderFarbe = Color.Black
                        End If
                        schubfugeVerbinder.Draw(g, CType(verbinderListe.Item(cntv), PointF), CSng(horizontalskala), 0.707, 0, verbinderFarbe)
                        schubfugeVerbinder.Draw(g, CType(verbinderListe.Item(cntv + 1), PointF), CSng(horizontalskala), 0.707, 0, verbinderFarbe)
                    Next
                Else
                    ' In single mode there is one point per row, spaced by the row gap.
                    For i As Int32 = 0 To verbinderAnzahl_Reihen - 1
                        verbinderRec.X = L
                        verbinderRec.Y = H
                        verbinderListe.Add(verbinderRec)
                        L += CSng(horizontalskala * lblsNew)
                    Next

                    For cntv As Int32 = 0 To verbinderListe.Count - 1
                        If CType(verbinderListe.Item(cntv), PointF).X < lowBoundAbsolute Or CType(verbinderListe.Item(cntv), PointF).X > highBoundAbsolute Then
                            verbinderFarbe = Color.Black
                        Else
                            verbinderFarbe = Color.Black
                        End If
                        schubfugeVerbinder.Draw(g, CType(verbinderListe.Item(cntv), PointF), CSng(horizontalskala), 0.707, 0, verbinderFarbe)
                    Next
                End If

                'MESSLINIEN
                vLine = horizontalskala * 20 ' auf MasLinie.Vektor gelegt

                ' Slab width is dimensioned above the slab and thickness on its right; vLine, 20
                ' mm scaled, is the offset used for the red charring dimensions below.
                MaszLinie.show(g, fontNorm, msNull.X, msNull.Y, msNull.X + horizontalskala * HBV.BetonPlatte.EffPlattenbreite, msNull.Y, HBV.BetonPlatte.EffPlattenbreite.ToString(), MaszLinie.Place.Oben, 30, Color.Black)
                MaszLinie.show(g, fontNorm, msNull.X + horizontalskala * HBV.BetonPlatte.EffPlattenbreite, msNull.Y, msNull.X + horizontalskala * HBV.BetonPlatte.EffPlattenbreite, msNull.Y + horizontalskala * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString("0"), MaszLinie.Place.Rechts, 3, Color.Black)

                ' The formwork dimension is drawn on the left side only when the formwork exists.
                If (HBV.Schalungsdicke > 0) Then
                    MaszLinie.show(g, fontNorm, msNull.X, msNull.Y + horizontalskala * HBV.BetonPlatte.Plattendicke, msNull.X, msNull.Y + horizontalskala * (HBV.Schalungsdicke + HBV.BetonPlatte.Plattendicke), HBV.Schalungsdicke.ToString("0"), MaszLinie.Place.Links, 0, Color.Black)
                End If

                ' A red horizontal dimension of the charring depth starts at the beam's
                ' bottom-left corner.
                pf1.X = msNull.X + CSng(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
                pf1.Y = msNull.Y + CSng(horizontalskala * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))
                pf2.X = pf1.X + CSng(horizontalskala * brandschutzDaten.Abbrandtiefe)
                pf2.Y = pf1.Y
                MaszLinie.show(g, fontNorm, pf1.X, pf1.Y, pf2.X, pf2.Y, brandschutzDaten.Abbrandtiefe.ToString("0"), MaszLinie.Place.Unten, vLine, Color.Red)

                ' The same dimension at the bottom-right: the beam's left edge plus b − d,
                ' spanning d up to the right edge.
                pf1.X = msNull.X + CSng(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2 + HBV.Holzbalken.Balkenbreite - brandschutzDaten.Abbrandtiefe))
                pf1.Y = msNull.Y + CSng(horizontalskala * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))
                pf2.X = pf1.X + CSng(horizontalskala * brandschutzDaten.Abbrandtiefe)
                pf2.Y = pf1.Y
                MaszLinie.show(g, fontNorm, pf1.X, pf1.Y, pf2.X, pf2.Y, brandschutzDaten.Abbrandtiefe.ToString("0"), MaszLinie.Place.Unten, vLine, Color.Red)

                ' A vertical charring dimension runs up from the bottom-left corner, for the
                ' charring at the underside.
                pf1.X = msNull.X + CSng(horizontalskala * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
                pf1.Y = msNull.Y + CSng(horizontalskala * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))
                pf2.X = pf1.X
                pf2.Y = pf1.Y - CSng(horizontalskala * brandschutzDaten.Abbrandtiefe)
                MaszLinie.show(g, fontNorm, pf1.X, pf1.Y, pf2.X, pf2.Y, brandschutzDaten.Abbrandtiefe.ToString("0"), MaszLinie.Place.Links, vLine, Color.Red)

                ' For slabs over 100 mm or cast-in-place slabs, a thick sketch line is drawn
                ' inside the slab. It runs across the beam width 25 mm above the slab underside,
                ' up both beam edges, then 200 mm outward on each side.
                If HBV.BetonPlatte.Plattendicke > 100 Or HBV.BetonPlatte.Ortbeton Then
                    ' Hinweis für Gewährleistung der 2-seitigen Brandbeanspruchung bei
                    ' dicken Platten oder hochstehenden Rippen
                    L = msNull.X + CInt(horizontalskala * HBV.BetonPlatte.EffPlattenbreite / 2)
                    ' The base line sits 25 mm above the slab underside, at depth t − 25 from the
                    ' slab top.
                    H = msNull.Y + CInt(horizontalskala * (HBV.BetonPlatte.Plattendicke - 25))
                    .DrawLine(skizzenLinie, L, H, L - CInt(HBV.Holzbalken.Balkenbreite / 2 * horizontalskala), H)
                    .DrawLine(skizzenLinie, L, H, L + CInt(HBV.Holzbalken.Balkenbreite / 2 * horizontalskala), H)

                    L -= CInt(HBV.Holzbalken.Balkenbreite / 2 * horizontalskala)
                    ' Rising by t − 60 mm from depth t − 25 ends 35 mm below the slab top,
                    ' whatever the thickness. Example: t = 120 runs from depth 95 up to 35.
                    .DrawLine(skizzenLinie, L, H, L, H - CInt((HBV.BetonPlatte.Plattendicke - 60) * horizontalskala))
                    L += 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * horizontalskala)
                    .DrawLine(skizzenLinie, L, H, L, H - CInt((HBV.BetonPlatte.Plattendicke - 60) * horizontalskala))
                    ' Returns to the left beam edge after drawing the right vertical.
                    L -= 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * horizontalskala)

                    H -= CInt(((HBV.BetonPlatte.Plattendicke - 60) * horizontalskala))
                    ' The outward arms start from the raised height, 200 mm to the left and, after
                    ' the next shift, 200 mm to the right.
                    .DrawLine(skizzenLinie, L, H, L - CInt(horizontalskala * 200), H)
                    L += 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * horizontalskala)
                    .DrawLine(skizzenLinie, L, H, L + CInt(horizontalskala * 200), H)
                End If

                ' Only the GDI objects created in this method are disposed; g belongs to the
                ' caller and stays open.
                holzBrush.Dispose() : restHolzBrush.Dispose() : plattenBrush.Dispose() : schalung.Dispose() : brandBrush.Dispose()
                blackPen.Dispose() : skizzenLinie.Dispose()
                fontNorm.Dispose() : txtFormat.Dispose()

            End With
        End If
    End Sub

End Class
End Namespace
