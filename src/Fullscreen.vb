''' <summary>
''' Shows a picture at its own pixel size. Main sizes the window and the PictureBox and opens and
''' closes it.
''' </summary>
Public Class Fullscreen

End Class
