''' <summary>
''' Names drawing colours by their DXF colour index, including the special values that inherit the
''' colour from the layer or the block.
''' </summary>
Public Enum DxfColor
#Region " Color Settings "

    Black = 249

    Green = 3
    Red = 1
    Brown = 34

    Wood = 15

    Yellow = 2
    Cyan = 4
    Magenta = 6
    Gray = 8
    Blue = 5


    LightBlue = 163
    LightGreen = 121
    LightCyan = 131
    LightRed = 23
    LightMagenta = 221
    LightGray = 252

    White = 7

    Bylayer = 256
    Byblock = 0

#End Region

End Enum
