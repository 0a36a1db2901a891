' Objects print themselves at a vertical offset and report the last Y position they reached.
Imports DevExpress.XtraPrinting

Public Interface IPrintable
    Sub Print(ByRef PrintSystem As PrintingSystem, ByVal Offset As Single)
    ReadOnly Property LastLocationY() As Single
End Interface
