' The DesignerGenerated attribute marks this class as designer-managed, so the Visual Basic
' compiler treats it as a Windows Forms designer class when it builds a default constructor.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These Public fields hold state for the whole form, so any class with a Form1 reference can
    ''' read or overwrite them at any time.
    ''' </summary>
    Public infoLicense As LicenseInfo
    Public exeMode As ExeModeInfo
    Public infoPicture1 As PictureInfo
    Public infoPicture2 As PictureInfo
    Public rgb As RgbColor
    Public hsv As HsvColor


    ''' <summary>
    ''' Each index is paired with a Custom counterpart, and Short keeps both within -32768 to 32767.
    ''' </summary>
    Public infoColor_Org_Index As Short
    Public infoColor_Custom_Index As Short

    Public infoColor_FilePath As String
    Public infoColor_Custom_FilePath As String

    Public infoColor_Title As String
    Public infoColor_Custom_Title As String


    ''' <summary>
    ''' Dim at class level makes this field Private, unlike its Public neighbours.
    ''' </summary>
    Dim nudBusy As BusyUpDown
    Public trigger As TriggerFlags
    ''' <summary>
    ''' Nothing until systemInit fills it with the 25 grid labels.
    ''' </summary>
    Private lblPx() As Label
    Public InfoPixcel_MatrixSize As Short

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these labels through Handles clauses, and assigning a new
    ''' control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lblPx41 As Label
    Friend WithEvents lblPx31 As Label
    Friend WithEvents lblPx21 As Label
    Friend WithEvents lblPx11 As Label
    Friend WithEvents lblPx01 As Label
    Friend WithEvents lblPx40 As Label
    Friend WithEvents lblPx30 As Label
    Friend WithEvents lblPx20 As Label
    Friend WithEvents lblPx10 As Label
    Friend WithEvents lblPx00 As Label
    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the same assembly but not from
    ''' outside it.
    ''' </summary>
    Friend WithEvents pbxImg As PictureBox
    Friend WithEvents tslGetPixcelInfo As ToolStripLabel
    Friend WithEvents btngbxGetPixcelInfo_End As Button
    Friend WithEvents btnResetSystem As Button
    Friend WithEvents gbxSaveImg As GroupBox
    Friend WithEvents lbxFileFormat As ListBox
    Friend WithEvents tbxSaveImgFileName As TextBox
    Friend WithEvents btnSaveImg As Button
    Friend WithEvents btnEnd_SaveImg As Button
    Friend WithEvents cbxSaveImgCh2 As CheckBox
    Friend WithEvents cbxSaveImgCh1 As CheckBox
    Friend WithEvents tslSaveImg As ToolStripLabel
    Friend WithEvents Label22 As Label
    Friend WithEvents btnSendInfoPixcel As Button
    Friend WithEvents lbxSendInfoPixcel_Size As ListBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents rbxTypeDecimal As RadioButton
    Friend WithEvents rbxTypeHex As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnCSV2CNF As Button
    Friend WithEvents btnCSV2COL As Button

    ''' <summary>
    ''' A NotifyIcon shows an icon in the taskbar notification area only while its Visible property
    ''' is True.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As NotifyIcon
    ''' <summary>
    ''' The R/G/B/H/S/V spinners in use are NumUD, which ignore the mouse wheel; the nudRz to nudVz
    ''' controls are plain NumericUpDown, placed outside the window.
    ''' </summary>
    Friend WithEvents nudR As NumUD
    Friend WithEvents nudG As NumUD
    Friend WithEvents nudB As NumUD
    Friend WithEvents nudH As NumUD
    Friend WithEvents nudS As NumUD
    Friend WithEvents nudV As NumUD
End Class
