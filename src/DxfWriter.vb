' Writes a DXF drawing as text to a stream that the caller supplies, emitting each value as a
' group-code line followed by a value line. The header, table, block, entity and object methods
' all write through four primitives: DxfString, DxfInt, DxfReal and DxfHex. The shared state is a
' handle counter. It starts at 48, and DxfHandle advances it each time it writes a handle.
' Standard records use fixed handles below 48, and other fixed handles elsewhere in this class
' point to them, so the two sides must stay in step. Callers must issue calls in DXF order,
' pairing each section, table, block, polyline, hatch and loop start with its records and end.
Option Strict On
Option Explicit On

Public Class DxfWriter

    ''' <summary>
    ''' Next handle to hand out. It starts at 48, which is written as hex 30, above every fixed
    ''' handle used in this class. Only DxfHandle advances it.
    ''' </summary>
    Dim handle As Integer
    ''' <summary>
    ''' The writer that every primitive writes to. This class never flushes or closes it, so the
    ''' caller keeps ownership of it.
    ''' </summary>
    Dim sw As System.IO.StreamWriter
    ''' <summary>
    ''' Culture used only when formatting reals, so decimals always use a dot whatever the machine's
    ''' culture.
    ''' </summary>
    Dim ci As System.Globalization.CultureInfo

    ''' <summary>
    ''' Only stores the stream and prepares the counter and culture. Nothing is written until the
    ''' caller starts a section.
    ''' </summary>
    Public Sub New(ByRef sw As System.IO.StreamWriter)
        handle = 48
        Me.sw = sw
        ci = New System.Globalization.CultureInfo("en-US")
    End Sub


    ''' <summary>
    ''' Opens the HEADER section and writes its variables, but does not close it. The caller must
    ''' call DxfSectionEnd before opening the next section.
    ''' </summary>
    Public Sub DxfHeader()
        Me.DxfSectionHeader()

        Me.DxfString(9, "$ACADVER")
        Me.DxfString(1, "AC1015")

        Me.DxfString(9, "$HANDSEED")
        ' HANDSEED is fixed at FFFF rather than taken from the counter. It therefore stays above
        ' the handles written as long as fewer than about 65,000 handles are used.
        Me.DxfHex(5, &HFFFF)

        Me.DxfString(9, "$INSUNITS")
        Me.DxfInt(70, 4) '              1 inch, 4 milimeters

        Me.DxfString(9, "$DIMEXE")
        Me.DxfReal(40, 1.25)
        Me.DxfString(9, "$TEXTSTYLE")
        Me.DxfString(7, "Standard")

        Me.DxfString(9, "$LIMMIN")
        Me.DxfReal(10, 0.0)
        Me.DxfReal(20, 0.0)
    End Sub

    ''' <summary>
    ''' Writes a filled SOLID directly, without subclass markers or DxfEntityAttributes. Only layer
    ''' and colour are written, and it consumes one handle.
    ''' </summary>
    Public Sub DxfSolidRect(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal color As Integer, ByVal layer As String)
        Me.DxfEntity("SOLID")
        Me.DxfString(8, layer)
        Me.DxfInt(62, color)
        ' Corners go in Z order: both bottom corners, then both top corners, each from x1 to x2.
        ' For x1=0, y1=0, x2=10, y2=5 the order is (0,0), (10,0), (0,5), (10,5).
        Me.DxfCoord2D(10, x1, y1)
        Me.DxfCoord2D(11, x2, y1)
        Me.DxfCoord2D(12, x1, y2)
        Me.DxfCoord2D(13, x2, y2)
    End Sub

    ''' <summary>
    ''' Same pattern as the other entities: a type with a fresh handle, two subclass markers, the
    ''' shared attributes, then geometry.
    ''' </summary>
    Public Sub DxfPoint(ByVal x As Double, ByVal y As Double, ByVal attrib As DxfAttributes)
        Me.DxfEntity("POINT")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbPoint")
        Me.DxfEntityAttributes(attrib)
        Me.DxfCoord2D(10, x, y)
    End Sub

    ''' <summary>
    ''' Writes only the polyline's header. The caller must follow it with exactly `number` DxfVertex
    ''' calls before starting any other entity, because the vertex count in code 90 is fixed here.
    ''' </summary>
    Public Sub DxfPolyline(ByVal number As Integer, ByVal flags As Integer, ByVal attrib As DxfAttributes)
        Me.DxfEntity("LWPOLYLINE")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbPolyline")
        Me.DxfEntityAttributes(attrib)
        Me.DxfInt(90, number)
        Me.DxfInt(70, flags)
    End Sub

    ''' <summary>
    ''' Writes no entity type or handle, so it is meaningful only straight after DxfPolyline or a
    ''' previous DxfVertex.
    ''' </summary>
    Public Sub DxfVertex(ByVal x As Double, ByVal y As Double)
        Me.DxfCoord2D(10, x, y)
    End Sub

    ''' <summary>
    ''' The building block for the rectangle and dimension helpers. Each call consumes one handle.
    ''' </summary>
    Public Sub DxfLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal attrib As DxfAttributes)
        Me.DxfEntity("LINE")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbLine")
        Me.DxfEntityAttributes(attrib)
        Me.DxfCoord2D(10, x1, y1)
        Me.DxfCoord2D(11, x2, y2)
    End Sub

    ''' <summary>
    ''' Draws a right-side dimension as five plain LINEs (five handles), with a fixed reach t = 70.
    ''' For x=0, y=0, h=100: leaders run (0,0)-(70,0) and (0,100)-(70,100), the dimension line runs
    ''' along x=60 from y=-10 to 110, and the tick marks run (55,-5)-(65,5) and (55,95)-(65,105).
    ''' </summary>
    Public Sub DxfDimRight(ByVal x As Double, ByVal y As Double, ByVal h As Double, ByVal attrib As DxfAttributes)

        Dim t As Double = 70
        Me.DxfLine(x, y, x + t, y, attrib)
        Me.DxfLine(x, y + h, x + t, y + h, attrib)

        ' The dimension line sits 10 units inside the leaders' ends and overshoots each leader by
        ' 10. The two ticks that follow are 10-unit diagonals centred on it.
        Me.DxfLine(x + (t - 10), y - 10, x + (t - 10), y + (h + 10), attrib)
        Me.DxfLine(x + (t - 15), y - 5, x + (t - 5), y + 5, attrib)
        Me.DxfLine(x + (t - 15), y + (h - 5), x + (t - 5), y + (h + 5), attrib)

    End Sub
    ''' <summary>
    ''' Mirror of DxfDimRight turned to run horizontally below the point. For x=0, y=0, w=100:
    ''' leaders drop to y=-70, the dimension line runs at y=-60 from x=-10 to 110, and the ticks run
    ''' (-5,-65)-(5,-55) and (95,-65)-(105,-55).
    ''' </summary>
    Public Sub DxfDimBottom(ByVal x As Double, ByVal y As Double, ByVal w As Double, ByVal attrib As DxfAttributes)

        Dim t As Double = 70
        Me.DxfLine(x, y, x, y - t, attrib)
        Me.DxfLine(x + w, y, x + w, y - t, attrib)

        Me.DxfLine(x - 10, y - t + 10, x + (w + 10), y - t + 10, attrib)
        Me.DxfLine(x - 5, y - t + 5, x + 5, y - t + 15, attrib)
        Me.DxfLine(x + (w - 5), y - t + 5, x + (w + 5), y - t + 15, attrib)

    End Sub
    ''' <summary>
    ''' Same as DxfDimBottom but going upward. For y=0 the leaders rise to 70, and the dimension
    ''' line and tick centres sit at y=60.
    ''' </summary>
    Public Sub DxfDimTop(ByVal x As Double, ByVal y As Double, ByVal w As Double, ByVal attrib As DxfAttributes)

        Dim t As Double = 70
        Me.DxfLine(x, y, x, y + t, attrib)
        Me.DxfLine(x + w, y, x + w, y + t, attrib)

        Me.DxfLine(x - 10, y + (t - 10), x + (w + 10), y + (t - 10), attrib)
        Me.DxfLine(x - 5, y + (t - 15), x + 5, y + (t - 5), attrib)
        Me.DxfLine(x + (w - 5), y + (t - 15), x + (w + 5), y + (t - 5), attrib)

    End Sub


    ''' <summary>
    ''' Outlines the rectangle with four separate LINEs in the order bottom, right, top, left,
    ''' closing back at (x1,y1). This uses four handles, not one closed polyline.
    ''' </summary>
    Public Sub DxfLineRect(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal attrib As DxfAttributes)
        Me.DxfLine(x1, y1, x2, y1, attrib)
        Me.DxfLine(x2, y1, x2, y2, attrib)
        Me.DxfLine(x2, y2, x1, y2, attrib)
        Me.DxfLine(x1, y2, x1, y1, attrib)
    End Sub

    ''' <summary>
    ''' Writes a CIRCLE whose centre has z fixed at 0 by DxfCoord2D.
    ''' </summary>
    Public Sub DxfCircle(ByVal cx As Double, ByVal cy As Double, ByVal radius As Double, ByVal attrib As DxfAttributes)
        Me.DxfEntity("CIRCLE")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbCircle")
        Me.DxfEntityAttributes(attrib)
        Me.DxfCoord2D(10, cx, cy)
        Me.DxfReal(40, radius)
    End Sub

    ''' <summary>
    ''' The major-axis point, ratio and both angles pass through unchanged. Any unit conversion is
    ''' left to the caller, unlike the degree conversion in DxfMText.
    ''' </summary>
    Public Sub DxfEllipse(ByVal cx As Double, ByVal cy As Double, ByVal mx As Double, ByVal my As Double, ByVal ratio As Double, ByVal angle1 As Double, ByVal angle2 As Double, ByVal attrib As DxfAttributes)
        Me.DxfEntity("ELLIPSE")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbEllipse")
        Me.DxfEntityAttributes(attrib)
        Me.DxfCoord2D(10, cx, cy)
        Me.DxfCoord2D(11, mx, my)
        Me.DxfReal(40, ratio)
        Me.DxfReal(41, angle1)
        Me.DxfReal(42, angle2)
    End Sub

    ''' <summary>
    ''' Places a block reference by name. The block should already be defined with DxfBlock. The
    ''' insertion point is written coordinate by coordinate, so here z comes from the caller.
    ''' </summary>
    Public Sub DxfInsert(ByVal name As String, ByVal ipx As Double, ByVal ipy As Double, ByVal ipz As Double, ByVal sx As Double, ByVal sy As Double, ByVal angle As Double, ByVal attrib As DxfAttributes)
        Me.DxfEntity("INSERT")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbBlockReference")
        Me.DxfEntityAttributes(attrib)
        Me.DxfString(2, name)
        Me.DxfReal(10, ipx)
        Me.DxfReal(20, ipy)
        Me.DxfReal(30, ipz)
        Me.DxfReal(41, sx)
        Me.DxfReal(42, sy)
        ' The z scale is always 1, whatever sx and sy are.
        Me.DxfReal(43, 1.0)
        Me.DxfReal(50, angle)
    End Sub

    '    Se použijô dve sekvencie MTEXT a TEXT, ktoré slúžia na umiestnenie textu do výkresu.

    Public Sub DxfMText(ByVal data As DxfMTextEntityData, ByVal attrib As DxfAttributes)
        ' Writes a single MTEXT record, with all the text in one code 1 value.
        Me.DxfEntity("MTEXT")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbMText")
        Me.DxfEntityAttributes(attrib)
        Me.DxfCoord2D(10, data.Ipx, data.Ipy)
        Me.DxfReal(40, data.Height)
        Me.DxfReal(41, data.Width)
        ' Only lengths up to 249 pass through. A 250-character string is replaced whole by a fixed
        ' placeholder, and nothing is split or truncated.
        If data.Text.Length > 249 Then
            Me.DxfString(1, "Text\\~TOO\\~Long")
            'the problem is that autocad needs in one procedure the dxf tag 1 (text contents)
            'you presently call DxfMText() and define a very long text containing also the sequence ¨\P"
            'The packet 1 must be divided in line 249 characters or less
            '¨\P" is the new line code.
            ' for this reason each string must not contain ¨\P"
        Else
            Me.DxfString(1, data.Text)
        End If
        ' Degrees are converted to radians by multiplying by pi/180, so an angle of 90 is written
        ' as 1.57080.
        Me.DxfReal(50, data.Angle * 0.017453292519943295)
        Me.DxfString(7, data.Style)
        Me.DxfInt(71, data.AttachmentPoint)
        Me.DxfInt(72, data.DrawingDirection)
    End Sub


    Public Sub DxfText(ByVal data As DxfTextEntityData, ByVal attrib As DxfAttributes)
        Me.DxfEntity("TEXT")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbText")
        Me.DxfEntityAttributes(attrib)
        Me.DxfCoord2D(10, data.Ipx, data.Ipy)
        Me.DxfReal(40, data.Height)
        Me.DxfString(1, data.Text)
        Me.DxfReal(50, data.Angle) ' úhel ve °
        Me.DxfReal(41, data.XScaleFactor)
        Me.DxfString(7, data.Style)
        ' The alignment point is written alongside the insertion point. The justification codes
        ' that follow decide which of the two a reader uses.
        Me.DxfCoord2D(11, data.Apx, data.Apy)
        Me.DxfInt(71, data.TextGenerationFlags)
        Me.DxfInt(72, data.HJustification)
        Me.DxfInt(73, data.VJustification)


    End Sub

    ''' <summary>
    ''' Starts a HATCH and fixes its loop count in code 91. The caller must then write exactly
    ''' `loops` loops (via DxfHatchLoopStart and edges, DxfHatchEdgeRect or DxfHatchEdgeCircle) and
    ''' finish with DxfHatchEnd using the same pattern string.
    ''' </summary>
    Public Sub DxfHatchStart(ByVal pattern As String, ByVal loops As Integer, ByVal attrib As DxfAttributes)
        Me.DxfEntity("HATCH")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbHatch")
        Me.DxfEntityAttributes(attrib)
        Me.DxfReal(10, 0.0)
        Me.DxfReal(20, 0.0)
        Me.DxfReal(30, 0.0)
        Me.DxfReal(210, 0.0)
        Me.DxfReal(220, 0.0)
        Me.DxfReal(230, 1.0)
        Me.DxfString(2, pattern)
        Dim t As Integer
        ' The comparison is case sensitive under the default binary string comparison, so only the
        ' exact "SOLID" sets the solid-fill flag to 1. Any other name, including "solid", gives 0.
        If pattern = "SOLID" Then
            t = 1
        Else
            t = 0
        End If
        Me.DxfInt(70, t)
        Me.DxfInt(71, 1)
        Me.DxfInt(91, loops)
    End Sub

    ''' <summary>
    ''' Declares one boundary loop and its edge count. Exactly numEdges edge calls must follow, then
    ''' DxfHatchLoopEnd.
    ''' </summary>
    Public Sub DxfHatchLoopStart(ByVal numEdges As Integer)
        Me.DxfInt(92, 1)
        Me.DxfInt(93, numEdges)
    End Sub

    ''' <summary>
    ''' Edge type 1, a straight segment. Consecutive edges should share endpoints so the loop
    ''' closes.
    ''' </summary>
    Public Sub DxfHatchEdgeLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Me.DxfInt(72, 1)
        Me.DxfCoord2D(10, x1, y1)
        Me.DxfCoord2D(11, x2, y2)
    End Sub

    ''' <summary>
    ''' Edge type 2, an arc. The angles are written unchanged, and the trailing 73 marks the arc's
    ''' direction flag as set.
    ''' </summary>
    Public Sub DxfHatchEdgeArc(ByVal cx As Double, ByVal cy As Double, ByVal radius As Double, ByVal angle1 As Double, ByVal angle2 As Double)
        Me.DxfInt(72, 2)
        Me.DxfCoord2D(10, cx, cy)
        Me.DxfReal(40, radius)
        Me.DxfReal(50, angle1)
        Me.DxfReal(51, angle2)
        Me.DxfInt(73, 1)
    End Sub


    ''' <summary>
    ''' Writes a complete four-edge loop, so it counts as one of the loops declared in
    ''' DxfHatchStart. The edges go bottom, right, top, left, closing back at (x1,y1).
    ''' </summary>
    Public Sub DxfHatchEdgeRect(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Me.DxfHatchLoopStart(4)
        Me.DxfHatchEdgeLine(x1, y1, x2, y1)
        Me.DxfHatchEdgeLine(x2, y1, x2, y2)
        Me.DxfHatchEdgeLine(x2, y2, x1, y2)
        Me.DxfHatchEdgeLine(x1, y2, x1, y1)

        Me.DxfHatchLoopEnd()
    End Sub

    ''' <summary>
    ''' Writes a complete one-edge loop: a single arc from 0 to 360 around the centre.
    ''' </summary>
    Public Sub DxfHatchEdgeCircle(ByVal cx As Double, ByVal cy As Double, ByVal radius As Double)
        Me.DxfHatchLoopStart(1)
        Me.DxfHatchEdgeArc(cx, cy, radius, 0.0, 360.0)
        Me.DxfHatchLoopEnd()
    End Sub

    ''' <summary>
    ''' Closes a loop with zero source-boundary object references.
    ''' </summary>
    Public Sub DxfHatchLoopEnd()
        Me.DxfInt(97, 0)
    End Sub

    ''' <summary>
    ''' Finishes the hatch with the same SOLID test as DxfHatchStart. A differing pattern string
    ''' between the two calls would leave the header and trailer inconsistent.
    ''' </summary>
    Public Sub DxfHatchEnd(ByVal pattern As String, ByVal angle As Double, ByVal scale As Double)
        Me.DxfInt(75, 0)
        Me.DxfInt(76, 1)
        ' For patterns other than SOLID, only angle and scale come from the caller. The single
        ' pattern line that follows is the same fixed definition whatever the pattern name.
        If pattern <> "SOLID" Then
            Me.DxfReal(52, angle)
            Me.DxfReal(41, scale)
            Me.DxfInt(77, 0)
            Me.DxfInt(78, 1)
            Me.DxfReal(53, 45.0)
            Me.DxfReal(43, 0.0)
            Me.DxfReal(44, 0.0)
            Me.DxfReal(45, -0.0883883476483184)
            Me.DxfReal(46, 0.0883883476483185)
            Me.DxfInt(79, 0)
            Me.DxfInt(49, 0)
        End If
        ' Zero seed points, which ends the HATCH record.
        Me.DxfInt(98, 0)
    End Sub

    ''' <summary>
    ''' Writes a rotated linear DIMENSION that uses the Standard dimension style. The extension-line
    ''' origins go in 13/23 and 14/24, the definition point in 10/20 and the text midpoint in 11/21.
    ''' The angle is written as given.
    ''' </summary>
    Public Sub DxfDim(ByVal ep1x As Double, ByVal ep1y As Double, ByVal ep2x As Double, ByVal ep2y As Double, ByVal dpx As Double, ByVal dpy As Double, ByVal mpx As Double, ByVal mpy As Double, ByVal angle As Double, ByVal attrib As DxfAttributes)
        Me.DxfEntity("DIMENSION")
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(100, "AcDbDimension")
        Me.DxfEntityAttributes(attrib)
        Me.DxfReal(10, dpx)
        Me.DxfReal(20, dpy)
        Me.DxfReal(11, mpx)
        Me.DxfReal(21, mpy)
        Me.DxfReal(42, 0.0)
        Me.DxfInt(70, 0)
        Me.DxfInt(71, 1)
        Me.DxfInt(72, 0)
        Me.DxfReal(41, 1.0)
        Me.DxfString(1, "DIM")
        Me.DxfString(3, "Standard")
        Me.DxfString(100, "AcDbAlignedDimension")
        Me.DxfReal(13, ep1x)
        Me.DxfReal(23, ep1y)
        Me.DxfReal(14, ep2x)
        Me.DxfReal(24, ep2y)
        Me.DxfReal(50, angle)
        Me.DxfString(100, "AcDbRotatedDimension")
    End Sub

    ''' <summary>
    ''' An empty name writes nothing at all. Callers pairing this with DxfEndBlock must skip that
    ''' call too, because DxfEndBlock has no such check.
    ''' </summary>
    Public Sub DxfBlock(ByVal name As String, ByVal x As Double, ByVal y As Double)
        If name = "" Then Return
        Me.DxfString(0, "BLOCK")
        ' The three exact lower-case space names get fixed handles 28, 32 and 36, and their ENDBLK
        ' records use the next numbers (29, 33, 37). Any other spelling, including other letter
        ' case, takes a counter handle.
        If name = "*paper_space" Then
            Me.DxfHex(5, 28)
            Me.DxfInt(67, 1)
        ElseIf name = "*model_space" Then
            Me.DxfHex(5, 32)
        ElseIf name = "*paper_space0" Then
            Me.DxfHex(5, 36)
        Else
            Me.DxfHandle(5)
        End If
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(8, "0")
        Me.DxfString(100, "AcDbBlockBegin")
        Me.DxfString(2, name)
        Me.DxfInt(70, 0)
        Me.DxfCoord2D(10, x, y)
        Me.DxfString(3, name)
        Me.DxfString(1, "")
    End Sub

    ''' <summary>
    ''' Must follow the block's entities. Its handle choice mirrors DxfBlock's, so both calls need
    ''' the same name spelling.
    ''' </summary>
    Public Sub DxfEndBlock(ByVal name As String)
        Me.DxfString(0, "ENDBLK")
        If name = "*paper_space" Then
            Me.DxfHex(5, 29)
            Me.DxfInt(67, 1)
        ElseIf name = "*model_space" Then
            Me.DxfHex(5, 33)
        ElseIf name = "*paper_space0" Then
            Me.DxfHex(5, 37)
        Else
            Me.DxfHandle(5)
        End If
        Me.DxfString(100, "AcDbEntity")
        Me.DxfString(8, "0")
        Me.DxfString(100, "AcDbBlockEnd")
    End Sub


    ''' <summary>
    ''' Writes only the start of an *Active viewport record with a counter handle. Any remaining
    ''' viewport fields are up to the caller.
    ''' </summary>
    Public Sub DxfVPort()
        Me.DxfString(0, "VPORT")
        Me.DxfHandle(5)
        Me.DxfString(100, "AcDbSymbolTableRecord")
        Me.DxfString(100, "AcDbViewportTableRecord")
        Me.DxfString(2, "*Active")
    End Sub


    '  Layer
    Public Sub DxfLayer(ByVal name As String, ByVal flags As Integer, ByVal attrib As DxfAttributes)
        ' An empty name writes nothing. The caller's record count in DxfTableLayers must then
        ' leave that layer out.
        If name = "" Then Return
        Dim color As Integer = attrib.Color
        ' Colours outside 1..255 become 7. For example, 0, 256 and 300 are all written as 7, while
        ' 42 stays 42.
        If color <= 0 OrElse color >= 256 Then color = 7
        Me.DxfString(0, "LAYER")
        ' Layer "0" always gets fixed handle 16. Every other layer consumes a counter handle.
        If name = "0" Then
            Me.DxfHex(5, 16)
        Else
            Me.DxfHandle(5)
        End If
        Me.DxfString(100, "AcDbSymbolTableRecord")
        Me.DxfString(100, "AcDbLayerTableRecord")
        Me.DxfString(2, name)
        Me.DxfInt(70, flags)
        Me.DxfInt(62, color)
        Me.DxfString(6, attrib.LineType)
        Select Case name
            Case "defpoints"
                Me.DxfInt(290, 0)
            Case Else
        End Select
        ' A width of -1 omits the lineweight group entirely. DxfEntityAttributes, by contrast,
        ' always writes it.
        If attrib.Width <> -1 Then Me.DxfInt(370, attrib.Width)
        ' Points to handle 15, the placeholder object written in DxfFakeSectionObjects, so that
        ' object must be present.
        Me.DxfHex(390, 15)
    End Sub

    ''' <summary>
    ''' BYBLOCK, BYLAYER and CONTINUOUS get fixed handles 20, 21 and 22, and their description and
    ''' empty pattern are written before the subclass markers. Other names take a counter handle.
    ''' </summary>
    Public Sub DxfLineType(ByVal name As String, ByVal flags As Integer)
        If name = "" Then Return
        Me.DxfString(0, "LTYPE")
        If name = "BYBLOCK" Then
            Me.DxfHex(5, 20)
            Me.DxfString(3, "")
            Me.DxfInt(72, 65)
            Me.DxfInt(73, 0)
            Me.DxfReal(40, 0.0)
        ElseIf name = "BYLAYER" Then
            Me.DxfHex(5, 21)
            Me.DxfString(3, "")
            Me.DxfInt(72, 65)
            Me.DxfInt(73, 0)
            Me.DxfReal(40, 0.0)
        ElseIf name = "CONTINUOUS" Then
            Me.DxfHex(5, 22)
            Me.DxfString(3, "Solid line")
            Me.DxfInt(72, 65)
            Me.DxfInt(73, 0)
            Me.DxfReal(40, 0.0)
        Else
            Me.DxfHandle(5)
        End If
        Me.DxfString(100, "AcDbSymbolTableRecord")
        Me.DxfString(100, "AcDbLinetypeTableRecord")
        Me.DxfString(2, name)
        Me.DxfInt(70, flags)
        ' Only DASHDOT and DASHDOT2 get pattern elements. Positive lengths are dashes, negative
        ' ones gaps and 0 a dot. The code 40 total equals the sum of absolute element lengths:
        ' 12.7+6.35+0+6.35 = 25.4 here, and 6.35+3.175+0+3.175 = 12.7 below. Any other name has no
        ' pattern.
        If name = "DASHDOT" Then
            Me.DxfString(3, "Dash dot __ . __ . __ . __ . __ . __ . __ . __")
            Me.DxfInt(72, 65)
            Me.DxfInt(73, 4)
            Me.DxfReal(40, 25.4)
            Me.DxfReal(49, 12.7)
            Me.DxfInt(74, 0)
            Me.DxfReal(49, -6.35)
            Me.DxfInt(74, 0)
            Me.DxfReal(49, 0.0)
            Me.DxfInt(74, 0)
            Me.DxfReal(49, -6.35)
            Me.DxfInt(74, 0)
        ElseIf name = "DASHDOT2" Then
            Me.DxfString(3, "Dash dot (.5x) _._._._._._._._._._._._._._._.")
            Me.DxfInt(72, 65)
            Me.DxfInt(73, 4)
            Me.DxfReal(40, 12.7)
            Me.DxfReal(49, 6.35)
            Me.DxfInt(74, 0)
            Me.DxfReal(49, -3.175)
            Me.DxfInt(74, 0)
            Me.DxfReal(49, 0.0)
            Me.DxfInt(74, 0)
            Me.DxfReal(49, -3.175)
            Me.DxfInt(74, 0)
        End If
    End Sub

    ''' <summary>
    ''' The three exact mixed-case space names get fixed handles 31, 27 and 35. Their code 340
    ''' points to layouts 34, 30 and 38 in DxfFakeSectionObjects, whose owner handles (330) point
    ''' back to these records. Other blocks get a counter handle and a 340 of 0.
    ''' </summary>
    Public Sub DxfBlockRecord(ByVal name As String)
        Me.DxfString(0, "BLOCK_RECORD")
        If name = "*Model_Space" Then
            Me.DxfHex(5, 31)
            Me.DxfString(100, "AcDbSymbolTableRecord")
            Me.DxfString(100, "AcDbBlockTableRecord")
            Me.DxfString(2, name)
            Me.DxfHex(340, 34)
        ElseIf name = "*Paper_Space" Then
            Me.DxfHex(5, 27)
            Me.DxfString(100, "AcDbSymbolTableRecord")
            Me.DxfString(100, "AcDbBlockTableRecord")
            Me.DxfString(2, name)
            Me.DxfHex(340, 30)
        ElseIf name = "*Paper_Space0" Then
            Me.DxfHex(5, 35)
            Me.DxfString(100, "AcDbSymbolTableRecord")
            Me.DxfString(100, "AcDbBlockTableRecord")
            Me.DxfString(2, name)
            Me.DxfHex(340, 38)
        Else
            Me.DxfHandle(5)
            Me.DxfString(100, "AcDbSymbolTableRecord")
            Me.DxfString(100, "AcDbBlockTableRecord")
            Me.DxfString(2, name)
            Me.DxfHex(340, 0)
        End If
    End Sub

    ''' <summary>
    ''' Writes the Standard dimension style from the caller's arrow size, extension offset,
    ''' extension overshoot, text height and gap. Code 105 gives it fixed handle 39, and 340 points
    ''' to text style 17 from DxfTableFakeStyle. DxfTableDimStylesFake writes the same handle, so
    ''' only one of the two should go into a file.
    ''' </summary>
    Public Sub DxfDimStyle(ByVal dimasz As Double, ByVal dimexo As Double, ByVal dimexe As Double, ByVal dimtxt As Double, ByVal dimgap As Double)
        Me.DxfString(0, "DIMSTYLE")
        Me.DxfString(100, "AcDbSymbolTableRecord")
        Me.DxfString(100, "AcDbDimStyleTableRecord")
        Me.DxfHex(105, 39)
        Me.DxfString(2, "Standard")

        Me.DxfReal(41, dimasz)
        Me.DxfReal(42, dimexo)
        Me.DxfReal(43, 3.75)

        Me.DxfReal(44, dimexe)
        Me.DxfInt(70, 0)
        Me.DxfInt(73, 0)
        Me.DxfInt(74, 0)
        Me.DxfInt(77, 1)

        Me.DxfInt(78, 8)
        Me.DxfReal(140, dimtxt)
        Me.DxfReal(141, 2.5)

        Me.DxfReal(143, 0.03937007874016)
        Me.DxfReal(147, dimgap)
        Me.DxfInt(171, 3)
        Me.DxfInt(172, 1)
        Me.DxfInt(271, 2)
        Me.DxfInt(272, 2)
        Me.DxfInt(274, 3)
        Me.DxfInt(278, 44)
        Me.DxfInt(283, 0)
        Me.DxfInt(284, 8)

        Me.DxfHex(340, 17)
    End Sub

    ''' <summary>
    ''' Must be matched by DxfSectionEnd. The helpers below only supply the section names.
    ''' </summary>
    Public Sub DxfSection(ByVal name As String)
        'Start of a new section with the specified name.
        Me.DxfString(0, "SECTION")
        Me.DxfString(2, name)
    End Sub

    Public Sub DxfSectionEnd()
        'End of current section
        Me.DxfString(0, "ENDSEC")
    End Sub

    Public Sub DxfSectionHeader()
        Me.DxfSection("HEADER")
    End Sub

    Public Sub DxfSectionTables()
        Me.DxfSection("TABLES")
    End Sub

    Public Sub DxfSectionBlocks()
        Me.DxfSection("BLOCKS")
    End Sub

    Public Sub DxfSectionEntities()
        Me.DxfSection("ENTITIES")
    End Sub

    ''' <summary>
    ''' Writes the whole OBJECTS section, including its opening, but not its ENDSEC. The fixed
    ''' handles here are cross-referenced, so changing one means changing every matching 5, 330, 340
    ''' and 350 value.
    ''' </summary>
    Public Sub DxfFakeSectionObjects()
        'fake  section OBJECTS

        '///////////////////////////
        '// fake objects are copy from AutoCAD
        '///////////////////////////

        Me.DxfString(0, "SECTION")
        Me.DxfString(2, "OBJECTS")

        ' Root dictionary at handle 12, listing child dictionaries 13, 26, 23, 25 and 14, which
        ' are all written below.
        Me.DxfString(0, "DICTIONARY")
        Me.DxfHex(5, 12)
        Me.DxfString(100, "AcDbDictionary")
        Me.DxfInt(280, 0)
        Me.DxfInt(281, 1)
        Me.DxfString(3, "ACAD_GROUP")
        Me.DxfHex(350, 13)
        Me.DxfString(3, "ACAD_LAYOUT")
        Me.DxfHex(350, 26)
        Me.DxfString(3, "ACAD_MLINESTYLE")
        Me.DxfHex(350, 23)
        Me.DxfString(3, "ACAD_PLOTSETTINGS")
        Me.DxfHex(350, 25)
        Me.DxfString(3, "ACAD_PLOTSTYLENAME")
        Me.DxfHex(350, 14)
        Me.DxfString(3, "AcDbVariableDictionary")
        ' Peeks at the counter without consuming it. The variable dictionary written later
        ' receives exactly this handle, because no DxfHandle call happens in between.
        Me.DxfHex(350, Me.DxfGetNextHandle())

        Me.DxfString(0, "DICTIONARY")
        Me.DxfHex(5, 13)
        Me.DxfString(100, "AcDbDictionary")
        Me.DxfInt(280, 0)
        Me.DxfInt(281, 1)

        Me.DxfString(0, "ACDBDICTIONARYWDFLT")
        Me.DxfHex(5, 14)
        Me.DxfString(100, "AcDbDictionary")
        Me.DxfInt(281, 1)
        Me.DxfString(3, "Normal")
        Me.DxfHex(350, 15)
        Me.DxfString(100, "AcDbDictionaryWithDefault")
        Me.DxfHex(340, 15)

        ' Handle 15 is the target of the default entry above and of every layer's code 390.
        Me.DxfString(0, "ACDBPLACEHOLDER")
        Me.DxfHex(5, 15)

        Me.DxfString(0, "DICTIONARY")
        Me.DxfHex(5, 23)
        Me.DxfString(100, "AcDbDictionary")
        Me.DxfInt(280, 0)
        Me.DxfInt(281, 1)
        Me.DxfString(3, "Standard")
        Me.DxfHex(350, 24)
        Me.DxfString(0, "MLINESTYLE")

        Me.DxfHex(5, 24)
        Me.DxfString(100, "AcDbMlineStyle")
        Me.DxfString(2, "STANDARD")
        Me.DxfInt(70, 0)
        Me.DxfString(3, "")
        Me.DxfInt(62, 256)
        Me.DxfReal(51, 90.0)
        Me.DxfReal(52, 90.0)
        Me.DxfInt(71, 2)
        Me.DxfReal(49, 0.5)
        Me.DxfInt(62, 256)
        Me.DxfString(6, "BYLAYER")
        Me.DxfReal(49, -0.5)
        Me.DxfInt(62, 256)
        Me.DxfString(6, "BYLAYER")
        Me.DxfString(0, "DICTIONARY")
        Me.DxfHex(5, 25)
        Me.DxfString(100, "AcDbDictionary")
        Me.DxfInt(280, 0)
        Me.DxfInt(281, 1)
        ' Layout dictionary 26 maps Layout1, Layout2 and Model to layouts 30, 38 and 34.
        Me.DxfString(0, "DICTIONARY")
        Me.DxfHex(5, 26)
        Me.DxfString(100, "AcDbDictionary")
        Me.DxfInt(281, 1)
        Me.DxfString(3, "Layout1")
        Me.DxfHex(350, 30)
        Me.DxfString(3, "Layout2")
        Me.DxfHex(350, 38)
        Me.DxfString(3, "Model")
        Me.DxfHex(350, 34)
        ' Each layout's code 330 names its owning block record: 30 to 27, 34 to 31, and 38 to 35,
        ' matching DxfBlockRecord.
        Me.DxfString(0, "LAYOUT")
        Me.DxfHex(5, 30)
        Me.DxfString(100, "AcDbPlotSettings")
        Me.DxfString(1, "")
        Me.DxfString(2, "C:\\Program Files\\AutoCAD 2002\\plotters\\DWF ePlot (optimized for plotting).pc3")
        Me.DxfString(4, "")
        Me.DxfString(6, "")
        Me.DxfReal(40, 0.0)
        Me.DxfReal(41, 0.0)
        Me.DxfReal(42, 0.0)
        Me.DxfReal(43, 0.0)
        Me.DxfReal(44, 0.0)
        Me.DxfReal(45, 0.0)
        Me.DxfReal(46, 0.0)
        Me.DxfReal(47, 0.0)
        Me.DxfReal(48, 0.0)
        Me.DxfReal(49, 0.0)
        Me.DxfReal(140, 0.0)
        Me.DxfReal(141, 0.0)
        Me.DxfReal(142, 1.0)
        Me.DxfReal(143, 1.0)
        Me.DxfInt(70, 688)
        Me.DxfInt(72, 0)
        Me.DxfInt(73, 0)
        Me.DxfInt(74, 5)
        Me.DxfString(7, "")
        Me.DxfInt(75, 16)
        Me.DxfReal(147, 1.0)
        Me.DxfReal(148, 0.0)
        Me.DxfReal(149, 0.0)
        Me.DxfString(100, "AcDbLayout")
        Me.DxfString(1, "Layout1")
        Me.DxfInt(70, 1)
        Me.DxfInt(71, 1)
        Me.DxfReal(10, 0.0)
        Me.DxfReal(20, 0.0)
        Me.DxfReal(11, 420.0)
        Me.DxfReal(21, 297.0)
        Me.DxfReal(12, 0.0)
        Me.DxfReal(22, 0.0)
        Me.DxfReal(32, 0.0)
        Me.DxfReal(14, 1E+20)
        Me.DxfReal(24, 1E+20)
        Me.DxfReal(34, 1E+20)
        Me.DxfReal(15, -1E+20)
        Me.DxfReal(25, -1E+20)
        Me.DxfReal(35, -1E+20)
        Me.DxfReal(146, 0.0)
        Me.DxfReal(13, 0.0)
        Me.DxfReal(23, 0.0)
        Me.DxfReal(33, 0.0)
        Me.DxfReal(16, 1.0)
        Me.DxfReal(26, 0.0)
        Me.DxfReal(36, 0.0)
        Me.DxfReal(17, 0.0)
        Me.DxfReal(27, 1.0)
        Me.DxfReal(37, 0.0)
        Me.DxfInt(76, 0)
        Me.DxfHex(330, 27)
        Me.DxfString(0, "LAYOUT")
        Me.DxfHex(5, 34)
        Me.DxfString(100, "AcDbPlotSettings")
        Me.DxfString(1, "")
        Me.DxfString(2, "C:\\Program Files\\AutoCAD 2002\\plotters\\DWF ePlot (optimized for plotting).pc3")
        Me.DxfString(4, "")
        Me.DxfString(6, "")
        Me.DxfReal(40, 0.0)
        Me.DxfReal(41, 0.0)
        Me.DxfReal(42, 0.0)
        Me.DxfReal(43, 0.0)
        Me.DxfReal(44, 0.0)
        Me.DxfReal(45, 0.0)
        Me.DxfReal(46, 0.0)
        Me.DxfReal(47, 0.0)
        Me.DxfReal(48, 0.0)
        Me.DxfReal(49, 0.0)
        Me.DxfReal(140, 0.0)
        Me.DxfReal(141, 0.0)
        Me.DxfReal(142, 1.0)
        Me.DxfReal(143, 1.0)
        Me.DxfInt(70, 1712)
        Me.DxfInt(72, 0)
        Me.DxfInt(73, 0)
        Me.DxfInt(74, 0)
        Me.DxfString(7, "")
        Me.DxfInt(75, 0)
        Me.DxfReal(147, 1.0)
        Me.DxfReal(148, 0.0)
        Me.DxfReal(149, 0.0)
        Me.DxfString(100, "AcDbLayout")
        Me.DxfString(1, "Model")
        Me.DxfInt(70, 1)
        Me.DxfInt(71, 0)
        Me.DxfReal(10, 0.0)
        Me.DxfReal(20, 0.0)
        Me.DxfReal(11, 12.0)
        Me.DxfReal(21, 9.0)
        Me.DxfReal(12, 0.0)
        Me.DxfReal(22, 0.0)
        Me.DxfReal(32, 0.0)
        Me.DxfReal(14, 0.0)
        Me.DxfReal(24, 0.0)
        Me.DxfReal(34, 0.0)
        Me.DxfReal(15, 0.0)
        Me.DxfReal(25, 0.0)
        Me.DxfReal(35, 0.0)
        Me.DxfReal(146, 0.0)
        Me.DxfReal(13, 0.0)
        Me.DxfReal(23, 0.0)
        Me.DxfReal(33, 0.0)
        Me.DxfReal(16, 1.0)
        Me.DxfReal(26, 0.0)
        Me.DxfReal(36, 0.0)
        Me.DxfReal(17, 0.0)
        Me.DxfReal(27, 1.0)
        Me.DxfReal(37, 0.0)
        Me.DxfInt(76, 0)
        Me.DxfHex(330, 31)
        Me.DxfString(0, "LAYOUT")
        Me.DxfHex(5, 38)
        Me.DxfString(100, "AcDbPlotSettings")
        Me.DxfString(1, "")
        Me.DxfString(2, "C:\\Program Files\\AutoCAD 2002\\plotters\\DWF ePlot (optimized for plotting).pc3")
        Me.DxfString(4, "")
        Me.DxfString(6, "")
        Me.DxfReal(40, 0.0)
        Me.DxfReal(41, 0.0)
        Me.DxfReal(42, 0.0)
        Me.DxfReal(43, 0.0)
        Me.DxfReal(44, 0.0)
        Me.DxfReal(45, 0.0)
        Me.DxfReal(46, 0.0)
        Me.DxfReal(47, 0.0)
        Me.DxfReal(48, 0.0)
        Me.DxfReal(49, 0.0)
        Me.DxfReal(140, 0.0)
        Me.DxfReal(141, 0.0)
        Me.DxfReal(142, 1.0)
        Me.DxfReal(143, 1.0)
        Me.DxfInt(70, 688)
        Me.DxfInt(72, 0)
        Me.DxfInt(73, 0)
        Me.DxfInt(74, 5)
        Me.DxfString(7, "")
        Me.DxfInt(75, 16)
        Me.DxfReal(147, 1.0)
        Me.DxfReal(148, 0.0)
        Me.DxfReal(149, 0.0)
        Me.DxfString(100, "AcDbLayout")
        Me.DxfString(1, "Layout2")
        Me.DxfInt(70, 1)
        Me.DxfInt(71, 2)
        Me.DxfReal(10, 0.0)
        Me.DxfReal(20, 0.0)
        Me.DxfReal(11, 12.0)
        Me.DxfReal(21, 9.0)
        Me.DxfReal(12, 0.0)
        Me.DxfReal(22, 0.0)
        Me.DxfReal(32, 0.0)
        Me.DxfReal(14, 0.0)
        Me.DxfReal(24, 0.0)
        Me.DxfReal(34, 0.0)
        Me.DxfReal(15, 0.0)
        Me.DxfReal(25, 0.0)
        Me.DxfReal(35, 0.0)
        Me.DxfReal(146, 0.0)
        Me.DxfReal(13, 0.0)
        Me.DxfReal(23, 0.0)
        Me.DxfReal(33, 0.0)
        Me.DxfReal(16, 1.0)
        Me.DxfReal(26, 0.0)
        Me.DxfReal(36, 0.0)
        Me.DxfReal(17, 0.0)
        Me.DxfReal(27, 1.0)
        Me.DxfReal(37, 0.0)
        Me.DxfInt(76, 0)
        Me.DxfHex(330, 35)
        ' Consumes the handle peeked earlier. If the counter holds 80 here, this dictionary is 80,
        ' DIMASSOC points to 82, HIDETEXT to 81, and the two variables below take 81 (value 2) and
        ' then 82 (value 1).
        Me.DxfString(0, "DICTIONARY")
        Me.DxfHandle(5)
        Me.DxfString(100, "AcDbDictionary")
        Me.DxfInt(281, 1)
        Me.DxfString(3, "DIMASSOC")
        ' The +1 is needed because DIMASSOC's variable is the second one written below, after
        ' HIDETEXT's.
        Me.DxfHex(350, Me.DxfGetNextHandle() + 1)
        Me.DxfString(3, "HIDETEXT")
        Me.DxfHex(350, Me.DxfGetNextHandle())
        ' Written in HIDETEXT-then-DIMASSOC order so that the consumed handles match the
        ' references above. Swapping the two records would cross the links.
        Me.DxfString(0, "DICTIONARYVAR")
        Me.DxfHandle(5)
        Me.DxfString(100, "DictionaryVariables")
        Me.DxfInt(280, 0)
        Me.DxfInt(1, 2)
        Me.DxfString(0, "DICTIONARYVAR")
        Me.DxfHandle(5)
        Me.DxfString(100, "DictionaryVariables")
        Me.DxfInt(280, 0)
        Me.DxfInt(1, 1)
    End Sub

    ''' <summary>
    ''' Opens a table. num must equal the number of records the caller writes before DxfTableEnd,
    ''' and the table handle is supplied by the caller rather than the counter.
    ''' </summary>
    Public Sub DxfTable(ByVal name As String, ByVal num As Integer, ByVal handle As Integer)
        'A table will start with the code "0", "TABLE" sequence followed
        'by the table name sequence (code 2). After that follow sequence
        'with the handle (code 5) and the subclass marker (code 100).
        'Layer table in subclass the marker uses the value "AcDbSymbolTable"
        'Next sequence number of records in the table (code 70).
        Me.DxfString(0, "TABLE")
        Me.DxfString(2, name)
        Me.DxfHex(5, handle)
        Me.DxfString(100, "AcDbSymbolTable")
        Me.DxfInt(70, num)
    End Sub

    Public Sub DxfTableLayers(ByVal num As Integer)
        ' Fixed table handles used across this class are BLOCK_RECORD 1, LAYER 2, STYLE 3, LTYPE
        ' 5, VIEW 6, UCS 7, VPORT 8 and DIMSTYLE 10.
        Me.DxfTable("LAYER", num, 2)
    End Sub

    ' DXF codename is "BLOCK_RECORD"
    Public Sub DxfTableBlockRecords()
        Me.DxfTable("BLOCK_RECORD", 1, 1)
    End Sub

    ''' <summary>
    ''' Writes the DIMSTYLE table header and one Standard record with fixed values. The caller still
    ''' has to close the table with DxfTableEnd.
    ''' </summary>
    Public Sub DxfTableDimStylesFake()
        Me.DxfTable("DIMSTYLE", 1, 10)
        Me.DxfString(100, "AcDbDimStyleTable")
        Me.DxfInt(71, 0)
        Me.DxfString(0, "DIMSTYLE")
        Me.DxfString(100, "AcDbSymbolTableRecord")
        Me.DxfString(100, "AcDbDimStyleTableRecord")
        Me.DxfHex(105, 39)
        Me.DxfString(2, "Standard")

        Me.DxfReal(41, 2.5)
        Me.DxfReal(42, 0.6)
        Me.DxfReal(43, 3.75)

        Me.DxfReal(44, 1.3)
        Me.DxfInt(70, 0)
        Me.DxfInt(73, 0)
        Me.DxfInt(74, 0)
        Me.DxfInt(77, 1)
        Me.DxfInt(78, 8)
        Me.DxfReal(140, 2.5)
        Me.DxfReal(141, 2.5)
        Me.DxfReal(143, 0.03937007874016)
        Me.DxfReal(147, 0.6)
        Me.DxfInt(171, 3)
        Me.DxfInt(172, 1)
        Me.DxfInt(271, 2)
        Me.DxfInt(272, 2)
        Me.DxfInt(274, 3)
        Me.DxfInt(278, 44)
        Me.DxfInt(283, 0)
        Me.DxfInt(284, 8)
        Me.DxfHex(340, 17)
    End Sub

    Public Sub DxfTableLineTypes(ByVal num As Integer)
        'A table will start with the code "0", "TABLE" sequence followed
        'by the table name sequence of linetype are "LTYPE". (code 2). After that follow sequence
        'with the handle (code 5) and the subclass marker (code 100).
        'Line types table in subclass the marker uses the value "AcDbSymbolTable"
        'Next sequence number of records in the table (code 70).
        Me.DxfTable("LTYPE", num, 5)
    End Sub

    ''' <summary>
    ''' Writes the VPORT table with one complete *Active record, which consumes one counter handle.
    ''' The table still needs DxfTableEnd.
    ''' </summary>
    Public Sub DxfTableFakeVPort()
        Me.DxfTable("VPORT", 1, 8)
        Me.DxfString(0, "VPORT")
        Me.DxfHandle(5)
        Me.DxfString(100, "AcDbSymbolTableRecord")
        Me.DxfString(100, "AcDbViewportTableRecord")
        Me.DxfString(2, "*Active")
        Me.DxfInt(70, 0)
        Me.DxfReal(10, 0.0)
        Me.DxfReal(20, 0.0)
        Me.DxfReal(11, 1.0)
        Me.DxfReal(21, 1.0)
        Me.DxfReal(12, 286.3055555555555)
        Me.DxfReal(22, 148.5)
        Me.DxfReal(13, 0.0)
        Me.DxfReal(23, 0.0)
        Me.DxfReal(14, 10.0)
        Me.DxfReal(24, 10.0)
        Me.DxfReal(15, 10.0)
        Me.DxfReal(25, 10.0)
        Me.DxfReal(16, 0.0)
        Me.DxfReal(26, 0.0)
        Me.DxfReal(36, 1.0)
        Me.DxfReal(17, 0.0)
        Me.DxfReal(27, 0.0)
        Me.DxfReal(37, 0.0)
        Me.DxfReal(40, 297.0)
        Me.DxfReal(41, 1.92798353909465)
        Me.DxfReal(42, 50.0)
        Me.DxfReal(43, 0.0)
        Me.DxfReal(44, 0.0)
        Me.DxfReal(50, 0.0)
        Me.DxfReal(51, 0.0)
        Me.DxfInt(71, 0)
        Me.DxfInt(72, 100)
        Me.DxfInt(73, 1)
        Me.DxfInt(74, 3)
        Me.DxfInt(75, 1)
        Me.DxfInt(76, 1)
        Me.DxfInt(77, 0)
        Me.DxfInt(78, 0)
        Me.DxfInt(281, 0)
        Me.DxfInt(65, 1)
        Me.DxfReal(110, 0.0)
        Me.DxfReal(120, 0.0)
        Me.DxfReal(130, 0.0)
        Me.DxfReal(111, 1.0)
        Me.DxfReal(121, 0.0)
        Me.DxfReal(131, 0.0)
        Me.DxfReal(112, 0.0)
        Me.DxfReal(122, 1.0)
        Me.DxfReal(132, 0.0)
        Me.DxfInt(79, 0)
        Me.DxfReal(146, 0.0)
    End Sub


    ''' <summary>
    ''' VIEW and UCS tables are written with zero records, so each is immediately followed by
    ''' DxfTableEnd.
    ''' </summary>
    Public Sub DxfTableFakeView()
        Me.DxfTable("VIEW", 0, 6)
    End Sub

    Public Sub DxfTableFakeUcs()
        Me.DxfTable("UCS", 0, 7)
    End Sub


    ''' <summary>
    ''' The Standard text style at handle 17, which both dimension-style writers reference through
    ''' code 340. It is followed by DxfTableEnd.
    ''' </summary>
    Public Sub DxfTableFakeStyle()
        Me.DxfTable("STYLE", 1, 3)
        Me.DxfString(0, "STYLE")
        Me.DxfHex(5, 17)
        Me.DxfString(100, "AcDbSymbolTableRecord")
        Me.DxfString(100, "AcDbTextStyleTableRecord")
        Me.DxfString(2, "Standard")
        Me.DxfInt(70, 0)
        Me.DxfReal(40, 0.0)
        Me.DxfReal(41, 0.75)
        Me.DxfReal(50, 0.0)
        Me.DxfInt(71, 0)
        Me.DxfReal(42, 2.5)
        Me.DxfString(3, "txt")
        Me.DxfString(4, "")
    End Sub


    ''' <summary>
    ''' Each table opened by DxfTable or a table helper needs exactly one of these.
    ''' </summary>
    Public Sub DxfTableEnd()
        'The end of a table is marked with the specified sequence "0", "ENDTAB".
        'All records of the table must be exactly between the beginning and the
        'end of the table
        Me.DxfString(0, "ENDTAB")
    End Sub

    'entities
    Public Sub DxfEntity(ByVal entTypeName As String)
        'Their definitions are enhanced to include, what layer (color and
        'line type) they belong to, or to find whether the entity still on the
        'layer that has been deprecated. DXF format adds a record of the unique
        'identifier (handle) for each entity. Thanks to the handle each DXF object
        'is non-interchangeable in the file. Other entities can point to an object
        'through its handle. So in the case change names and logical layers text file may
        'contain tens or hundreds of sentences, do not have to change
        '(They do not change its handle), only the definition of layers.
        'Also, each new entity must also be tagged with a dedicates (code 0) for that entity type
        'The first sequence that follows the specified record type  (code 5)

        Me.DxfString(0, entTypeName)
        ' Every entity takes the next counter handle, in call order. The first handle handed out
        ' after construction is written as 30, the next as 31.
        Me.DxfHandle(5)
    End Sub

    ''' <summary>
    ''' Shared layer, colour, lineweight and linetype block for entities. The caller must supply a
    ''' non-null layer and linetype string.
    ''' </summary>
    Public Sub DxfEntityAttributes(ByVal attrib As DxfAttributes)
        Me.DxfString(8, attrib.Layer)
        ' Values above 256 are treated as true colour: code 62 gets 7 and the raw integer goes to
        ' 420. Values of 256 or below, including 0 and negatives, go straight to 62.
        If attrib.Color > 256 Then
            Me.DxfInt(62, 7)
            Me.DxfInt(420, attrib.Color)
        Else
            Me.DxfInt(62, attrib.Color)
        End If
        ' Lineweight is always written here, even -1, unlike DxfLayer, which omits it.
        Me.DxfInt(370, attrib.Width)
        Me.DxfString(6, attrib.LineType)
    End Sub

    ''' <summary>
    ''' Derives the Y and Z codes by adding 10 and 20, so gc 10 writes 10/20/30 and gc 13 writes
    ''' 13/23/33. Z is always 0.
    ''' </summary>
    Public Sub DxfCoord2D(ByVal gc As Integer, ByVal x As Double, ByVal y As Double)
        Me.DxfReal(gc, x)
        Me.DxfReal(gc + 10, y)
        Me.DxfReal(gc + 20, 0.0)
    End Sub

    ''' <summary>
    ''' The only place the counter advances. Each call writes the current value in hex and then
    ''' increments it.
    ''' </summary>
    Public Sub DxfHandle(ByVal gc As Integer)
        Me.DxfHex(gc, Me.handle)
        Me.handle += 1
    End Sub

    ''' <summary>
    ''' Returns the handle the next DxfHandle call will write, without consuming it.
    ''' </summary>
    Public Function DxfGetNextHandle() As Integer
        Return Me.handle
    End Function

    ''' <summary>
    ''' Right-aligns the group code to three characters: code 8 becomes "  8", 62 becomes " 62" and
    ''' 370 stays "370". Codes of 1000 and up get no padding and are wider.
    ''' </summary>
    Public Sub DxfString(ByVal gCode As Integer, ByVal value As String)
        Dim padding As String = ""
        If gCode < 10 Then
            padding = "  "
        ElseIf gCode < 100 Then
            padding = " "
        End If
        sw.WriteLine(padding & gCode.ToString())
        sw.WriteLine(value)
    End Sub


    'write a dxf int
    Public Sub DxfInt(ByVal gCode As Integer, ByVal value As Integer)
        Dim padding As String = ""
        If gCode < 10 Then
            padding = "  "
        ElseIf gCode < 100 Then
            padding = " "
        End If
        sw.WriteLine(padding & gCode.ToString())
        ' The integer goes through the writer's own overload, not the en-US culture used for
        ' reals.
        sw.WriteLine(value)
    End Sub


    'write a dxf real (floating point)
    Public Sub DxfReal(ByVal gCode As Integer, ByVal value As Double)
        Dim padding As String = ""
        If gCode < 10 Then
            padding = "  "
        ElseIf gCode < 100 Then
            padding = " "
        End If
        sw.WriteLine(padding & gCode.ToString())
        ' Always five decimals with a dot: 1.25 gives "1.25000", -0.0883883476483184 gives
        ' "-0.08839", and 1E+20 gives the full 21-digit integer part followed by ".00000".
        sw.WriteLine(String.Format(ci, "{0:f5}", value))
    End Sub


    'write a dxf hex value
    Public Sub DxfHex(ByVal gCode As Integer, ByVal value As Integer)
        Dim padding As String = ""
        If gCode < 10 Then
            padding = "  "
        ElseIf gCode < 100 Then
            padding = " "
        End If
        sw.WriteLine(padding & gCode.ToString())
        ' Uppercase hex without leading zeros or a culture: 48 gives "30", 255 gives "FF" and
        ' &HFFFF gives "FFFF".
        sw.WriteLine(String.Format("{0:X}", value))
    End Sub
End Class
