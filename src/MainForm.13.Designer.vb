Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageCmbDeckentypen As BradaVan.Hbv.ImageComboBox
    Public WithEvents ImageList_Deckentypen As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_Aufbau As System.Windows.Forms.ImageList
    Friend WithEvents ImageCmbAufbauten As BradaVan.Hbv.ImageComboBox
    Friend WithEvents Lbl_SS_Deckentyp As System.Windows.Forms.Label
    Friend WithEvents Lbl_SS_Deckenaufbau As System.Windows.Forms.Label
    Friend WithEvents PicBox_SS_Aufbau As System.Windows.Forms.PictureBox
    Friend WithEvents PicBox_SS_Typ As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_SS_Uebernehmen As System.Windows.Forms.Button
    Friend WithEvents Lbl_Stuetzbereich_HinweisEinfeld As System.Windows.Forms.Label
    Friend WithEvents Lbl_Belastung_HinweisMontage As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Btn_update As System.Windows.Forms.Button
    Friend WithEvents Lbl_Belastung_Hinweis_LF1 As System.Windows.Forms.Label
    Friend WithEvents PolishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ETA130699VBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Tbx_System_Holzwichte As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_System_Holzwichte As System.Windows.Forms.Label
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lbl_Schwingungen_Steifigkeit As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Verbinder_paarweise As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Verbinder_Erhoehung25 As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Verbinder_Info25 As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Cbx_Verbinder_Ansatz_Kser As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Verbinder_Ansatz_Kser As System.Windows.Forms.Label
    Friend WithEvents CzechToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cbx_System_Beton_kEFaktor As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_System_Beton_kEFaktor As System.Windows.Forms.Label
    Friend WithEvents Btn_System_Info_kEFaktor As System.Windows.Forms.Button
    Friend WithEvents Lbl_BS_kmod_fi_trag As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_System_Ortbeton As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_BS_kmod_fi_verschieb As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Gebrauchtauglichkeit_Ueberhoehung As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Tbx_Gebrauchstauglichkeit_wc As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Gebrauchstauglichkeit_wc As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Verschiebungmodul As System.Windows.Forms.Label
    Friend WithEvents Lbl_BS_Verbindertrag As System.Windows.Forms.Label
    Friend WithEvents EtaPanel_Stb_Schraubenumriss As BradaVan.Hbv.EtaPanel
    Friend WithEvents Lbl_Stb_Schraubenumriss As System.Windows.Forms.Label

End Class
