' Writes a timber-concrete composite cross-section as an ASCII DXF file: a concrete slab, the
' formwork strip under it and a centred timber beam, with dimension chains, labels and a row of
' screw symbols. ExportVerbinderQuerschnitt first derives the screw spacing from the beam width
' and row count. It then emits the DXF sections strictly in order through one DxfWriter: header,
' tables, block definitions, entities, objects and the EOF marker. FakeTableEntries and ScrewBlock
' are called at fixed points in that sequence and write into the same writer, so they must stay
' inside the TABLES and BLOCKS sections respectively. The geometry lives in three blocks
' (MainBlock, DimBlock, ScrewBlock), and the entities section only inserts them.
Imports System.IO
Imports System.Text


Public Class DxfExport
    'Related to DXF-Export starts here

    'Creates a simple Verbinder-Cross-Section as DXF-File
    Public Sub ExportVerbinderQuerschnitt(ByVal HBV As HbvTraeger, ByVal fileName As String)
            'Open New File
            Using sw As StreamWriter = New StreamWriter(fileName, False, System.Text.Encoding.ASCII)
            ' Every record below goes through this one writer onto sw, so the order of calls is
            ' the order in the file.
            Dim dw As DxfWriter = New DxfWriter(sw)

            Dim myDxfAttributes As DxfAttributes
            Dim myMainAttributes As DxfAttributes
            Dim myDimAttributes As DxfAttributes
            ' One MText record is reused for every label; a label inherits height, angle and
            ' attachment point from the previous one unless those fields are set again before
            ' DxfMText.
            Dim myDxfMText As DxfMTextEntityData = New DxfMTextEntityData

            'Create necessary Layers
            myDxfAttributes = New DxfAttributes("0", 256, -1, "BYLAYER")
            ' myMainAttributes and myDimAttributes are shared across many calls, and their Color
            ' is reassigned just before the calls it is meant for.
            myMainAttributes = New DxfAttributes("MainLayer", 256, -1, "BYBLOCK")
            myDimAttributes = New DxfAttributes("DimLayer", 256, 2, "BYLAYER")

            ' Model coordinates put the origin at the lower left of the slab, with the slab above
            ' y = 0 and the formwork and beam below it.
            Dim BPBreite As Double = HBV.BetonPlatte.EffPlattenbreite
            Dim BPDicke As Double = CDbl(HBV.BetonPlatte.Plattendicke)
            Dim BHoehe As Double = CDbl(HBV.Holzbalken.Balkenhoehe)
            Dim BBreite As Double = CDbl(HBV.Holzbalken.Balkenbreite)
            Dim SDicke As Double = CDbl(HBV.Schalungsdicke)
            Dim SpaceBetonPlatte As Double = HBV.Stuetzweite

            Dim dist, space As Double
            ' dist is the even gap when the rows of 20-wide screw pairs and rows+1 gaps fill the
            ' beam width. Example: width 200 with 2 rows gives (200 - 40) / 3 = 53.33, used for
            ' both the edge space and the inner gaps.
            dist = (HBV.Holzbalken.Balkenbreite - (HBV.VerbinderKonfiguration.Verbinderreihen * 20.0F)) / (HBV.VerbinderKonfiguration.Verbinderreihen + 1)

            space = dist

            ' If the edge space would be under 30, both edge spaces are fixed at 30 and the rest
            ' of the width is shared by the rows-1 inner gaps. Example: width 120 with 2 rows
            ' gives 26.67, then (120 - 60 - 40) / 1 = 20.
            If space < 30 Then
                space = 30
                dist = (BBreite - 2 * space - (HBV.VerbinderKonfiguration.Verbinderreihen * 20.0F)) / (HBV.VerbinderKonfiguration.Verbinderreihen - 1)
            End If
            ' Inner gaps are never below 40; in the example above dist becomes 40 and space stays
            ' 30.
            If dist < 40 Then
                space = 30
                dist = 40
            End If

            'Start the construction of drawing
            dw.DxfHeader()
            ' The header section is closed straight away; every section opened below is likewise
            ' closed by its own DxfSectionEnd.
            dw.DxfSectionEnd()

            'TABLES
            dw.DxfSectionTables()

            'linetypes
            dw.DxfTableLineTypes(3)
            ' The 3 passed to DxfTableLineTypes equals the number of linetype records written
            ' before DxfTableEnd, so adding a linetype means changing both.
            dw.DxfLineType("BYLAYER", 0)
            dw.DxfLineType("BYBLOCK", 0)
            dw.DxfLineType("CONTINUOUS", 0)
            dw.DxfTableEnd()

            'layers
            dw.DxfTableLayers(4)
            ' The 4 passed to DxfTableLayers matches these four layers; ScrewLayer is used by
            ' ScrewBlock and DimLayer by the dimension attributes.
            dw.DxfLayer("0", 0, New DxfAttributes("", 7, 0, "CONTINUOUS"))
            dw.DxfLayer("MainLayer", 0, New DxfAttributes("", 0, 100, "CONTINUOUS"))
            dw.DxfLayer("ScrewLayer", 0, New DxfAttributes("", 0, 100, "CONTINUOUS"))
            dw.DxfLayer("DimLayer", 0, New DxfAttributes("", 0, 2, "CONTINUOUS"))
            dw.DxfTableEnd()

            'Just fakes
            Me.FakeTableEntries(dw)

            'BLOCK_RECORDS
            dw.DxfTableBlockRecords()
            ' Each block defined in the BLOCKS section has a record here: three layout blocks and
            ' the three geometry blocks inserted later.
            dw.DxfBlockRecord("*Model_Space")
            dw.DxfBlockRecord("*Paper_Space")
            dw.DxfBlockRecord("*Paper_Space0")
            dw.DxfBlockRecord("DimBlock")
            dw.DxfBlockRecord("MainBlock")
            dw.DxfBlockRecord("ScrewBlock")

            dw.DxfTableEnd()
            dw.DxfSectionEnd()

            'BLOCKS
            dw.DxfSectionBlocks()
            ' The layout blocks are written empty; all visible content comes from inserts in
            ' ENTITIES.
            dw.DxfBlock("*Model_Space", 0, 0)
            dw.DxfEndBlock("*Model_Space")
            dw.DxfBlock("*Paper_Space", 0, 0)
            dw.DxfEndBlock("*Paper_Space")
            dw.DxfBlock("*Paper_Space0", 0, 0)
            dw.DxfEndBlock("*Paper_Space0")

            ' ScrewBlock writes its whole block definition, so it has to be called between
            ' DxfSectionBlocks and the closing DxfSectionEnd.
            Me.ScrewBlock(dw)

            'MainBlock --------------
            dw.DxfBlock("MainBlock", 0, 0)
            Dim x, y As Double
            '                    Concrete Slab-----
            x = 0
            y = 0
            ' Each part is an outline in color 249 followed by a solid hatch of the same rectangle
            ' in its own color.
            myMainAttributes.Color = 249
            dw.DxfLineRect(x, y, BPBreite, BPDicke, myMainAttributes)
            myMainAttributes.Color = 8
            dw.DxfHatchStart("SOLID", 1, myMainAttributes)
            dw.DxfHatchEdgeRect(x, y, BPBreite, BPDicke)
            dw.DxfHatchEnd("SOLID", 0, 1)

            '                    Schalung-----
            x = 0
            y = 0
            myMainAttributes.Color = 249
            ' The negative height puts the formwork strip below the slab, from y = 0 down to
            ' -SDicke.
            dw.DxfLineRect(x, y, BPBreite, SDicke * -1, myMainAttributes)
            myMainAttributes.Color = 15
            dw.DxfHatchStart("SOLID", 1, myMainAttributes)
            dw.DxfHatchEdgeRect(x, y, BPBreite, SDicke * -1)
            dw.DxfHatchEnd("SOLID", 0, 1)

            '                    Holzbalken-----
            x = 0.5 * (BPBreite - BBreite)
            y = SDicke * -1
            myMainAttributes.Color = 249
            dw.DxfLineRect(x, y, x + BBreite, y - BHoehe, myMainAttributes)
            myMainAttributes.Color = 34
            dw.DxfHatchStart("SOLID", 1, myMainAttributes)
            dw.DxfHatchEdgeRect(x, y, x + BBreite, y - BHoehe)
            dw.DxfHatchEnd("SOLID", 0, 1)

            dw.DxfEndBlock("MainBlock")

            'Dimension-Block-----
            dw.DxfBlock("DimBlock", 0, 0)
            '                    Dimensions---
            myDimAttributes.Color = 7
            myDxfMText.Height = 12
            myDxfMText.Width = 0
            myDxfMText.AttachmentPoint = 5
            ' The top dimension spans the slab width 10 above it; the right dimensions stand 10 to
            ' the right, one for the slab thickness and one for the formwork.
            dw.DxfDimTop(0, BPDicke + 10, BPBreite, myDimAttributes)
            dw.DxfDimRight(BPBreite + 10, 0, BPDicke, myDimAttributes)
            dw.DxfDimRight(BPBreite + 10, SDicke * -1, SDicke, myDimAttributes)

            myDxfMText.Angle = 0
            ' Labels sit at the midpoint of their dimension, 100 units off it, and DXF attachment
            ' point 5 centres the text there; CInt rounds the printed value to a whole number.
            myDxfMText.Ipx = 0.5 * BPBreite
            myDxfMText.Ipy = (BPDicke + 100)
            myDxfMText.Text = String.Format("{0}", CInt(HBV.BetonPlatte.EffPlattenbreite))
            dw.DxfMText(myDxfMText, myDimAttributes)

            myDxfMText.Angle = 0
            myDxfMText.Ipx = (BPBreite + 100)
            myDxfMText.Ipy = 0.5 * BPDicke
            myDxfMText.Text = String.Format("{0}", CInt(HBV.BetonPlatte.Plattendicke))
            dw.DxfMText(myDxfMText, myDimAttributes)

            ' Only Ipy and Text change, so the formwork label keeps the x position beside the
            ' right dimensions.
            myDxfMText.Ipy = (0.5 * SDicke * -1)
            myDxfMText.Text = String.Format("{0}", CInt(HBV.Schalungsdicke))
            dw.DxfMText(myDxfMText, myDimAttributes)
            ' ddy works out to SDicke - BHoehe - 10; ddx starts at the left beam face plus the
            ' edge space, the first screw.
            Dim ddy As Double = ((10 - (SDicke - BHoehe)) * -1)
            Dim ddx As Double = 0.5 * (BPBreite - BBreite) + space
            myDxfMText.Ipy = ddy - 100.0
            myDxfMText.Angle = 0
            dw.DxfDimBottom(0.5 * (BPBreite - BBreite), ddy, space, myDimAttributes)
            myDxfMText.Ipx = 0.5 * (BPBreite - BBreite) + 0.5 * space
            myDxfMText.Text = String.Format("{0}", CInt(space))
            dw.DxfMText(myDxfMText, myDimAttributes)

            ' Runs rows-1 times: each pass dimensions one 20-wide screw pair and the gap after it,
            ' then advances ddx by dist + 20; with one row the loop is skipped.
            For n As Integer = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 2
                'First Bohrung----
                dw.DxfDimBottom(ddx, ddy, 20, myDimAttributes)
                dw.DxfDimBottom(ddx + 20, ddy, dist, myDimAttributes)

                myDxfMText.Ipx = ddx + 10
                myDxfMText.Text = "20"
                dw.DxfMText(myDxfMText, myDimAttributes)

                myDxfMText.Ipx = ddx + (20 + 0.5 * dist)
                myDxfMText.Text = String.Format("{0}", CInt(dist))
                dw.DxfMText(myDxfMText, myDimAttributes)

                ddx = ddx + dist + 20
            Next

            ' The last pair gets its 20 and a closing segment drest up to the right beam face at
            ' 0.5 * (BPBreite + BBreite). Example: slab 600, beam 200, 2 rows, space = dist =
            ' 53.33: ddx ends at 326.67 and drest = 400 - 346.67 = 53.33.
            dw.DxfDimBottom(ddx, ddy, 20, myDimAttributes)
            Dim drest As Double = 0.5 * (BPBreite + BBreite) - (ddx + 20)
            dw.DxfDimBottom(ddx + 20, ddy, drest, myDimAttributes)

            'First Bohrung----
            myDxfMText.Ipx = ddx + 10
            myDxfMText.Text = "20"
            dw.DxfMText(myDxfMText, myDimAttributes)

            myDxfMText.Ipx = ddx + (20 + 0.5 * drest)
            myDxfMText.Text = String.Format("{0}", CInt(drest))
            dw.DxfMText(myDxfMText, myDimAttributes)

            '               Texts----
            myDxfMText.Height = 16
            myDxfMText.AttachmentPoint = 5
            myDxfMText.Ipx = 0.5 * BPBreite
            myDxfMText.Ipy = (20 - BHoehe)
            myDxfMText.Text = String.Format("b/h = {0}/{1} mm", HBV.Holzbalken.Balkenbreite, HBV.Holzbalken.Balkenhoehe)
            dw.DxfMText(myDxfMText, myDimAttributes)
            ' Attachment point 3 anchors the slab label at its top right, 10 inside the slab's
            ' upper right corner.
            myDxfMText.AttachmentPoint = 3
            myDxfMText.Ipx = (BPBreite - 10)
            myDxfMText.Ipy = (BPDicke - 10)
            myDxfMText.Text = String.Format("b/h = {0}/{1} mm", HBV.BetonPlatte.EffPlattenbreite, HBV.BetonPlatte.Plattendicke)
            dw.DxfMText(myDxfMText, myDimAttributes)

            dw.DxfEndBlock("DimBlock")
            dw.DxfSectionEnd()

            'ENTITIES
            dw.DxfSectionEntities()

            myMainAttributes.Color = 0
            ' MainBlock and DimBlock are inserted once at the origin, so block coordinates equal
            ' model coordinates.
            dw.DxfInsert("MainBlock", 0, 0, 0, 1, 1, 0, myMainAttributes)
            dw.DxfInsert("DimBlock", 0, 0, 0, 1, 1, 0, myDimAttributes)

            y = 0
            ' The screw positions repeat the dimension chain: the first pair at the left beam face
            ' plus space, each row a pair 20 apart, the next row dist + 20 further on, all at y =
            ' 0, the slab underside.
            x = 0.5 * (BPBreite - BBreite) + space

            For n As Integer = 0 To HBV.VerbinderKonfiguration.Verbinderreihen - 1
                dw.DxfInsert("ScrewBlock", x, y, 1, 1, 0.7071, 0, myMainAttributes)
                dw.DxfInsert("ScrewBlock", x + 20, y, 1, 1, 0.7071, 0, myMainAttributes)
                x = x + dist + 20
            Next

            dw.DxfSectionEnd()
            ' After ENTITIES is closed, the objects section is written and closed; the EOF group 0
            ' record must come last in a DXF file.
            dw.DxfFakeSectionObjects()

            dw.DxfSectionEnd()
            'finalize
            dw.DxfString(0, "EOF")
            sw.Flush()
            sw.Close()
            End Using

    End Sub

    ''' <summary>
    ''' Writes the VPORT, STYLE, VIEW, UCS and DIMSTYLE tables through the writer's Fake methods,
    ''' each closed by its own DxfTableEnd, between the layer and block-record tables.
    ''' </summary>
    Private Sub FakeTableEntries(ByRef dw As DxfWriter)
        dw.DxfTableFakeVPort()
        dw.DxfTableEnd()

        dw.DxfTableFakeStyle()
        dw.DxfTableEnd()

        dw.DxfTableFakeView()
        dw.DxfTableEnd()

        dw.DxfTableFakeUcs()
        dw.DxfTableEnd()

        dw.DxfTableDimStylesFake()
        dw.DxfTableEnd()

    End Sub

    ''' <summary>
    ''' Defines ScrewBlock around its local origin on ScrewLayer in color 249 as solid hatches: one
    ''' outline loop, 18 repeated segments and an end piece.
    ''' </summary>
    Private Sub ScrewBlock(ByRef dw As DxfWriter)

        Dim myAttributes As DxfAttributes

        myAttributes = New DxfAttributes("ScrewLayer", 249, -1, "CONTINUOUS")

        ' breite and breite_f are x half-widths, and dicke and dicke_f are y offsets from kopf_z,
        ' the running start of each segment; ve_h adds to the step between segments.
        Dim breite As Double = 2.5
        Dim breite_f As Double = 1.5

        Dim dicke As Double = 3.6
        Dim dicke_f As Double = 2.0

        Dim kopf_z As Double = -7.0

        Dim ve_h As Double = 0.7

        dw.DxfBlock("ScrewBlock", 0, 0)

        dw.DxfHatchStart("SOLID", 1, myAttributes)
        ' The loop count 23 equals the edge lines that follow. The outline is symmetric about x =
        ' 0 and runs from y = 53.9 down to an edge ending at kopf_z + ve_h = -6.3.
        dw.DxfHatchLoopStart(23)
        dw.DxfHatchEdgeLine(-4, 53.9, -4, 48.9)
        dw.DxfHatchEdgeLine(-4, 48.9, -6, 47.9)
        dw.DxfHatchEdgeLine(-6, 47.9, -6, 46.9)
        dw.DxfHatchEdgeLine(-6, 46.9, -3, 46.9)
        dw.DxfHatchEdgeLine(-3, 46.9, -3, 1.6)
        dw.DxfHatchEdgeLine(-3, 1.6, -5, 1.6)
        dw.DxfHatchEdgeLine(-5, 1.6, -5, 0)
        dw.DxfHatchEdgeLine(-5, 0, -2, 0)
        dw.DxfHatchEdgeLine(-2, 0, -2, -2)
        dw.DxfHatchEdgeLine(-2, -2, breite_f * -1, -3)
        dw.DxfHatchEdgeLine(breite_f * -1, -3, breite_f * -1, kopf_z + ve_h)
        dw.DxfHatchEdgeLine(breite_f * -1, kopf_z + ve_h, breite_f, -3)
        dw.DxfHatchEdgeLine(2, -2, breite_f, -3)
        dw.DxfHatchEdgeLine(2, 0, 2, -2)
        dw.DxfHatchEdgeLine(5, 0, 2, 0)
        dw.DxfHatchEdgeLine(5, 1.6, 5, 0)
        dw.DxfHatchEdgeLine(3, 1.6, 5, 1.6)
        dw.DxfHatchEdgeLine(3, 46.9, 3, 1.6)
        dw.DxfHatchEdgeLine(6, 46.9, 3, 46.9)
        dw.DxfHatchEdgeLine(6, 47.9, 6, 46.9)
        dw.DxfHatchEdgeLine(4, 48.9, 6, 47.9)
        dw.DxfHatchEdgeLine(4, 53.9, 4, 48.9)
        dw.DxfHatchEdgeLine(4, 53.9, -4, 53.9)
        dw.DxfHatchLoopEnd()
        dw.DxfHatchEnd("SOLID", 0, 1)

        ' 18 segments of 8 edges each. After each one kopf_z drops by dicke + ve_h = 4.3, so
        ' segments start at -7.0, -11.3 and so on, and kopf_z ends at -84.4.
        For n As Integer = 0 To 17
            dw.DxfHatchStart("SOLID", 1, myAttributes)
            dw.DxfHatchLoopStart(8)
            dw.DxfHatchEdgeLine(breite_f * -1, 0 + kopf_z, breite_f * -1, dicke_f * -1 + kopf_z)
            dw.DxfHatchEdgeLine(breite_f * -1, dicke_f * -1 + kopf_z, breite * -1, dicke * -1 + kopf_z)
            dw.DxfHatchEdgeLine(breite * -1, dicke * -1 + kopf_z, breite_f * -1, dicke * -1 + kopf_z)
            dw.DxfHatchEdgeLine(breite_f * -1, dicke * -1 + kopf_z, breite_f, 0 + kopf_z)
            dw.DxfHatchEdgeLine(breite_f, 0 + kopf_z, breite_f, dicke_f + kopf_z)
            dw.DxfHatchEdgeLine(breite_f, dicke_f + kopf_z, breite, dicke + kopf_z)
            dw.DxfHatchEdgeLine(breite, dicke + kopf_z, breite_f, dicke + kopf_z)
            dw.DxfHatchEdgeLine(breite_f, dicke + kopf_z, breite_f * -1, 0 + kopf_z)
            dw.DxfHatchLoopEnd()
            dw.DxfHatchEnd("SOLID", 0, 1)
            kopf_z = kopf_z - (dicke + ve_h)
        Next

        ' The end piece uses the final kopf_z, and its 5 edges match the count given to
        ' DxfHatchLoopStart.
        dw.DxfHatchStart("SOLID", 1, myAttributes)
        dw.DxfHatchLoopStart(5)
        dw.DxfHatchEdgeLine(breite_f * -1, 0 + kopf_z, breite_f * -1, dicke * -1 + kopf_z)
        dw.DxfHatchEdgeLine(breite_f * -1, dicke * -1 + kopf_z, 0, (dicke - 3) * -1 + kopf_z)
        dw.DxfHatchEdgeLine(0, (dicke - 3) * -1 + kopf_z, breite_f, dicke * -1 + kopf_z)
        dw.DxfHatchEdgeLine(breite_f, dicke * -1 + kopf_z, breite_f, dicke + kopf_z)
        dw.DxfHatchEdgeLine(breite_f, dicke + kopf_z, breite_f * -1, 0 + kopf_z)
        dw.DxfHatchLoopEnd()
        dw.DxfHatchEnd("SOLID", 0, 1)

        dw.DxfEndBlock("ScrewBlock")

    End Sub

End Class
