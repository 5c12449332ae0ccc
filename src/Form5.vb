''' <summary>
''' Shown by Form1_Load while the settings and colour files are read, and closed at the end of Load.
''' </summary>
Public Class Form5
    Inherits System.Windows.Forms.Form
End Class
