' Event handlers of the main form that copy user choices from tabs, combo boxes and spin boxes
' into the HbvTraeger model and then redraw or recalculate. Material choices chain together:
' picking a timber or concrete norm refills the class combo box, and setting its SelectedIndex
' raises the class handler, which writes the material values into the model. Timber data is read
' again from holzwerkstoffe.xml on each such call, while concrete and load data come from the
' Betonwerkstoffe and Lastbeiwerte DataSets. A single-span beam is recalculated at once through
' RefreshHBV; otherwise the handlers turn PicBox_Schubdeckung yellow, show smiley image 1 and
' clear Flag_IterationDone so the iteration has to be run again.
Imports System
Imports Microsoft.VisualBasic
Imports BradaVan.Hbv.xml_lib
Imports System.Globalization
Imports System.Math

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

#End Region

    ''' <summary>
    ''' Runs on every entry into the serviceability tab, so the combo box is cleared first; without
    ''' that the deflection items would pile up on each visit. The earlier vibration results are
    ''' blanked as well.
    ''' </summary>
    Private Sub TabPage_Gebrauchstauglichkeit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Gebrauchstauglichkeit.Enter

        ComboBox_Durchbiegungsanteile.Items.Clear()
        ' The format "0" shows the mass with no decimals, so 412.6 is displayed as 413.
        tbx_Flaechenmasse.Text = HbvTraeger.QuasistaendingeMasse.ToString("0")
        Lbl_Schwingungen_NachweisOK.Visible = False
        Tbx_Sondernachweis1.Text = ""
        Tbx_Sondernachweis2.Text = ""
        Tbx_Eigenfrequenz.Text = ""
        Tbx_DurchbiegungSchwingung.Text = ""

        ' The two norms list the deflection components in different orders, so index 5 selects
        ' "w,Q,fin,perm" under SIA 265 and "w,fin,perm" under any other norm.
        Select Case Norm
            Case Enums.Bemessungsnormen.SIA_265
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,fin")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,rare - w,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,perm")
                ComboBox_Durchbiegungsanteile.SelectedIndex = 5
                ' Each norm has two deflection checks; the third label and its eta panel are
                ' hidden.
                Lbl_Durchbiegungsnachweis_Feld1.Text = "w,fin,rare - w,G,inst"
                Lbl_Durchbiegungsnachweis_Feld2.Text = "w,fin,perm"
                Lbl_Durchbiegungsnachweis_Feld3.Text = ""
                Lbl_Durchbiegungsnachweis_Feld3.Visible = False
                EtaPanel_Durchbiegungsnachweis1.Enabled = True
                EtaPanel_Durchbiegungsnachweis2.Enabled = True
                EtaPanel_Durchbiegungsnachweis3.Visible = False

            Case Else
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,inst")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,inst,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,G,fin")
                ComboBox_Durchbiegungsanteile.Items.Add("w,Q,fin,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,inst,rare")
                ComboBox_Durchbiegungsanteile.Items.Add("w,fin,perm")
                ComboBox_Durchbiegungsanteile.Items.Add("w,net,fin,perm")
                ComboBox_Durchbiegungsanteile.SelectedIndex = 5
                Lbl_Durchbiegungsnachweis_Feld1.Text = "w,inst,rare"
                Lbl_Durchbiegungsnachweis_Feld2.Text = "w,net,fin,perm"
                Lbl_Durchbiegungsnachweis_Feld3.Text = ""
                Lbl_Durchbiegungsnachweis_Feld3.Visible = False
                EtaPanel_Durchbiegungsnachweis1.Enabled = True
                EtaPanel_Durchbiegungsnachweis2.Enabled = True
                EtaPanel_Durchbiegungsnachweis3.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Shows the concrete class and fck of the current plate, and only after initialization pushes
    ''' the reinforcement inputs into BetonPlatte before RefreshStahlbetonNachweis recalculates with
    ''' them.
    ''' </summary>
    Private Sub TabPage_Stahlbeton_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Stahlbeton.Enter

        Lbl_Stb_Festigkeitsklasse.Text = HbvTraeger.BetonPlatte.Festigkeitsklasse
        Lbl_Stb_DruckfestigkeitBeton.Text = HbvTraeger.BetonPlatte.Fck.ToString

        If FlagInitialized = True Then
            HbvTraeger.BetonPlatte.Betondeckung = Cbx_Stb_Betondeckung.Text
            HbvTraeger.BetonPlatte.Stabdurchmesser_laengs = Cbx_Stb_StabdurchmesserLaengs.Text
            ' The spacing text is scaled by 10, so an entry of 15 is stored as 150; the transverse
            ' spacing below uses the same factor.
            HbvTraeger.BetonPlatte.Stababstand_laengs = Parsing.ParseDbl(Tbx_Stb_StababstandLaengs.Text) * 10.0
            ' Mirrors the chosen longitudinal bar diameter into the text box of the result area.
            Tbx_Stb_DurchmesserLaengsbewehrung.Text = Cbx_Stb_StabdurchmesserLaengs.Text
            HbvTraeger.BetonPlatte.Stabdurchmesser_quer = Cbx_Stb_StabdurchmesserQuer.Text
            HbvTraeger.BetonPlatte.Stababstand_quer = Parsing.ParseDbl(Tbx_Stb_StababstandQuer.Text) * 10.0
            RefreshStahlbetonNachweis()
        End If

    End Sub

    ''' <summary>
    ''' Shared by the ten spacing spin boxes for both ValueChanged and Leave. It clamps the edited
    ''' value, builds a ten-slot spacing array according to the layout chosen in
    ''' Cbx_Verbinderanordnung_OptiBereiche, stores it in the shear joint and discards the prepared
    ''' print lists.
    ''' </summary>
    Private Sub NumUp01_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumUp01.ValueChanged, NumUp02.ValueChanged, NumUp03.ValueChanged, NumUp04.ValueChanged, NumUp05.ValueChanged, NumUp06.ValueChanged, NumUp07.ValueChanged, NumUp08.ValueChanged, NumUp09.ValueChanged, NumUp10.ValueChanged, NumUp01.Leave, NumUp02.Leave, NumUp03.Leave, NumUp04.Leave, NumUp05.Leave, NumUp06.Leave, NumUp07.Leave, NumUp08.Leave, NumUp09.Leave, NumUp10.Leave

        ' Ten slots, indices 0 to 9, filled completely by each case of the Select below.
        Dim Verbinderanordnung(9) As Double
        Dim NumUpPic As NumericUpDown = sender

        If FlagInitialized = True Then

            ' A non-numeric entry only moves the focus back to this control; the handler still
            ' goes on with the control's Value.
            If Not IsNumeric(NumUpPic.Text) Then
                NumUpPic.Focus()
            End If

            ' The upper bound is MaxVBAbstand but never less than 80: with MaxVBAbstand = 250 an
            ' entry of 300 becomes 250, and with MaxVBAbstand = 60 the bound is 80.
            If NumUpPic.Value > Math.Max(HbvTraeger.Schubfuge.MaxVBAbstand, 80D) Then
                NumUpPic.Value = Math.Max(HbvTraeger.Schubfuge.MaxVBAbstand, 80D)
            End If


            ' The upper clamp never goes below 80, so if MaxVBAbstand is below 80 the value
            ' still ends at 80. Setting Value here raises ValueChanged again, and that second pass
            ' finds the value in range and changes nothing.
            If NumUpPic.Value < 80D Then
                NumUpPic.Value = 80D
            End If


            ' The layout index decides how many spin boxes are used: 0 gives one value for all ten
            ' slots, 1 gives two groups of five, 2 gives groups of 2, 3, 3 and 2, 3 gives five
            ' pairs, and any other index gives each slot its own box. With index 2 and NumUp02 =
            ' 200, slots 2, 3 and 4 all receive 200.
            Select Case Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex

                Case 0
                    Verbinderanordnung(0) = NumUp01.Value
                    Verbinderanordnung(1) = NumUp01.Value
                    Verbinderanordnung(2) = NumUp01.Value
                    Verbinderanordnung(3) = NumUp01.Value
                    Verbinderanordnung(4) = NumUp01.Value
                    Verbinderanordnung(5) = NumUp01.Value
                    Verbinderanordnung(6) = NumUp01.Value
                    Verbinderanordnung(7) = NumUp01.Value
                    Verbinderanordnung(8) = NumUp01.Value
                    Verbinderanordnung(9) = NumUp01.Value

                Case 1
                    Verbinderanordnung(0) = NumUp01.Value
                    Verbinderanordnung(1) = NumUp01.Value
                    Verbinderanordnung(2) = NumUp01.Value
                    Verbinderanordnung(3) = NumUp01.Value
                    Verbinderanordnung(4) = NumUp01.Value
                    Verbinderanordnung(5) = NumUp02.Value
                    Verbinderanordnung(6) = NumUp02.Value
                    Verbinderanordnung(7) = NumUp02.Value
                    Verbinderanordnung(8) = NumUp02.Value
                    Verbinderanordnung(9) = NumUp02.Value

                Case 2
                    Verbinderanordnung(0) = NumUp01.Value
                    Verbinderanordnung(1) = NumUp01.Value
                    Verbinderanordnung(2) = NumUp02.Value
                    Verbinderanordnung(3) = NumUp02.Value
                    Verbinderanordnung(4) = NumUp02.Value
                    Verbinderanordnung(5) = NumUp03.Value
                    Verbinderanordnung(6) = NumUp03.Value
                    Verbinderanordnung(7) = NumUp03.Value
                    Verbinderanordnung(8) = NumUp04.Value
                    Verbinderanordnung(9) = NumUp04.Value

                Case 3
                    Verbinderanordnung(0) = NumUp01.Value
                    Verbinderanordnung(1) = NumUp01.Value
                    Verbinderanordnung(2) = NumUp02.Value
                    Verbinderanordnung(3) = NumUp02.Value
                    Verbinderanordnung(4) = NumUp03.Value
                    Verbinderanordnung(5) = NumUp03.Value
                    Verbinderanordnung(6) = NumUp04.Value
                    Verbinderanordnung(7) = NumUp04.Value
                    Verbinderanordnung(8) = NumUp05.Value
                    Verbinderanordnung(9) = NumUp05.Value

                Case Else
                    Verbinderanordnung(0) = NumUp01.Value
                    Verbinderanordnung(1) = NumUp02.Value
                    Verbinderanordnung(2) = NumUp03.Value
                    Verbinderanordnung(3) = NumUp04.Value
                    Verbinderanordnung(4) = NumUp05.Value
                    Verbinderanordnung(5) = NumUp06.Value
                    Verbinderanordnung(6) = NumUp07.Value
                    Verbinderanordnung(7) = NumUp08.Value
                    Verbinderanordnung(8) = NumUp09.Value
                    Verbinderanordnung(9) = NumUp10.Value
            End Select

            ' Editing a spacing by hand always marks the layout as not symmetric.
            HbvTraeger.Schubfuge.Symmetrisch = False
            HbvTraeger.Schubfuge.VB_Anordnung = Verbinderanordnung

            ' Only a single-span beam is recalculated here; for any other beam the flags demand a
            ' new iteration first.
            If HbvTraeger.Einfeldtraeger = True Then
                RefreshHBV()
            Else
                PicBox_Schubdeckung.BackColor = Color.Yellow
                Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                Flag_IterationDone = False
            End If

            PicBox_Verbinderanordnung.Refresh()
            PicBox_Schubdeckung.Refresh()

            ' Both print list views and their element collections are emptied, so they have to be
            ' built again from the new spacing.
            ListViewPrintGGT.Items.Clear()
            ListViewPrintGZT.Items.Clear()
            PrintElementeGGT.Clear()
            PrintElementeGZT.Clear()

        Else

        End If

    End Sub

    Private Sub Cbx_System_Nkl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_System_Nkl.SelectedIndexChanged
        ' The stored class is one above the index, so index 0 stores 1 and index 2 stores 3.
        HbvTraeger.Holzbalken.Nutzungsklasse = Cbx_System_Nkl.SelectedIndex + 1
    End Sub

    Private Sub Cbx_System_Beton_kEFaktor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_System_Beton_kEFaktor.SelectedIndexChanged
        ' The text is divided by 10000, so "5000" gives 0.5.
        HbvTraeger.BetonPlatte.kEFaktor = Parsing.ParseDbl(Cbx_System_Beton_kEFaktor.Text) / 10000D
    End Sub

    ''' <summary>
    ''' Refills the timber strength classes from the table of holzwerkstoffe.xml whose name is the
    ''' selected norm. The list is cleared before the file is read, so if loading fails the message
    ''' is shown and the class list stays empty.
    ''' </summary>
    Private Sub Cbx_System_Materialnorm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_System_Materialnorm.SelectedIndexChanged

        Dim Cbx_System_Materialnorm As ComboBox = sender
        Dim Prognorm As String = Cbx_System_Materialnorm.SelectedItem

        ' The localized label for user materials is mapped to the fixed table name used in the XML
        ' file.
        If Prognorm = Sprache.String_Benutzerwerkstoffe Then
            Prognorm = "Benutzerwerkstoffe"
        End If

        Cbx_System_Festigkeitsklasse.Items.Clear()

        Holzwerkstoffe = New DataSet

        Try
            Holzwerkstoffe.ReadXml(UserData_Dir & "\holzwerkstoffe.xml")
        Catch objException As Exception
            MsgBox(EM_ErrorWhileLoadingHolzdatas, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        'Fstg-Klassen in Festigkeitsklassen - Auswahlfeld übertragen
        For Each row As DataRow In Holzwerkstoffe.Tables(Prognorm).Rows
            ' Column 0 of each row holds the class name shown in the list; the rows are added in
            ' table order.
            Cbx_System_Festigkeitsklasse.Items.Add(CStr(row(0)))
        Next

        ' Raises Cbx_System_Festigkeitsklasse_SelectedIndexChanged, which copies the first class
        ' into the model; the table must have at least one row for index 0 to exist.
        Cbx_System_Festigkeitsklasse.SelectedIndex = 0

        If HbvTraeger.Einfeldtraeger = False Then
            PicBox_Schubdeckung.BackColor = Color.Yellow
            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Flag_IterationDone = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the XML file again and copies the row at the selected class index into the timber
    ''' beam. This only works because the class list was filled from the same table in row order, so
    ''' combo index and row index match.
    ''' </summary>
    Private Sub Cbx_System_Festigkeitsklasse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_System_Festigkeitsklasse.SelectedIndexChanged

        Holzwerkstoffe = New DataSet
        ' Numbers are parsed with "." as decimal separator, so file values such as 24.5 are read
        ' the same whatever the system culture is.
        Dim cultInfo As New CultureInfo("")
        cultInfo.NumberFormat.NumberDecimalSeparator = "."
        Dim Cbx_System_Festigkeitsklasse As ComboBox = sender

        ' Nothing is done while no timber norm is selected.
        If Not (IsNothing(CStr(Cbx_System_Materialnorm.SelectedItem))) Then
            Dim Prognorm As String = CStr(Cbx_System_Materialnorm.SelectedItem)
            If Prognorm = Sprache.String_Benutzerwerkstoffe Then
                Prognorm = "Benutzerwerkstoffe"
            End If

            Try
                Holzwerkstoffe.ReadXml(UserData_Dir & "\holzwerkstoffe.xml")
            Catch objException As Exception
                MsgBox(EM_ErrorWhileLoadingHolzdatas, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try

            HbvTraeger.Holzbalken.Festigkeitsklasse = Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(0)
            HbvTraeger.Holzbalken.Sigma_Bk = Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(1), cultInfo)
            HbvTraeger.Holzbalken.Sigma_t_0_k = Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(2), cultInfo)
            HbvTraeger.Holzbalken.Sigma_t_90_k = Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(3), cultInfo)
            HbvTraeger.Holzbalken.Sigma_c_0_k = Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(4), cultInfo)
            HbvTraeger.Holzbalken.Sigma_c_90_k = Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(5), cultInfo)
            HbvTraeger.Holzbalken.Sigma_v_k = Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(6), cultInfo)
            ' CInt rounds to the nearest integer, so a stored 11000.4 becomes 11000; E_05 is taken
            ' from column 9.
            HbvTraeger.Holzbalken.E_Mean_t0 = CInt(Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(7), cultInfo))
            HbvTraeger.Holzbalken.E_05 = CInt(Double.Parse(Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex)(9), cultInfo))

            ' The "Material" column decides the timber type; any value other than SW, HW or GL
            ' falls back to SW.
            Dim FstgkIstNorm As String = Holzwerkstoffe.Tables(Prognorm).Rows(Cbx_System_Festigkeitsklasse.SelectedIndex).Item("Material").ToString

            Select Case FstgkIstNorm
                Case "SW"
                    HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
                Case "HW"
                    HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.HW
                Case "GL"
                    HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.GL
                Case Else
                    HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.SW
            End Select

            If HbvTraeger.Holzbalken.Holzart = Enums.HolzTyp.HW Then
                Lbl_System_Material_Hinweise.Text = Sprache.String_Vorbohren
            Else
                Lbl_System_Material_Hinweise.Text = ""
            End If

            ' This prefix test comes after the HW test, so for such norms its hint replaces the
            ' predrilling hint.
            If Microsoft.VisualBasic.Left(Prognorm, 5) = "Kerto" Then
                Lbl_System_Material_Hinweise.Text = Sprache.String_Hinweis_Kerto
            End If

            If HbvTraeger.Einfeldtraeger = False Then
                PicBox_Schubdeckung.BackColor = Color.Yellow
                Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                Flag_IterationDone = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a new concrete plate from the selected strength class, the slab thickness, the beam
    ''' spacing, the k_E factor and one span length taken from c_L.
    ''' </summary>
    Private Sub Cbx_System_FestigkeitsklasseBeton_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_System_FestigkeitsklasseBeton.SelectedIndexChanged

        Dim K_typ As Enums.Beton
        Dim c_L(3) As Double
        Dim kef As Double

        ' The case order has to match the order of the items in the class combo box; an index
        ' outside 0 to 6 falls back to C20_25.
        Select Case Cbx_System_FestigkeitsklasseBeton.SelectedIndex
            Case 0
                K_typ = Enums.Beton.C20_25
            Case 1
                K_typ = Enums.Beton.C25_30
            Case 2
                K_typ = Enums.Beton.C30_37
            Case 3
                K_typ = Enums.Beton.C35_45
            Case 4
                K_typ = Enums.Beton.C40_45
            Case 5
                K_typ = Enums.Beton.C45_55
            Case 6
                K_typ = Enums.Beton.C50_60
            Case Else
                K_typ = Enums.Beton.C20_25
        End Select

        ' The text is multiplied by 1000, so "6.5" becomes 6500.
        c_L(0) = Parsing.ParseDbl(Tbx_System_Stuetzweite.Text) * 1000.0

        If HbvTraeger.InnenLager1.Lager_Existiert = True And HbvTraeger.InnenLager2.Lager_Existiert = False Then
            c_L(1) = HbvTraeger.InnenLager1.LagerPosition
            c_L(2) = c_L(0) - c_L(1)
            c_L(3) = 0.0
        Else
            c_L(1) = 0.0
            c_L(2) = 0.0
            c_L(3) = 0.0
        End If

        If HbvTraeger.InnenLager2.Lager_Existiert = True And HbvTraeger.InnenLager1.Lager_Existiert = False Then
            c_L(1) = HbvTraeger.InnenLager2.LagerPosition
            c_L(2) = c_L(0) - c_L(1)
            c_L(3) = 0.0
        Else
            c_L(1) = 0.0
            c_L(2) = 0.0
            c_L(3) = 0.0
        End If

        ' With both inner supports present, a total of 12000 and supports at 4000 and 9000 give
        ' parts of 4000, 5000 and 3000.
        If HbvTraeger.InnenLager1.Lager_Existiert = True And HbvTraeger.InnenLager2.Lager_Existiert = True Then
            c_L(1) = HbvTraeger.InnenLager1.LagerPosition
            c_L(2) = HbvTraeger.InnenLager2.LagerPosition - HbvTraeger.InnenLager1.LagerPosition
            c_L(3) = c_L(0) - HbvTraeger.InnenLager2.LagerPosition
        Else
            c_L(1) = 0.0
            c_L(2) = 0.0
            c_L(3) = 0.0
        End If

        ' Sorting is ascending, so c_L(3) ends up as the largest entry; with the example above the
        ' array becomes 3000, 4000, 5000, 12000 and c_L(3) is 12000.
        Array.Sort(c_L)
        ' The thickness text is scaled by 10, so 12 becomes 120; k_E is divided by 10000 in the
        ' same way as in its own handler.
        Dim h As Double = Parsing.ParseDbl(Tbx_System_Plattendicke.Text) * 10D
        kef = Parsing.ParseDbl(Cbx_System_Beton_kEFaktor.Text) / 10000D
        ' The whole plate object is replaced, and the Stahlbeton tab later reads its class and fck
        ' from this new object.
        HbvTraeger.BetonPlatte = New Betonplatte(K_typ, Betonwerkstoffe, StbNorm, h, HbvTraeger.BalkenAchsAbstand, c_L(3), kef, True)

        If HbvTraeger.Einfeldtraeger = False Then
            PicBox_Schubdeckung.BackColor = Color.Yellow
            Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
            Flag_IterationDone = False
        End If

    End Sub

    ''' <summary>
    ''' After initialization, refills the concrete classes from the Betonwerkstoffe table named by
    ''' the selected norm; setting index 0 then raises the class handler, which builds a new plate.
    ''' </summary>
    Private Sub Cbx_System_Beton_Materialnorm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_System_Beton_Materialnorm.SelectedIndexChanged

        If FlagInitialized = True Then

            Dim Cbx_System_Beton_Materialnorm As ComboBox = sender
            Dim Prognorm As String = Cbx_System_Beton_Materialnorm.SelectedItem

            Cbx_System_FestigkeitsklasseBeton.Items.Clear()
            For Each row As DataRow In Betonwerkstoffe.Tables(Prognorm).Rows
                Cbx_System_FestigkeitsklasseBeton.Items.Add(CStr(row(0)))
            Next

            Cbx_System_FestigkeitsklasseBeton.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' Builds the combo cell template for column 6 of the load grid, with each item formed as code,
    ''' " - ", and the text from the column chosen by Sprache.Sprache.
    ''' </summary>
    Private Sub Cbx_Belastung_Normauswahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_Belastung_Normauswahl.SelectedIndexChanged

        Dim BelastungsbzCell As New DataGridViewComboBoxCell

        ' The tables are addressed by position, so the order of the norms in the combo box must
        ' match the table order in Lastbeiwerte.
        For Each row As DataRow In Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.SelectedIndex).Rows
            BelastungsbzCell.Items.Add(row(0).ToString & " - " & row(Sprache.Sprache).ToString)
        Next

        DataGridView_Belastung.Columns(6).CellTemplate = BelastungsbzCell

    End Sub

    ''' <summary>
    ''' After initialization, creates a new connector object for the shear joint and redraws the
    ''' connector views. A single-span beam is simply recalculated, while any other beam is also
    ''' marked as needing a new iteration before RefreshHBV runs.
    ''' </summary>
    Private Sub Cbx_Verbinder_Verbindertyp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_Verbinder_Verbindertyp.SelectedIndexChanged

        If FlagInitialized = True Then

            Select Case Cbx_Verbinder_Verbindertyp.SelectedIndex
                Case 0
                    ' Index 0 gives SOLLAVO_VB_100; every other index gives SOLLAVO_VB_165.
                    HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinder(HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_100)
                Case Else
                    HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinder(HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_165)
            End Select

            If HbvTraeger.Einfeldtraeger = True Then
                RefreshHBV()
            Else
                PicBox_Schubdeckung.BackColor = Color.Yellow
                Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                Flag_IterationDone = False
                RefreshHBV()
            End If

            PicBox_Verbinderanordnung.Refresh()
            PictureBox_Verbinder_Queschnitt.Refresh()
            PicBox_Schubdeckung.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the connector from the current type selection in the same way as the type handler,
    ''' but recalculates only a single-span beam and leaves the iteration flags as they are.
    ''' </summary>
    Private Sub AktualisiereVerbinder()

        If FlagInitialized = True Then

            Select Case Cbx_Verbinder_Verbindertyp.SelectedIndex
                Case 0
                    HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinder(HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_100)
                Case Else
                    HbvTraeger.Schubfuge.Verbindertyp = New SollavoVerbinder(HbvTraeger, Enums.Verbindertyp.SOLLAVO_VB_165)
            End Select

            If HbvTraeger.Einfeldtraeger = True Then
                RefreshHBV()
            End If

            PicBox_Verbinderanordnung.Refresh()
            PictureBox_Verbinder_Queschnitt.Refresh()
            PicBox_Schubdeckung.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Stores one connector row more than the index, so index 0 means one row, then refreshes like
    ''' the other handlers and records in Flag_ReihenGewaehlt that the row count was chosen.
    ''' </summary>
    Private Sub Cbx_Verbinder_Reihenanzahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbx_Verbinder_Reihenanzahl.SelectedIndexChanged
        If FlagInitialized = True Then
            HbvTraeger.VerbinderKonfiguration.Verbinderreihen = Cbx_Verbinder_Reihenanzahl.SelectedIndex + 1
            If HbvTraeger.Einfeldtraeger = True Then
                RefreshHBV()
            Else
                PicBox_Schubdeckung.BackColor = Color.Yellow
                Verbinderanordnung_PicBox_Iteration.Image = ImageList_Smileys.Images(1)
                Flag_IterationDone = False
            End If
            PicBox_Verbinderanordnung.Refresh()
            PictureBox_Verbinder_Queschnitt.Refresh()
            PicBox_Schubdeckung.Refresh()
            Flag_ReihenGewaehlt = True
        End If
    End Sub
End Class
