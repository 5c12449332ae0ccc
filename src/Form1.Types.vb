' Declares the plain value structures nested in Form1 that group its mode flags, per-control
' flags, license text, picture position and colour, and colour records in RGB, HSV and a
' Munsell-style form. Also declares NumUD, a NumericUpDown whose mouse wheel is switched off. The
' structures hold data only; the code that fills and reads them lives elsewhere in Form1 and in
' Form2.
Option Strict On : Option Explicit On


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form2's drag handler reads getPicxelInfo to decide whether to sample pixels after each move.
    ''' </summary>
    Structure ExeModeInfo
        Dim getPicxelInfo As Boolean
        Dim CustomColor As Boolean
    End Structure
    Structure TriggerFlags
        Dim lbxInfoColor As Boolean
        Dim nudR As Boolean
        Dim nudG As Boolean
        Dim nudB As Boolean
        Dim nudH As Boolean
        Dim nudS As Boolean
        Dim nudV As Boolean
        Dim rbtnCh1 As Boolean
        Dim rbtnCh2 As Boolean
    End Structure

    Structure LicenseInfo
        Dim softWareName As String
        Dim Ver As String
        Dim copyLight As String
    End Structure

    ''' <summary>
    ''' Form2 writes posCenter as the centre of its own window in screen coordinates, so Left 100
    ''' and Width 200 give X = 200.
    ''' </summary>
    Structure PictureInfo
        Dim sizePicture As Size
        Dim posCenter As Point
        Dim col As Color
        Dim hsv As HsvColor
    End Structure

    Structure BusyUpDown
        Dim nudR As Boolean
        Dim nudG As Boolean
        Dim nudB As Boolean
        Dim nudH As Boolean
        Dim nudS As Boolean
        Dim nudV As Boolean
    End Structure

    ''' <summary>
    ''' Each channel is a Byte, so values are limited to 0–255.
    ''' </summary>
    Structure RgbColor
        Dim R As Byte
        Dim G As Byte
        Dim B As Byte
    End Structure
    ''' <summary>
    ''' Short fields allow values beyond the 0–255 range of RgbColor.
    ''' </summary>
    Structure HsvColor
        Dim H As Short
        Dim S As Short
        Dim V As Short
    End Structure

    Structure ColorInfo
        Dim Org As Boolean
        Dim Name As String
        Dim Munsell As _Munsell
        Dim RGB As RgbColor
    End Structure

    Structure _Munsell
        Dim HueNo As Byte
        Dim HueName As String
        Dim Value As String
        Dim Chroma As String
    End Structure

    Structure PixelData
        Dim RGB As RgbColor
        Dim POS As Point
    End Structure


End Class

Friend Class NumUD
    Inherits NumericUpDown
    ''' <summary>
    ''' The base class is never called, so a wheel turn neither changes the value nor raises
    ''' MouseWheel.
    ''' </summary>
    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        ' Does Nothing!
    End Sub
End Class
