''' <summary>
''' The protocol window, titled Протокол, that Button6 on Form1 opens.
''' </summary>
Public Class Frm_protokol

End Class
