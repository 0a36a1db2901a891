''' <summary>
''' Ermöglicht eine Schraube im Verbundträger
''' </summary>
''' <remarks></remarks>
Public Structure VerbundSchraube
    '''<summary>
    ''' Nummer des Verbindungsmittels
    ''' </summary>
    ''' <remarks></remarks>
    Public VerbinderNummer As Integer
    '''<summary>
    ''' Absolute Position der Schraube am Träger (von Trägermitte aus)
    ''' </summary>
    ''' <remarks></remarks>
    Public AbsolutPosition As Double
    '''<summary>
    ''' Eintreibwinkel der Schraube
    ''' </summary>
    ''' <remarks></remarks>
    Public Typ As BradaVan.Hbv.Enums.Einschraubwinkel
End Structure
