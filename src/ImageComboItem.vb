''' <summary>
''' An entry of ImageComboBox: the image of that index in the box's ImageList, then the text in
''' the entry's own font and colour. ImageIndex -1 draws the text alone.
''' </summary>
Public Class ImageComboItem

    Public Property ImageIndex As Integer = -1
    Public Property Text As String = ""
    Public Property Font As Font = Control.DefaultFont
    Public Property ForeColor As Color = Color.Black

    ''' <summary>
    ''' The combo box shows an entry by its ToString, so this is its text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Text
    End Function

End Class
