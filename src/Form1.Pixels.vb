' Reads and shows the colour and position of a small square of pixels around one of two movable
' centres, Ch1 and Ch2, taken from a capture of the primary screen. It also saves a screen crop
' for each channel. The arrow labels shift a centre by one pixel and move its companion form
' (Form2 for Ch1, Form3 for Ch2) by the same step. They then write the new value into a text box
' whose TextChanged handler recomputes the Ch2 minus Ch1 offset, and recapture when pixel-info
' mode is on. getPixcelInfo captures through GetImg, fills InfoPixcel_Ch1 or InfoPixcel_Ch2 in row
' order, and passes the radio-button choices to dispPxData. InfoPixcel_MatrixSize is shared state
' that the send button raises to 25 only for the length of one send.
Imports System.IO
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Reposition and redraw happen only while Form3 is visible, so changing this value while it is
    ''' hidden leaves Ch2 untouched.
    ''' </summary>
    Private Sub nudSizeYCh2_ValueChanged(sender As Object, e As EventArgs) Handles nudSizeYCh2.ValueChanged
        If Form3.Visible Then
            Call offsetLocation2()
            Call dispCh2()
        End If
    End Sub

    ''' <summary>
    ''' The offset comes from the two stored centres, not from the typed text, so each of the four
    ''' position boxes gives the same result; for example Ch1 X 100 and Ch2 X 130 give 30. Any
    ''' exception leaves the delta box unchanged.
    ''' </summary>
    Private Sub tbxPosCh1X_TextChanged(sender As Object, e As EventArgs) Handles tbxPosCh1X.TextChanged
        Try
            tbxChPosDeltaX.Text = infoPicture2.posCenter.X - infoPicture1.posCenter.X
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rule for Y: Ch1 Y 50 and Ch2 Y 40 give -10.
    ''' </summary>
    Private Sub tbxPosCh1Y_TextChanged(sender As Object, e As EventArgs) Handles tbxPosCh1Y.TextChanged
        Try
            tbxChPosDeltaY.Text = infoPicture2.posCenter.Y - infoPicture1.posCenter.Y
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Repeats the Ch1 calculation, so moving either centre refreshes the same delta box.
    ''' </summary>
    Private Sub tbxPosCh2X_TextChanged(sender As Object, e As EventArgs) Handles tbxPosCh2X.TextChanged
        Try
            tbxChPosDeltaX.Text = infoPicture2.posCenter.X - infoPicture1.posCenter.X
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tbxPosCh2Y_TextChanged(sender As Object, e As EventArgs) Handles tbxPosCh2Y.TextChanged
        Try
            tbxChPosDeltaY.Text = infoPicture2.posCenter.Y - infoPicture1.posCenter.Y
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each arrow label moves its centre by one pixel. Writing the new value into the position box
    ''' fires that box's TextChanged handler, which refreshes the delta.
    ''' </summary>
    Private Sub lblMoveUpCh1_Click(sender As Object, e As EventArgs) Handles lblMoveUpCh1.Click
        Try

            ' Screen Y grows downward, so up means minus one.
            infoPicture1.posCenter.Y -= 1
            tbxPosCh1Y.Text = infoPicture1.posCenter.Y
            ' Form2 moves by the same pixel, which keeps its offset from the Ch1 centre fixed;
            ' SaveImg1 crops at Form2.Location.
            Form2.Location = New Point(Form2.Location.X, Form2.Location.Y - 1)

            ' Only in pixel-info mode does a move trigger a fresh capture; otherwise just the
            ' stored position changes.
            If (exeMode.getPicxelInfo) Then Call getPixcelInfo(InfoPixcel_MatrixSize)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblMoveRightCh1_Click(sender As Object, e As EventArgs) Handles lblMoveRightCh1.Click
        Try

            infoPicture1.posCenter.X += 1
            tbxPosCh1X.Text = infoPicture1.posCenter.X
            Form2.Location = New Point(Form2.Location.X + 1, Form2.Location.Y)

            If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblMoveDownCh1_Click(sender As Object, e As EventArgs) Handles lblMoveDownCh1.Click
        Try

            infoPicture1.posCenter.Y += 1
            tbxPosCh1Y.Text = infoPicture1.posCenter.Y
            Form2.Location = New Point(Form2.Location.X, Form2.Location.Y + 1)

            If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblMoveLeftCh1_Click(sender As Object, e As EventArgs) Handles lblMoveLeftCh1.Click
        Try

            infoPicture1.posCenter.X -= 1
            tbxPosCh1X.Text = infoPicture1.posCenter.X
            Form2.Location = New Point(Form2.Location.X - 1, Form2.Location.Y)

            If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The Ch2 arrows mirror the Ch1 ones with infoPicture2, the Ch2 boxes and Form3. The recapture
    ''' reads whichever channel the radio buttons select, which may be Ch1 even after Ch2 moved.
    ''' </summary>
    Private Sub lblMoveUpCh2_Click(sender As Object, e As EventArgs) Handles lblMoveUpCh2.Click
        Try

            infoPicture2.posCenter.Y -= 1
            tbxPosCh2Y.Text = infoPicture2.posCenter.Y
            Form3.Location = New Point(Form3.Location.X, Form3.Location.Y - 1)


            If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblMoveRightCh2_Click(sender As Object, e As EventArgs) Handles lblMoveRightCh2.Click
        Try

            infoPicture2.posCenter.X += 1
            tbxPosCh2X.Text = infoPicture2.posCenter.X
            Form3.Location = New Point(Form3.Location.X + 1, Form3.Location.Y)

            If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub lblMoveDownCh2_Click(sender As Object, e As EventArgs) Handles lblMoveDownCh2.Click
        Try

            infoPicture2.posCenter.Y += 1
            tbxPosCh2Y.Text = infoPicture2.posCenter.Y
            Form3.Location = New Point(Form3.Location.X, Form3.Location.Y + 1)

            If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblMoveLeftCh2_Click(sender As Object, e As EventArgs) Handles lblMoveLeftCh2.Click
        Try

            infoPicture2.posCenter.X -= 1
            tbxPosCh2X.Text = infoPicture2.posCenter.X
            Form3.Location = New Point(Form3.Location.X - 1, Form3.Location.Y)

            If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A new shape choice only redraws that channel.
    ''' </summary>
    Private Sub lbxShape1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbxShape1.SelectedIndexChanged
        Call dispCh1()
    End Sub
    Private Sub lbxShape2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbxShape2.SelectedIndexChanged
        Call dispCh2()
    End Sub

    ''' <summary>
    ''' The X, Y, R, G and B buttons only change which stored field dispPxData shows, so no
    ''' recapture is needed.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles rbxInfoPx_X.CheckedChanged
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
    End Sub

    Private Sub rbxInfoPx_Y_CheckedChanged(sender As Object, e As EventArgs) Handles rbxInfoPx_Y.CheckedChanged
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
    End Sub

    Private Sub rbxInfoPx_R_CheckedChanged(sender As Object, e As EventArgs) Handles rbxInfoPx_R.CheckedChanged
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
    End Sub

    Private Sub rbxInfoPx_G_CheckedChanged(sender As Object, e As EventArgs) Handles rbxInfoPx_G.CheckedChanged
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
    End Sub

    Private Sub rbxInfoPx_B_CheckedChanged(sender As Object, e As EventArgs) Handles rbxInfoPx_B.CheckedChanged
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
    End Sub

    ''' <summary>
    ''' Switching channel recaptures first, because each channel has its own centre and array. In a
    ''' radio group, both the button being unchecked and the one being checked raise CheckedChanged,
    ''' so one switch runs this handler and the Ch2 handler, each capturing once.
    ''' </summary>
    Private Sub rbxInfoPx_Ch1_CheckedChanged(sender As Object, e As EventArgs) Handles rbxInfoPx_Ch1.CheckedChanged
        If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)

    End Sub
    Private Sub rbxInfoPx_Ch2_CheckedChanged(sender As Object, e As EventArgs) Handles rbxInfoPx_Ch2.CheckedChanged
        If exeMode.getPicxelInfo Then Call getPixcelInfo(InfoPixcel_MatrixSize)
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
    End Sub

    ''' <summary>
    ''' Captures the screen, then reads a square of matrixSize by matrixSize pixels centred on the
    ''' selected channel's centre. The values go into that channel's array row by row, with y as a
    ''' flat index counting from 0.
    ''' </summary>
    Public Sub getPixcelInfo(matrixSize As Short)
        Dim matrixHalf, y As Short
        ' For odd sizes the division is exact. Size 5 gives 2, so offsets run from -2 to 2 and
        ' fill indices 0 to 24. Size 25 gives 12, so offsets run from -12 to 12 and fill indices 0
        ' to 624.
        matrixHalf = (matrixSize - 1) / 2

        Dim posTmp As Point
        ' If neither channel button is checked, posTmp stays at (0,0), neither loop below runs,
        ' and dispPxData still shows the old data.
        If rbxInfoPx_Ch1.Checked Then
            posTmp.X = infoPicture1.posCenter.X
            posTmp.Y = infoPicture1.posCenter.Y
        ElseIf rbxInfoPx_Ch2.Checked Then
            posTmp.X = infoPicture2.posCenter.X
            posTmp.Y = infoPicture2.posCenter.Y
        End If

        Try

            ' A True result means pbxImg.Image has just been replaced, so bmp is the capture taken
            ' on this call.
            If Me.GetImg Then
                Dim bmp As Bitmap = pbxImg.Image
                y = 0

                Dim pxColor As Color
                If rbxInfoPx_Ch1.Checked Then
                    For ch1_y = -matrixHalf To matrixHalf
                        For ch1_x = -matrixHalf To matrixHalf
                            ' The capture starts at screen (0,0), so centre coordinates index
                            ' bitmap pixels directly. Example with centre (100,50) and size 5:
                            ' index 0 is (98,48), index 5 is (98,49), and index 12 is (100,50).
                            pxColor = bmp.GetPixel(posTmp.X + ch1_x, posTmp.Y + ch1_y)
                            InfoPixcel_Ch1(y).POS.X = posTmp.X + ch1_x
                            InfoPixcel_Ch1(y).POS.Y = posTmp.Y + ch1_y
                            InfoPixcel_Ch1(y).RGB.R = pxColor.R
                            InfoPixcel_Ch1(y).RGB.G = pxColor.G
                            InfoPixcel_Ch1(y).RGB.B = pxColor.B
                            y += 1
                        Next
                    Next
                ElseIf rbxInfoPx_Ch2.Checked Then
                    For ch2_y = -matrixHalf To matrixHalf
                        For ch2_x = -matrixHalf To matrixHalf
                            pxColor = bmp.GetPixel(posTmp.X + ch2_x, posTmp.Y + ch2_y)
                            InfoPixcel_Ch2(y).POS.X = posTmp.X + ch2_x
                            InfoPixcel_Ch2(y).POS.Y = posTmp.Y + ch2_y
                            InfoPixcel_Ch2(y).RGB.R = pxColor.R
                            InfoPixcel_Ch2(y).RGB.G = pxColor.G
                            InfoPixcel_Ch2(y).RGB.B = pxColor.B
                            y += 1
                        Next
                    Next
                End If

                Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
            Else
                ' Every label is cleared, as the grid shows 5 by 5 for either matrix size.
                For y = 0 To lblPx.Length - 1
                    lblPx(y).Text = ""
                    lblPx(y).BackColor = SystemColors.Control
                Next
                lblPx(13).Text = "画像読み込み失敗"
            End If

        Catch ex As Exception
            ' If part of the square lies outside the capture, GetPixel throws. The method then
            ' leaves here with the entries read so far updated and the rest still holding the
            ' previous call's values, and it skips dispPxData and DoEvents.
            Exit Sub
        End Try
        ' Lets pending window messages, such as repaints of the pixel labels, run before control
        ' returns to the caller.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same steps as getPixcelInfo with the size fixed at 5, giving 25 entries at offsets -2 to 2.
    ''' Exceptions are swallowed and no DoEvents follows.
    ''' </summary>
    Public Sub getPixcelInfo_5x5()

        Dim posTmp As Point
        If rbxInfoPx_Ch1.Checked Then
            posTmp.X = infoPicture1.posCenter.X
            posTmp.Y = infoPicture1.posCenter.Y
        ElseIf rbxInfoPx_Ch2.Checked Then
            posTmp.X = infoPicture2.posCenter.X
            posTmp.Y = infoPicture2.posCenter.Y
        End If

        Try
            Dim y As Short
            If Me.GetImg Then
                Dim bmp As Bitmap = pbxImg.Image
                y = 0

                Dim pxColor As Color
                If rbxInfoPx_Ch1.Checked Then

                    For ch1_y = -2 To 2
                        For ch1_x = -2 To 2
                            pxColor = bmp.GetPixel(posTmp.X + ch1_x, posTmp.Y + ch1_y)
                            InfoPixcel_Ch1(y).POS.X = posTmp.X + ch1_x
                            InfoPixcel_Ch1(y).POS.Y = posTmp.Y + ch1_y
                            InfoPixcel_Ch1(y).RGB.R = pxColor.R
                            InfoPixcel_Ch1(y).RGB.G = pxColor.G
                            InfoPixcel_Ch1(y).RGB.B = pxColor.B
                            y += 1
                        Next
                    Next
                ElseIf rbxInfoPx_Ch2.Checked Then

                    For ch2_y = -2 To 2
                        For ch2_x = -2 To 2
                            pxColor = bmp.GetPixel(posTmp.X + ch2_x, posTmp.Y + ch2_y)
                            InfoPixcel_Ch2(y).POS.X = posTmp.X + ch2_x
                            InfoPixcel_Ch2(y).POS.Y = posTmp.Y + ch2_y
                            InfoPixcel_Ch2(y).RGB.R = pxColor.R
                            InfoPixcel_Ch2(y).RGB.G = pxColor.G
                            InfoPixcel_Ch2(y).RGB.B = pxColor.B
                            y += 1
                        Next
                    Next

                End If

                Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
            Else
                For y = 0 To lblPx.Length - 1
                    lblPx(y).Text = ""
                    lblPx(y).BackColor = SystemColors.Control
                Next
                lblPx(13).Text = "画像読み込み失敗"
            End If

        Catch ex As Exception

        End Try
    End Sub

    '    ''--------------------------------------------------------------------------------
    ''■画像データを取得
    Public Function GetImg() As Boolean
        ' The result starts True and only the Catch sets it False, so any exception during capture
        ' or swap reports failure.
        GetImg = True
        Dim bmp As Bitmap = Nothing
        Dim g As Graphics = Nothing
        Try

            'Bitmapオブジェクトを生成し、PictureBox1に表示する
            bmp = New Bitmap(Screen.PrimaryScreen.Bounds.Width,
                   Screen.PrimaryScreen.Bounds.Height)

            'Graphicsオブジェクトの作成
            g = Graphics.FromImage(bmp)

            ' Copies the whole primary screen, including this form and Form2 or Form3 wherever
            ' they overlap it, so bitmap coordinates match screen coordinates on that screen.
            g.CopyFromScreen(New Point(0, 0),
                             New Point(0, 0), bmp.Size)
            'リソースを解放する
            g.Dispose()
            ' Every call replaces the image and releases the one before, so later pixel reads and
            ' saves always use the latest capture.
            If pbxImg.Image IsNot Nothing Then pbxImg.Image.Dispose()
            pbxImg.Image = bmp

        Catch ex As Exception
            ' Frees the new bitmap and its Graphics so a failed capture holds no screen-sized
            ' memory. Callers then show failure text or save nothing.
            If g IsNot Nothing Then g.Dispose()
            If bmp IsNot Nothing Then bmp.Dispose()
            GetImg = False
        End Try

    End Function

    '    ''--------------------------------------------------------------------------------

    Private Sub tslGetPixcelInfo_Click(sender As Object, e As EventArgs) Handles tslGetPixcelInfo.Click
        ' Turns on the mode that makes arrow moves and channel switches recapture. It places the
        ' pixel and position panels on the left, parks the other three at x 800, and takes a first
        ' reading at the current matrix size.
        exeMode.getPicxelInfo = True
        gbxGetPixcelInfo.Location = New Point(233, 28)
        gbxCustomColor.Location = New Point(800, 28)
        gbxSetting.Location = New Point(800, 28)
        gbxInfoPosition.Location = New Point(12, 28)
        gbxSaveImg.Location = New Point(800, 28)

        Call getPixcelInfo(InfoPixcel_MatrixSize)

    End Sub

    Private Sub btngbxGetPixcelInfo_End_Click(sender As Object, e As EventArgs) Handles btngbxGetPixcelInfo_End.Click
        ' Turning the mode off stops recapture on moves; gbxInfoPosition stays where it is.
        exeMode.getPicxelInfo = False
        gbxGetPixcelInfo.Location = New Point(800, 28)
    End Sub

    ''' <summary>
    ''' Files go into an img folder under the current working directory, created when missing. Both
    ''' channels are cut from one fresh capture.
    ''' </summary>
    Private Sub btnSaveImg_Click(sender As Object, e As EventArgs) Handles btnSaveImg.Click
        Dim path As String = "img" & IO.Path.DirectorySeparatorChar
        path = Directory.GetCurrentDirectory() & IO.Path.DirectorySeparatorChar & path
        If System.IO.Directory.Exists(path) = False Then
            System.IO.Directory.CreateDirectory(path)
        End If

        Try
            ' If the capture fails, nothing is saved and no message appears; errors while saving a
            ' channel are reported inside SaveImg1 and SaveImg2.
            If Me.GetImg Then
                Dim bmp As Bitmap = pbxImg.Image

                If cbxSaveImgCh1.Checked Then SaveImg1(bmp, path, 0)
                If cbxSaveImgCh2.Checked Then SaveImg2(bmp, path, 0)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Crops the area at Form2's position, sized by infoPicture1.sizePicture, and saves it as the
    ''' file-name box text plus _Ch1. Example: Form2 at (300,200) with size 64 by 48 covers x 300 to
    ''' 363 and y 200 to 247.
    ''' </summary>
    Public Sub SaveImg1(ByRef bmp As Bitmap, ByVal path As String, ByVal imgNo As Short)
        Try

            Dim rect As New Rectangle(Form2.Location.X, Form2.Location.Y, infoPicture1.sizePicture.Width, infoPicture1.sizePicture.Height)
            ' Bitmap.Clone throws OutOfMemoryException when rect lies partly outside the capture.
            ' The Catch then tells the user that no file is written.
            Using bmpTmp As Bitmap = bmp.Clone(rect, bmp.PixelFormat)

                ' Index 0 to 3 picks JPEG, BMP, GIF or TIFF. Any other index, including -1 when
                ' nothing is selected, writes no file. The copy is disposed even when Save throws.
                Select Case lbxFileFormat.SelectedIndex
                    Case 0
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch1.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    Case 1
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch1.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
                    Case 2
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch1.gif", System.Drawing.Imaging.ImageFormat.Gif)
                    Case 3
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch1.tif", System.Drawing.Imaging.ImageFormat.Tiff)
                End Select

            End Using

        Catch ex As Exception
            MsgBox("Ch1の画像を保存できません。" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "警告")
        End Try
    End Sub
    ''' <summary>
    ''' Works like SaveImg1 for Ch2, cropping at Form3.Location with infoPicture2.sizePicture and
    ''' the suffix _Ch2.
    ''' </summary>
    Public Sub SaveImg2(ByRef bmp As Bitmap, ByVal path As String, ByVal imgNo As Short)
        Try

            ' As in SaveImg1, a rectangle reaching past the capture makes Clone throw, and the
            ' message names Ch2.
            Dim rect As New Rectangle(Form3.Location.X, Form3.Location.Y, infoPicture2.sizePicture.Width, infoPicture2.sizePicture.Height)
            Using bmpTmp As Bitmap = bmp.Clone(rect, bmp.PixelFormat)

                Select Case lbxFileFormat.SelectedIndex
                    Case 0
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch2.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    Case 1
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch2.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
                    Case 2
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch2.gif", System.Drawing.Imaging.ImageFormat.Gif)
                    Case 3
                        bmpTmp.Save(path & tbxSaveImgFileName.Text & "_Ch2.tif", System.Drawing.Imaging.ImageFormat.Tiff)
                End Select

            End Using

        Catch ex As Exception
            MsgBox("Ch2の画像を保存できません。" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "警告")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the save panel on the left and parks all others at x 800. It leaves
    ''' exeMode.getPicxelInfo as it was, so moves keep recapturing if that mode is on.
    ''' </summary>
    Private Sub tslSaveImg_Click(sender As Object, e As EventArgs) Handles tslSaveImg.Click
        gbxSaveImg.Location = New Point(12, 28)
        gbxGetPixcelInfo.Location = New Point(800, 28)
        gbxCustomColor.Location = New Point(800, 28)
        gbxSetting.Location = New Point(800, 28)
        gbxInfoPosition.Location = New Point(800, 28)
    End Sub

    Private Sub btnEnd_SaveImg_Click(sender As Object, e As EventArgs) Handles btnEnd_SaveImg.Click
        gbxSaveImg.Location = New Point(800, 28)
    End Sub

    ''' <summary>
    ''' Captures at the chosen size, shows the result, then passes the same size to sendInfoPixcel.
    ''' </summary>
    Private Sub btnSendInfoPixcel_Click(sender As Object, e As EventArgs) Handles btnSendInfoPixcel.Click

        ' Index 0 picks 5 by 5 and index 1 picks 25 by 25; any other index keeps the current size.
        If lbxSendInfoPixcel_Size.SelectedIndex = 0 Then
            InfoPixcel_MatrixSize = 5
        ElseIf lbxSendInfoPixcel_Size.SelectedIndex = 1 Then
            InfoPixcel_MatrixSize = 25
        End If

        Call getPixcelInfo(InfoPixcel_MatrixSize)
        Call dispPxData(rbxInfoPx_Ch1.Checked, rbxInfoPx_Ch2.Checked, rbxInfoPx_X.Checked, rbxInfoPx_Y.Checked, rbxInfoPx_R.Checked, rbxInfoPx_G.Checked, rbxInfoPx_B.Checked)
        ' sendInfoPixcel gets the same size that was just used to fill the arrays.
        Call sendInfoPixcel(InfoPixcel_MatrixSize)

        ' Resets to 5 so later recaptures from arrows and channel switches go back to 5 by 5
        ' whatever size was sent.
        InfoPixcel_MatrixSize = 5

    End Sub

End Class
