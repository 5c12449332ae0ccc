''' <summary>
''' Shows a borderless window whose white pixels are see-through, and lets the user drag it with the
''' left mouse button. MouseDown records the grab point, and MouseMove shifts the window by the
''' cursor's offset from it. After each shift, the window's center is written into Form1's second
''' picture info and text boxes, and pixel info is refreshed when Form1's mode asks for it.
''' </summary>
Public Class Form3
    Private mousePoint As Point
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' フォームのコントロールを変更

        '枠無し
        '　枠をドラッグして移動
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.Text = ""
        '透過キーを白にする
        Me.TransparencyKey = Color.White
        Me.BackColor = Color.White

        Dim disPos As Point
        ' "/" yields a Double that is rounded into the Integer field, so a width of 300 and a
        ' label of 101 give 99.5, stored as 100.
        disPos.X = (Me.Width - lblDiscrimination.Width) / 2
        disPos.Y = (Me.Height - lblDiscrimination.Height) / 2
        lblDiscrimination.Location = New Point(disPos.X, disPos.Y)
    End Sub


    ' マウスのボタンが押されたとき
    Private Sub Form3_MouseDown(
        sender As System.Object,
        e As System.Windows.Forms.MouseEventArgs
    ) Handles MyBase.MouseDown, pbxImg.MouseDown

        ' 左ボタン以外のときは、何もしない
        If (e.Button And System.Windows.Forms.MouseButtons.Left) <> System.Windows.Forms.MouseButtons.Left Then
            Return
        End If

        ' マウスが押されたときのマウスカーソル位置を記憶する
        Me.mousePoint = New Point(e.X, e.Y)
    End Sub

    ' マウスが動いたとき
    Private Sub Form3_MouseMove(
        sender As System.Object,
        e As System.Windows.Forms.MouseEventArgs
    ) Handles MyBase.MouseMove, pbxImg.MouseMove

        ' 左ボタン以外が押されている場合は、何もしない
        If (e.Button And System.Windows.Forms.MouseButtons.Left) <> System.Windows.Forms.MouseButtons.Left Then
            Return
        End If

        ' マウスが動いた量だけウィンドウの左上位置を動かす
        Me.Left = Me.Left + (e.X - Me.mousePoint.X)
        Me.Top = Me.Top + (e.Y - Me.mousePoint.Y)


        Form1.infoPicture2.posCenter.X = Me.Left + Me.Size.Width / 2
        Form1.tbxPosCh2X.Text = Form1.infoPicture2.posCenter.X
        Form1.infoPicture2.posCenter.Y = Me.Top + Me.Size.Height / 2
        Form1.tbxPosCh2Y.Text = Form1.infoPicture2.posCenter.Y

        If Form1.exeMode.getPicxelInfo = True Then
            Form1.getPixcelInfo(5)
        End If

    End Sub


End Class
