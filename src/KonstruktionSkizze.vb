' Builds and prints the construction sketch printout from the main form's data. PrintToPaper
' creates a ResultPlotHBV5 report, shows a progress window while Seitenkopf, QuerschnittsGrafik
' and VerbinderVerteilung each add one element to it, and then prints the report. The three
' IPrintable classes draw themselves into the report's PrintingSystem at a given vertical offset
' in millimetres. Each one stores in LastLocationY the offset where the next element should start.
' The section methods call pr.Add, so they must run only after PrintToPaper has assigned pr.
Imports DevExpress.XtraPrinting
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.ComponentModel

Public Class KonstruktionSkizze
   Private Const nl As String = ControlChars.CrLf
   ''' <summary>
   ''' Report being assembled; it is assigned in PrintToPaper and filled by the private section
   ''' methods.
   ''' </summary>
   Private pr As ResultPlotHBV5
   Private ht As Hashtable
   Private MainFrm As MainForm
   Private traeger As HbvTraeger

   Private Ver As DataTable

   ''' <summary>
   ''' Keeps the main form as the source of every printed value; traeger is captured once here.
   ''' </summary>
   Public Sub New(ByRef MainForm As MainForm)
      MyBase.New()
      MainFrm = MainForm
      traeger = MainFrm.HbvTraeger
   End Sub


#Region " features "
   ''' <summary>
   ''' Elements are added in page order, because ResultPlotHBV5.Print lays out its items in the
   ''' order they were added.
   ''' </summary>
   Public Sub PrintToPaper()

      ' Export option print makes ResultPlotHBV5.Print send the document to the printer and then
      ' show the preview, and True turns page numbers on; the plan plot's PrintingSystem becomes
      ' the document being drawn into.
      pr = New ResultPlotHBV5(MainFrm.PlanPlot, MainFrm.Firmenlogo, MainFrm.SFSlogo, True, MainFrm.RichTextBox_Seitenkopf, MainFrm.Projekt, MainFrm.Pos, Enums.ExportOptionen.print, MainFrm.Sprache.PlotString_Seite, MainFrm.Sprache.PlotString_von, "6.1.1 © 2025-01-21")

      ' The progress window only gives feedback while elements are collected; it is disposed
      ' before pr.Print renders anything.
      Dim myDS As New DruckSpooler("printing")
      With myDS
         .ProgressBar1.Value = 0
         .Show()
         .StartPosition = FormStartPosition.CenterScreen
         .TopLevel = True
         ' Headline first, then the cross-section image, then the connector layout, which is also
         ' their top-to-bottom order on the page.
         Seitenkopf()
         .ProgressBar1.Value = 5
         QuerschnittsGrafik()
         .ProgressBar1.Value = 30
         VerbinderVerteilung()
         .ProgressBar1.Value = 70
         .Dispose()
      End With


      ' Rendering happens only here, so the elements added above are drawn in a single pass.
      pr.Print()

   End Sub


#End Region

#Region "Print "

   ''' <summary>
   ''' Adds one headline element holding the project and position lines.
   ''' </summary>
   Private Sub Seitenkopf()
      Dim mydir As String = IO.Path.Combine(MainFrm.ExeDir, "ressourcen") & IO.Path.DirectorySeparatorChar
      Dim bmp As New Bitmap(mydir & "sfslogo.jpg")
      bmp.Dispose()

      '
      '   Write Projektinfo in tbProjekt
      '
      Dim _projText As String = vbCrLf & " " & MainFrm.Sprache.String_Projekt & " " & MainFrm.Projekt
      ' Each part starts with a line break and a space, e.g. CrLf + " " + label + " " + position
      ' value.
      Dim _posText As String = vbCrLf & " " & MainFrm.Sprache.Lbl_Ausdruck_Position & " " & MainFrm.Pos

      '
      '   write Projektinfo
      '
      Dim ps As PrintingSystem = New PrintingSystem
      Dim ht As New Hashtable
      Dim str As String = " "

      Select Case MainFrm.HbvTraeger.Bemessungsnorm
         Case Enums.Bemessungsnormen.DIN1052_2004
            str = "  DIN 1052:2008"
         Case Enums.Bemessungsnormen.EC5
            str = "  EN 1995-1-1 (Eurocode 5)"
         Case Enums.Bemessungsnormen.SIA_265
            str = "  SIA 265:2012"
         Case Else
            str = "  NTC 2008"
      End Select

      ps.Graph.PageUnit = GraphicsUnit.Millimeter

      Dim pt As New PrintingBigHeadline
      Dim _bemessungsnorm As String = "DIN 1052:2008"

      Select Case MainFrm.HbvTraeger.Bemessungsnorm
         Case Enums.Bemessungsnormen.DIN1052_2004
            _bemessungsnorm = "DIN 1052:2008"
         Case Enums.Bemessungsnormen.EC5
            _bemessungsnorm = "EN 1995-1-1:2004"
         Case Enums.Bemessungsnormen.SIA_265
            _bemessungsnorm = "SIA 265:2012"
         Case Enums.Bemessungsnormen.NTC_2008
            _bemessungsnorm = "NTC:2008"
      End Select

      ' nl is also CrLf, so the text reads CrLf " Projekt…" CrLf CrLf " Position…", giving a blank
      ' line before and between the two entries.
      pt.FreierText = _projText & nl & _posText
      pr.Add(pt)

   End Sub


   ''' <summary>
   ''' Adds the cross-section image with connectors, captioned with the static-system section label.
   ''' </summary>
   Private Sub QuerschnittsGrafik()

      Dim pi As New PrintingImage(MainFrm.print_Querschnitt_mitVB)

      pi.Hint = MainFrm.Sprache.String_Statisches_System_Schnitt
      pr.Add(pi)
   End Sub


   ''' <summary>
   ''' Adds the optimized connector distribution plot with its caption.
   ''' </summary>
   Private Sub VerbinderVerteilung()

      Dim pi As New PrintingImage(MainFrm.plot_VB_Anordnung)
      pi.Hint = MainFrm.Sprache.String_Optimierte_Verbinderverteilung
      pr.Add(pi)
   End Sub

#End Region

End Class

''' <summary>
''' Prints free text as a bold 14 pt headline on a light gray background, measured to at most 160 mm
''' wide.
''' </summary>
Public Class PrintingBigHeadline
   Implements IPrintable

   Private _text As String, _lalo As Single


   Public Sub New()
      'nop
   End Sub


   ''' <summary>
   ''' Holds 0 until Print has run; afterwards it is the offset where the next element begins.
   ''' </summary>
   ReadOnly Property LastLocationY() As Single Implements IPrintable.LastLocationY
      Get
         Return _lalo
      End Get
   End Property


   Property FreierText() As String
      Get
         Return _text
      End Get
      Set(ByVal Value As String)
         _text = Value
      End Set
   End Property


   ''' <summary>
   ''' Draws the text at the given offset, then sets LastLocationY to that offset plus the measured
   ''' text height plus a 5 mm gap.
   ''' </summary>
   Sub Print(ByRef PrintSystem As PrintingSystem, ByVal Offset As Single) Implements IPrintable.Print
      Dim _gr As BrickGraphics = PrintSystem.Graph
      _gr.StringFormat = New BrickStringFormat(New StringFormat(StringFormatFlags.LineLimit))
      _gr.Font = New Font("Arial", 14, FontStyle.Bold)

      ' avoid box around text => no borders
      '==> avoid print backgound around borders which are forced after executing method call "DrawString"
      _gr.DefaultBrickStyle.Sides = BorderSide.None
      ' The gray background applies to the string brick drawn below and is reset to transparent at
      ' the end, so later elements do not inherit it.
      _gr.BackColor = Color.LightGray

      ' get size for headline, e.g. to fix headline length
      Dim s As SizeF = New SizeF(BrickGraphics.MeasureString(_text, _gr.Font, 160, New StringFormat(StringFormatFlags.MeasureTrailingSpaces), GraphicsUnit.Millimeter))

      ' Write text
      _gr.DrawString(_text, New RectangleF(0, Offset, s.Width, s.Height))
      ' Example: Offset 5 and a measured height of 12 give a next position of 22.
      _lalo = Offset + s.Height + 5


      ' avoid print backgound after next return!
      _gr.BackColor = Color.Transparent
   End Sub

End Class

''' <summary>
''' Prints a caption, a custom brick in a fixed 120 × 70 area, and a scale label beneath it.
''' </summary>
Public Class PrintingBrick
   Implements IPrintable

   Private _brick As IBrick
   Private _lalo As Single
   Private _hint As String


   Public Sub New(ByRef CustumBrick As IBrick)
      _brick = CustumBrick
   End Sub


   ReadOnly Property LastLocationY() As Single Implements IPrintable.LastLocationY
      Get
         Return _lalo
      End Get
   End Property


   Property Hint() As String
      Get
         Return _hint
      End Get
      Set(ByVal Value As String)
         _hint = Value
      End Set
   End Property


   Public Sub Print(ByRef PrintSystem As PrintingSystem, ByVal Offset As Single) Implements IPrintable.Print
      Dim _gr As BrickGraphics = PrintSystem.Graph
      Dim _dxgr As DevExpress.XtraPrinting.IBrickGraphics = PrintSystem.Graph

      _gr.Font = New Font("Arial", 12, FontStyle.Bold)
      _gr.DrawString(_hint, New RectangleF(0, Offset, _gr.ClientPageSize.Width, _gr.MeasureString(_hint).Height))
      ' The brick starts directly under the caption, one measured caption height lower.
      Offset = Offset + _gr.MeasureString(_hint).Height

      ' The size is fixed regardless of the brick's content, so the offset advances by exactly 70.
      _dxgr.DrawBrick(_brick, New RectangleF(0, Offset, 120, 70))
      Offset = Offset + 70
      '
      '   paint scale hint
      '
      _gr.Font = New Font("Arial Narrow", 10, FontStyle.Regular)
      _gr.DrawString("M 1 : ", New RectangleF(0, Offset, _gr.ClientPageSize.Width, _gr.MeasureString("M 1: ").Height))
      Offset = Offset + _gr.MeasureString("M 1: ").Height

      ' The result is the caption height plus 70 plus the scale-label height, added to the
      ' incoming offset.
      _lalo = Offset
   End Sub

End Class

''' <summary>
''' Prints a hint text and an image below it inside one framed area.
''' </summary>
Public Class PrintingImage
   Implements IPrintable


   Private _pic As Image
   Private _lastlocationY As Single
   Private _hint As String


   Public Sub New(ByVal Image As Image)
      _pic = Image
   End Sub


   Property Hint() As String
      Get
         Return _hint
      End Get
      Set(ByVal Value As String)
         _hint = Value
      End Set
   End Property


   ReadOnly Property LastLocationY() As Single Implements IPrintable.LastLocationY
      Get
         Return _lastlocationY
      End Get
   End Property


   ''' <summary>
   ''' The frame starts 15 mm below OffsetY. Its height is the hint height plus the image height
   ''' converted to millimetres plus 5.
   ''' </summary>
   Public Sub Print(ByRef PrintSystem As PrintingSystem, ByVal OffsetY As Single) Implements IPrintable.Print
      '
      ' sets the drawing position.
      '
      Dim _gr As BrickGraphics = PrintSystem.Graph
      Dim _ib As ImageBrick = New ImageBrick()
      Dim _sf As StringFormat = New StringFormat()

      _sf.Alignment = System.Drawing.StringAlignment.Near
      _gr.PageUnit = GraphicsUnit.Millimeter
      _gr.Modifier = BrickModifier.None
      _gr.Font = New Font("Arial Narrow", 11, FontStyle.Bold)

      '
      '   ---------------------------------------------------------
      '   Write Bemerkung und surround it with a box
      '   ---------------------------------------------------------
      Dim _r As New RectangleF(0, OffsetY + 15, _gr.ClientPageSize.Width - 10, BrickGraphics.MeasureString(_hint, _gr.Font, (_gr.ClientPageSize.Width - 10), _sf, GraphicsUnit.Millimeter).Height + (_pic.Height * 0.0846666667F) + 5)

      ' The empty frame brick and the hint and image bricks are drawn between BeginUnionRect and
      ' EndUnionRect.
      _gr.BeginUnionRect()
      _gr.DrawEmptyBrick(_r)

      OffsetY += 15
      _gr.Font = New Font("Arial Narrow", 11, FontStyle.Regular)
      _gr.DefaultBrickStyle.Sides = BorderSide.None
      _gr.StringFormat = New BrickStringFormat(_sf)
      _gr.DrawString(_hint, New RectangleF(0, OffsetY, BrickGraphics.MeasureString(_hint, _gr.Font, (_gr.ClientPageSize.Width - 10), _sf, GraphicsUnit.Millimeter).Width + 10, BrickGraphics.MeasureString(_hint, _gr.Font, (_gr.ClientPageSize.Width - 10), _sf, GraphicsUnit.Millimeter).Height))
      ' OffsetY now points just below the hint text in millimetres.
      OffsetY += BrickGraphics.MeasureString(_hint, _gr.Font, (_gr.ClientPageSize.Width - 10), _sf, GraphicsUnit.Millimeter).Height

      '
      '   Place image on same page right below
      '
      _gr.PageUnit = GraphicsUnit.Document
      ' Converts millimetres to Document units and adds 80 units (about 6.8 mm) of space. Example:
      ' OffsetY 40 mm becomes 40 / 0.0846667 ≈ 472.4, plus 80 gives 552.4.
      _ib = _gr.DrawImage(_pic, New RectangleF(0, CType(OffsetY / 0.08466666666666667, Single) + 80, _pic.Width, _pic.Height), BorderSide.None, Color.Transparent)

      ' Adds only the image height in millimetres to the offset below the hint; the 80-unit gap
      ' and the frame's extra 5 are not included.
      _lastlocationY = OffsetY + (_pic.Height * 0.0846666667F)

      '
      '   restore printing units (needed for next plottings)
      '
      _gr.PageUnit = GraphicsUnit.Millimeter
      _gr.EndUnionRect()
   End Sub
End Class
