' Shows a borderless window whose white areas are see-through, with its label centred on load.
' Dragging it with the left mouse button moves it, copies its centre into Form1's infoPicture1 and
' position text boxes, and samples pixels when Form1's getPicxelInfo mode is on.
Option Strict On : Option Explicit On

Public Class Form2
    Private mousePoint As Point
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim disLo As Point

        ' タイトル バーおよび枠線をなくす
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None

        'コントロールボックスを表示しない
        Me.ControlBox = False

        'タイトル名をなくす           
        Me.Text = ""
        ' Setting the back colour to the key colour makes the background transparent, and any
        ' white pixels drawn in the image show through as well.
        Me.TransparencyKey = Color.White
        Me.BackColor = Color.White

        ' Width 300 with a label 100 wide gives X = 100; CInt rounds the halves that arise from
        ' odd differences.
        disLo.X = CInt((Me.Width - lblDiscrimination.Width) / 2)
        disLo.Y = CInt((Me.Height - lblDiscrimination.Height) / 2)
        lblDiscrimination.Location = New Point(disLo.X, disLo.Y)

    End Sub

    Private Sub Form2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbxImg.MouseDown, Me.MouseDown
        'MouseDownイベントハンドラ
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' Stores the grab point relative to the control that raised the event, for the move
            ' handler to measure from.
            mousePoint = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub Form2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbxImg.MouseMove, Me.MouseMove
        'MouseMoveイベントハンドラ
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' The window follows the cursor, so each move shifts it by the cursor's offset from
            ' the grab point; a grab at X 10 with the cursor now at 15 moves Left by 5.
            Me.Left = Me.Left + (e.X - mousePoint.X)
            Me.Top = Me.Top + (e.Y - mousePoint.Y)
            Form1.infoPicture1.posCenter.X = CInt(Me.Left + Me.Size.Width / 2)
            Form1.tbxPosCh1X.Text = CStr(Form1.infoPicture1.posCenter.X)
            Form1.infoPicture1.posCenter.Y = CInt(Me.Top + Me.Size.Height / 2)
            Form1.tbxPosCh1Y.Text = CStr(Form1.infoPicture1.posCenter.Y)

            If Form1.exeMode.getPicxelInfo = True Then Form1.getPixcelInfo(5)
        End If
    End Sub
End Class
