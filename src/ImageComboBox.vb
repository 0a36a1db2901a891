''' <summary>
''' Extends the combo box with owner drawing so that entries can show an image from an assigned
''' ImageList in front of their text. The constructor switches to fixed owner draw, which makes the
''' control call OnDrawItem for each entry. ImageComboItem entries are drawn with their own image,
''' font and colour, and any other object is drawn as its ToString text.
''' </summary>
Public Class ImageComboBox
    Inherits System.Windows.Forms.ComboBox

    ' Member-Variable um ImageList zu verwalten
    Private mImageList As System.Windows.Forms.ImageList = Nothing

    Public Sub New()
        Me.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

    Public Property ImageList() As System.Windows.Forms.ImageList
        Get
            Return mImageList
        End Get
        Set(ByVal Value As System.Windows.Forms.ImageList)
            mImageList = Value
        End Set
    End Property

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        e.DrawBackground()
        e.DrawFocusRectangle()

        ' An index of -1 means there is no entry to paint, so only the background and focus
        ' rectangle are drawn.
        If e.Index >= 0 Then

            If TypeOf Me.Items(e.Index) Is ImageComboItem Then
                'Je nach Index und Image-Index zeichnen
                If Not mImageList Is Nothing Then
                    Dim item As ImageComboItem = CType(Me.Items(e.Index), ImageComboItem)
                    ' With ImageIndex -1 the text is still shifted right by the image width, which
                    ' lines it up with entries that show an image.
                    If item.ImageIndex <> -1 Then
                        'Image und Text zeichnen
                        Me.ImageList.Draw(e.Graphics, e.Bounds.Left, e.Bounds.Top, item.ImageIndex)
                        Using brush As New System.Drawing.SolidBrush(item.ForeColor)
                            e.Graphics.DrawString(item.Text, item.Font, brush, e.Bounds.Left + Me.mImageList.ImageSize.Width, e.Bounds.Top)
                        End Using
                    Else
                        'Nur Text zeichnen
                        Using brush As New System.Drawing.SolidBrush(item.ForeColor)
                            e.Graphics.DrawString(item.Text, item.Font, brush, e.Bounds.Left + Me.mImageList.ImageSize.Width, e.Bounds.Top)
                        End Using
                    End If
                End If
            Else

                Using brush As New System.Drawing.SolidBrush(e.ForeColor)
                    e.Graphics.DrawString(Me.Items(e.Index).ToString, e.Font, brush, e.Bounds.Left, e.Bounds.Top)
                End Using

            End If

        End If

    End Sub
End Class
