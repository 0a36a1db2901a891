Imports System.IO.Directory
Imports System.IO
Imports DevExpress.XtraPrinting


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public Const values are copied into any assembly compiled against them. Such code only sees
    ''' a changed value after it is rebuilt, and this holds for every constant in this block.
    ''' </summary>
    Public Const Version As String = "6.1.1 © 2025-01-21"

    ''' <summary>
    ''' vbCrLf is the two characters CR and LF, so each line break adds 2 to a string's Length.
    ''' </summary>
    Public Const nl As String = vbCrLf 'Newline (Abk.)
    ''' <summary>
    ''' PrintFactor_kompakt is derived from this value, so changing it rescales both print sizes.
    ''' </summary>
    Public Const PrintFactor As Integer = 2 'Faktor, um die Grafiken für den Ausdruck grösser zu machen.
    ''' <summary>
    ''' PrintFactor * 2.5 is a Double that is converted to Integer. With PrintFactor = 2 this is
    ''' exactly 5. An odd PrintFactor would produce a .5 value, which VB rounds to the even
    ''' neighbour: 3 * 2.5 = 7.5 becomes 8.
    ''' </summary>
    Public Const PrintFactor_kompakt As Integer = PrintFactor * 2.5
    ''' <summary>
    ''' Every page and plot size below is a multiple of this value, so changing it rescales all of
    ''' them together. The pixel count of an image grows with the square of the change.
    ''' </summary>
    Public Const Resolution As Integer = 300 'Auflösung der Grafiken (Punkte/Zoll)
    ''' <summary>
    ''' 300 * 6 = 1800 pixels, which is 6 inches of drawing width at this resolution.
    ''' </summary>
    Public Const Seitenbreite As Integer = Resolution * 6 'Breite einer A4 Seite
    ''' <summary>
    ''' Resolution * 2 / 3 uses floating-point division, so the whole sum is a Double that is then
    ''' rounded to Integer. 300 * 8 + 600 / 3 = 2400 + 200 = 2600 pixels, which is 8 2/3 inches at
    ''' 300 dpi. A Resolution that is not divisible by 3 leaves a fraction that gets rounded: 250
    ''' gives 2000 + 166.67, stored as 2167.
    ''' </summary>
    Public Const Seitenhoehe As Integer = Resolution * 8 + Resolution * 2 / 3 'Höhe einer A4 Seite
    ''' <summary>
    ''' 300 * 15 = 4500 pixels, or 15 inches. Plothoehe below comes out at the same 2600 pixels as
    ''' Seitenhoehe, so page and plot differ only in width.
    ''' </summary>
    Public Const Plotbreite As Integer = Resolution * 15 'Breite einer A3 Seite
    Public Const Plothoehe As Integer = Resolution * 8 + Resolution * 2 / 3 'Höhe einer A3 Seite

    ''' <summary>
    ''' Nothing until assigned. Formatting and parsing calls given a Nothing provider fall back to
    ''' the current thread culture, so decimal separators then follow the Windows settings.
    ''' </summary>
    Private nf As System.Globalization.CultureInfo 'Zahlenformat

    Private langindex As String   'Sprachindex der gewählten Sprache
    Public ExeDir As String 'Verzeichnis der Executable-Datei (Statt CurDir, welches nicht richtig funktioniert. CurDir zeigt idR auf Eigene Dateien)
    Public UserData_Dir As String 'In diesem Ordner werden Normmaterialwerte und Logos gespeichert

    Private _HolzBalken As Holzbalken
    Private _Platte As Betonplatte
    Public HbvTraeger As HbvTraeger 'Das eigentliche Träger-Objekt, welches alle Berechnungen ausführt

    Public Firmenlogo As Bitmap  'Firmenlogo fürs Datenblatt
    Public Firmenkopf As RichTextBox 'Firmenkopfdaten (z.B. Adresse) für das Datenblatt
    Public Sprache As Sprachdaten
    Public ResDir As String 'Dieser Pfad wird für spezielle Ressourcendateien benötigt (dxf-files)
    Public SFSlogo As Bitmap 'SOLLAVO-Logo in Konstruktion
    ''' <summary>
    ''' In VB.NET the As clause applies to every name before it, so both Projekt and Pos are String.
    ''' </summary>
    Public Projekt, Pos As String
    Public PrintSystem As PrintingSystem
    Public PlanPlot As PrintingSystem
    Public Normstring As String
    Public String_Abspriessung As String 'String für eventuellen Hinweistext Auflager abgespriesst

    'Verschiedene Flags
    Public FlagInitialized As Boolean
    ''' <summary>
    ''' Boolean fields start as False, so each flag here reads as not yet done until code sets it.
    ''' </summary>
    Public FlagVerbinderAlreadySet As Boolean 'Wird nach der Verbinderanordnung gesetzt, um zu sehen, ob bereits eine Verbinderanordnung war
    Public FlagBS_made As Boolean
    Public Flag_EigengewichtGenerated As Boolean
    Public Flag_IterationDone As Boolean
    Public Flag_Mehrfeldtraeger As Boolean
    Public Flag_StuetzbewehrungGesetzt As Boolean
    Public Flag_StuetzbewehrungBerechnet As Boolean
    Public Flag_StbWarnung As Boolean 'Zeigt der Stahlbetonnachweis Lbl_Stb_Warnung? Der Ausdruck druckt sie dann.
    Public Flag_LF_Aktualisierung_unterdruecken As Boolean
    Public Flag_ZeigeVerbinderOptiDlg As Boolean 'Wird der Dialog Verbinderoptimierung automatisch angezeigt?
    Public Flag_ZeigeBrandschutzHinweisDlg As Boolean 'Wird der Brandschutzhinweis bei LSW<REI60 gescreent?
    Public Flag_ReihenGewaehlt As Boolean
    Public Flag_HinweisVerankerungslangeGegeben As Boolean
    Public Flag_HinweisBrandschutzGegeben As Boolean
    Public Flag_FileOpen As Boolean 'Ein (Datei-)File ist geöffnet. Es stehen demnach alle Funktionen offen

    'Enums verwenden
    'Normen zur Bemessung von Holzbau und Brettsperrholz, sowie stahlbeton falls notwendig
    Friend Norm As Enums.Bemessungsnormen
    ''' <summary>
    ''' An enum field holds the underlying value 0 until it is assigned, whether or not a member has
    ''' that value. The same applies to Norm above.
    ''' </summary>
    Friend StbNorm As Enums.StbNormen

    Public Const Rechenpunkte As Integer = 200 'Auf 200 reduziert, macht aber grosse Unterschiede in der Länge der Ergebnisliste -> Rundungsproblem?

    'DataSets als Class-Variablen angelegt, um Sie an alle Formulare übergeben zu können
    Dim Holzwerkstoffe As DataSet
    ''' <summary>
    ''' Dim at class level declares Private fields. Holzwerkstoffe, Betonwerkstoffe and Lastbeiwerte
    ''' are therefore visible only inside MainForm and have to be handed to other forms explicitly.
    ''' </summary>
    Dim Betonwerkstoffe As DataSet
    Dim Lastbeiwerte As DataSet
    ''' <summary>
    ''' Friend makes this DataSet and the ones after it reachable from any type in the same assembly
    ''' without passing them.
    ''' </summary>
    Friend Configs As DataSet
    Friend OmegaTabellen As DataSet
    Friend TsdMatrix As DataSet
    Friend UpDateSet As DataSet

    Private TabControlIndex As Integer 'Index des TabControls in der ersten Zeile
    Private Nutzungsklasse As Integer 'Nutzungsklasse 1-3
    Private Innenlagerposition1 As Double 'Innenlagerposition in [m]
    Private Innenlagerposition2 As Double 'Innenlagerposition in [m]
    ''' <summary>
    ''' Integer holds only whole numbers, so a fractional spacing assigned here is rounded.
    ''' Schalungsdicke_Save below keeps its decimals as Double.
    ''' </summary>
    Private BalkenAchsAbstand_Save As Integer 'Balkenachsabstand aus .config-Datei
    Private Schalungsdicke_Save As Double 'Schalungsdicke aus .config-Datei

    'Für den Drucklistendialog: ArrayListen, welche die Ausdruckelemente aufnehmen
    Public PrintElementeGZT As ArrayList
    ''' <summary>
    ''' ArrayList stores Object, so entries of this list and of PrintElementeGZT need a cast when
    ''' read. The declaration places no limit on what type gets added.
    ''' </summary>
    Public PrintElementeGGT As ArrayList

    Private EM_ErrorWhileLoadingHolzdatas As String
    Private EM_ErrorWhileLoadingLastdatas As String

    'Für Grafiken im Programm selbst
    Private Querschnitt_ohneVB As Bitmap
    ''' <summary>
    ''' Bitmaps hold GDI+ resources. When one of these fields is overwritten, the previous image
    ''' keeps them until it is disposed or collected, and the same applies to the logo, print and
    ''' plot bitmaps.
    ''' </summary>
    Private Querschnitt_mitVB As Bitmap
    Private Laengsschnitt As Bitmap
    Private VB_Anordnung As Bitmap
    Private VB_Schubdeckung As Bitmap
    Private LastGrafik As Bitmap
    Private Querschnitt_BS As Bitmap
    Private Schubdeckung_BS As Bitmap
    Private Bewehrung As Bitmap
    Private StahlbetonGrafik As Bitmap

    'Für Grafiken im Ausdruck.
    Public print_Querschnitt_ohneVB As Bitmap
    ''' <summary>
    ''' The print bitmaps are separate references from the screen bitmaps above, so redrawing one
    ''' set leaves the other unchanged.
    ''' </summary>
    Public print_Querschnitt_mitVB As Bitmap
    Public print_Laengsschnitt As Bitmap
    Public print_VB_Anordnung As Bitmap
    Public plot_VB_Anordnung As Bitmap
    Public print_VB_Schubdeckung As Bitmap
    Public print_LastGrafik As Bitmap
    Public print_Querschnitt_BS As Bitmap
    Public print_Schubdeckung_BS As Bitmap
    Public print_StahlbetonGrafik As Bitmap
    ''' <summary>
    ''' Dim makes this bitmap Private, unlike the Public print_ bitmaps above, so other forms cannot
    ''' read it directly.
    ''' </summary>
    Dim print_Bewehrung As Bitmap 'Unterzugsbewehrung

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Btn_Ausgabe_LogoLaden As System.Windows.Forms.Button
    Friend WithEvents PictureBox_Firmenlogo As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Ausdruck_Position As System.Windows.Forms.Label
    Friend WithEvents Lbl_Ausdruck_Projekt As System.Windows.Forms.Label
    Friend WithEvents Btn_Ausdruck_SeitenkopfSpeichern As System.Windows.Forms.Button
    Friend WithEvents Btn_Ausdruck_SeitenkopfLaden As System.Windows.Forms.Button
    Friend WithEvents RichTextBox_Seitenkopf As System.Windows.Forms.RichTextBox
    Friend WithEvents Tbx_Ausdruck_Position As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_Ausdruck_Projekt As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Ausdruck_Drucken As System.Windows.Forms.Button
    Friend WithEvents MenuItem_Sprache As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Benutzerwerkstoffe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Doks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem_Info As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Cbx_BS_Dauer As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_BS_Brandschutznorm As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Nachweis_des_Brandschutzes As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Pic_Schubdeckung As System.Windows.Forms.Label
    Friend WithEvents PictureBox_BS_Schubdeckung As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_BS_ideellerRestquerschnitt As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_BS_geforderte_BS_Dauer As System.Windows.Forms.Label
    Friend WithEvents GroupBox_BS_Kennwerte As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS__String_Abbrandtrate As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Pic_Restquerschnitt As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_E_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fv_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_ft_90_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_ft_0_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fc_90_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fc_0_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_fm_d_fi As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Abbrandrate As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_BS_Schubspannung As EtaPanel
    Friend WithEvents Lbl_BS_AusnutzungSchub As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_BS_Randspannung As EtaPanel
    Friend WithEvents Lbl_BS_AusnutzungRandspannung As System.Windows.Forms.Label
    Friend WithEvents Cbx_System_Beton_Materialnorm As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_System_Beton_Materialnorm As System.Windows.Forms.Label
    Friend WithEvents Lbl_Belastung_Normauswahl As System.Windows.Forms.Label
    Friend WithEvents Cbx_Belastung_Normauswahl As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Stahlbetonnachweis_Eingangswerte As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Stahlbeton_MaszgLKStb As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stahlbeton_Bezeichnung_MaszgLKStb As System.Windows.Forms.Label
    Friend WithEvents PictureBox_SkizzeStb As System.Windows.Forms.PictureBox

End Class
