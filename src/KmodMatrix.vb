''' <summary>
''' The defaults equal the EC5 table written by Holzbalken.New.
''' </summary>
Public Class KmodMatrix

    ''' <summary>
    ''' These are public fields, so each code's table can be filled in place, entry by entry.
    ''' </summary>
    Public kmod_Nkl1_staendig As Single = 0.6
    ''' <summary>
    ''' Within each row the defaults rise from staendig to sehrkurz (here 0.6 up to 1.1), so a
    ''' shorter load duration never gets a smaller default factor than a longer one in the same Nkl.
    ''' </summary>
    Public kmod_Nkl1_lang As Single = 0.7
    Public kmod_Nkl1_mittel As Single = 0.8
    Public kmod_Nkl1_kurz As Single = 0.9
    Public kmod_Nkl1_sehrkurz As Single = 1.1
    ''' <summary>
    ''' The Nkl 2 defaults match the Nkl 1 row entry for entry, but each entry is its own field, so
    ''' changing one row leaves the other unchanged.
    ''' </summary>
    Public kmod_Nkl2_staendig As Single = 0.6
    Public kmod_Nkl2_lang As Single = 0.7
    Public kmod_Nkl2_mittel As Single = 0.8
    Public kmod_Nkl2_kurz As Single = 0.9
    Public kmod_Nkl2_sehrkurz As Single = 1.1
    ''' <summary>
    ''' The Nkl 3 defaults sit below the other two rows in every column, from 0.5 for staendig to
    ''' 0.9 for sehrkurz.
    ''' </summary>
    Public kmod_Nkl3_staendig As Single = 0.5
    Public kmod_Nkl3_lang As Single = 0.55
    Public kmod_Nkl3_mittel As Single = 0.65
    Public kmod_Nkl3_kurz As Single = 0.7
    Public kmod_Nkl3_sehrkurz As Single = 0.9

    ''' <summary>
    ''' Same lookup as Holzbalken.kmod, but Nkl is passed in instead of being read from a beam.
    ''' </summary>
    Default Public ReadOnly Property Kmod(ByVal Norm As Enums.Bemessungsnormen, ByVal Nkl As Integer, ByVal Kled As Enums.KLED) As Single
        Get
            ' Nkl picks the row and Kled picks the column. For example, Nkl 3 with Enums.KLED.kurz
            ' returns kmod_Nkl3_kurz, which is 0.7 by default. If Nkl is not 1, 2 or 3, or Kled
            ' matches none of the five cases, no Return runs and the getter yields Single's
            ' default of 0.
            Select Case Nkl
                Case 1
                    ' The field is read at call time, so an entry changed in place shows up in the
                    ' next lookup.
                    Select Case Kled
                        Case Enums.KLED.staendig
                            Return kmod_Nkl1_staendig
                        Case Enums.KLED.lang
                            Return kmod_Nkl1_lang
                        Case Enums.KLED.mittel
                            Return kmod_Nkl1_mittel
                        Case Enums.KLED.kurz
                            Return kmod_Nkl1_kurz
                        Case Enums.KLED.sehr_kurz
                            Return kmod_Nkl1_sehrkurz
                    End Select
                Case 2
                    Select Case Kled
                        Case Enums.KLED.staendig
                            Return kmod_Nkl2_staendig
                        Case Enums.KLED.lang
                            Return kmod_Nkl2_lang
                        Case Enums.KLED.mittel
                            Return kmod_Nkl2_mittel
                        Case Enums.KLED.kurz
                            Return kmod_Nkl2_kurz
                        Case Enums.KLED.sehr_kurz
                            Return kmod_Nkl2_sehrkurz
                    End Select
                Case 3
                    Select Case Kled
                        Case Enums.KLED.staendig
                            Return kmod_Nkl3_staendig
                        Case Enums.KLED.lang
                            Return kmod_Nkl3_lang
                        Case Enums.KLED.mittel
                            Return kmod_Nkl3_mittel
                        Case Enums.KLED.kurz
                            Return kmod_Nkl3_kurz
                        Case Enums.KLED.sehr_kurz
                            Return kmod_Nkl3_sehrkurz
                    End Select
            End Select
        End Get
    End Property
End Class
