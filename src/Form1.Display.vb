' Runs the display side of the main form. On load it applies control defaults, reads a
' configuration file from the working directory and, when auto-load is ticked, up to two colour
' files; on close it writes the configuration back. Two overlay windows, Form2 and Form3, are
' toggled, sized, faded and painted with a rectangle, ellipse or cross in each channel's colour,
' sharing colour, size and centre through infoPicture1 and infoPicture2. Sampled pixels in
' InfoPixcel_Ch1 and InfoPixcel_Ch2 appear as a 5x5 label grid, RGB and HSV convert both ways, and
' a Rijndael routine turns text into Base64 ciphertext. systemInit must run before the
' configuration is expanded so that whatever the configuration sets overrides the defaults.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it has to run before Form1_Load or
    ''' systemInit touch any of them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------
    'Picture1
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public infoColor(500) As ColorInfo
    ''' <summary>
    ''' Both colour tables hold 501 entries, indices 0 to 500; systemInit blanks Name and
    ''' Munsell.HueName only in infoColor, not in infoColor_Custom.
    ''' </summary>
    Public infoColor_Custom(500) As ColorInfo
    '------------------------------------------------------------------------------------------------------------------------------------------
    'Picture Detect Info
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public InfoPixcel_Ch1(625) As PixelData
    ''' <summary>
    ''' Each channel buffer has 626 entries, indices 0 to 625, enough for a 25x25 sample stored row
    ''' by row (625 cells); dispPxData always reads the central 5x5 block from it, whichever matrix
    ''' size is selected.
    ''' </summary>
    Public InfoPixcel_Ch2(625) As PixelData
    '------------------------------------------------------------------------------------------------------------------------------------------
    'File Save
    '------------------------------------------------------------------------------------------------------------------------------------------
    Dim saveFileFormat(3) As String
    '------------------------------------------------------------------------------------------------------------------------------------------


    '------------------------------------------------------------------------------------------------------------------------------------------
    'System Initialize
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private flgSystemInit As Boolean = False
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    'System Form Closing
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Configuration is written only while flgSystemInit is False; saveData_MakeConf builds the
        ' text and saveConf_Encry receives it with the target path.
        If (flgSystemInit = False) Then
            ' The path comes from the current working directory, not the executable's folder, so
            ' it matches the one Form1_Load reads only if the working directory has not changed in
            ' between.
            Dim filePath As String = System.IO.Directory.GetCurrentDirectory + "\tcf.cnf"
            Dim txtConfig As String = ""
            saveData_MakeConf(txtConfig)
            saveConf_Encry(filePath, txtConfig)
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    'System Form Load
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Sets the title fields, locks the window size, applies defaults through systemInit, then
        ' loads the stored configuration and, if requested, the colour files while Form5 is on
        ' screen.
        infoLicense.softWareName = "DaTool+"
        infoLicense.Ver = "0.1"
        infoLicense.copyLight = "author@mail.example"

        ' The CSV conversion buttons start disabled; the second simply copies the first so the two
        ' stay in step.
        btnCSV2CNF.Enabled = False
        btnCSV2COL.Enabled = btnCSV2CNF.Enabled

        ' The title is the name followed by the version in brackets, built from the fields just
        ' set.
        Me.Text = infoLicense.softWareName + " (Ver." + infoLicense.Ver + ")"

        ' A fixed border plus equal minimum and maximum size keep the form at its designer size.
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        MaximumSize = Size
        MinimumSize = Size

        ' Defaults must be in place before loadData_ExpandConf runs, otherwise they would
        ' overwrite anything that call sets.
        systemInit()
        ' Form5 is shown only while the loading below runs and is closed at the end of this
        ' handler.
        Form5.Show()
        Dim filePath As String = System.IO.Directory.GetCurrentDirectory + "\tcf.cnf"
        Dim txtConfig As String = ""
        Dim expand_ColInfo As String = ""
        ' txtConfig is filled from the file by loadConf_Encry and then handed to
        ' loadData_ExpandConf; the same variable is reused for the colour files.
        loadConf_Encry(filePath, txtConfig)
        loadData_ExpandConf(txtConfig)
        ' cbxLoadAuto is tested after the configuration has been expanded, so its state here
        ' reflects whatever that step set. An empty stored path skips that file.
        If (cbxLoadAuto.Checked = True) Then
            If ("" <> infoColor_FilePath) Then
                filePath = infoColor_FilePath
                loadConf_Encry(filePath, txtConfig)
                ' Both colour files go through the identical loadColorData_expand call with the
                ' same expand_ColInfo variable, so which table receives the data is decided inside
                ' that method, not here.
                loadColorData_expand(txtConfig, expand_ColInfo)
            End If
            If ("" <> infoColor_Custom_FilePath) Then
                filePath = infoColor_Custom_FilePath
                loadConf_Encry(filePath, txtConfig)
                loadColorData_expand(txtConfig, expand_ColInfo)
            End If
        End If
        Form5.Close()

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    'System Initialize
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub systemInit()

        ' Clears mode and trigger flags, then gives the controls their starting values; the list
        ' items added below define the indices that other methods switch on.
        exeMode.getPicxelInfo = False

        exeMode.CustomColor = False
        trigger.lbxInfoColor = False
        trigger.nudR = False
        trigger.nudG = False
        trigger.nudB = False
        trigger.rbtnCh1 = False
        trigger.rbtnCh2 = False

        lblColorTitle.Text = ""
        rbtnCh1.Checked = True
        lblCustomDisp.Text = ""
        infoColor_Custom_Index = 0

        ' Setting these values raises the ValueChanged handlers below when the value actually
        ' changes, so both overlays become fully opaque (100 maps to Opacity 1.0).
        nudTransCh1.Value = 100
        nudTransCh2.Value = 100

        ' Only the channel 1 display button starts usable.
        btnDispCh1.Enabled = True
        btnDispCh2.Enabled = False

        ' Overlays start at 100 by 100; dispCh1 and dispCh2 read these spin boxes for window and
        ' bitmap size.
        nudSizeXCh1.Value = 100
        nudSizeYCh1.Value = 100
        nudSizeXCh2.Value = 100
        nudSizeYCh2.Value = 100

        rbxInfoPx_Ch1.Checked = True
        rbxInfoPx_G.Checked = True

        ' Item order is the shape code read by dispCh1: index 0 fills a rectangle, 1 fills an
        ' ellipse, 2 draws a one-pixel cross. Selecting index 0 makes the rectangle the default.
        lbxShape1.Items.Add("四角")
        lbxShape1.Items.Add("円")
        lbxShape1.Items.Add("十字")
        lbxShape1.SetSelected(0, True)

        ' Same order for channel 2, read by dispCh2.
        lbxShape2.Items.Add("四角")
        lbxShape2.Items.Add("円")
        lbxShape2.Items.Add("十字")
        lbxShape2.SetSelected(0, True)

        ' saveFileFormat and lbxFileFormat share indices 0 to 3, so a selected list index can be
        ' used directly on the array.
        saveFileFormat(0) = "JPEG"
        saveFileFormat(1) = "BMP"
        saveFileFormat(2) = "GIF"
        saveFileFormat(3) = "TIFF"
        lbxFileFormat.Items.Add(saveFileFormat(0))
        lbxFileFormat.Items.Add(saveFileFormat(1))
        lbxFileFormat.Items.Add(saveFileFormat(2))
        lbxFileFormat.Items.Add(saveFileFormat(3))
        lbxFileFormat.SetSelected(0, True)
        tbxSaveImgFileName.Text = "img"

        cbxSaveImgCh1.Checked = True
        ' The first entry, 5x5, is selected to agree with InfoPixcel_MatrixSize = 5 below;
        ' dispPxData derives its start position from InfoPixcel_MatrixSize, so list and variable
        ' must describe the same size.
        lbxSendInfoPixcel_Size.Items.Add("5x5")
        lbxSendInfoPixcel_Size.Items.Add("25x25")
        lbxSendInfoPixcel_Size.SetSelected(0, True)
        InfoPixcel_MatrixSize = 5
        ' Decimal output makes dispPxData format values with "D" until the hex radio is chosen.
        rbxTypeDecimal.Checked = True

        Dim lp As Int16
        lbxColor.Items.Clear()
        ' Only the two name fields of all 501 infoColor entries are blanked; other fields of each
        ' entry keep their values.
        infoColor_Custom_Index = 0
        For lp = 0 To infoColor.Length - 1
            infoColor(lp).Name = ""
            infoColor(lp).Munsell.HueName = ""
        Next
        ' lblPx is rebuilt with 25 slots and filled row by row, slot = row * 5 + column, where a
        ' label name's first digit is the column and the second the row: lblPx(7) is lblPx21,
        ' column 2 of row 1. dispPxData writes labels in this same order.
        ReDim lblPx(24)

        lblPx(0) = lblPx00
        lblPx(1) = lblPx10
        lblPx(2) = lblPx20
        lblPx(3) = lblPx30
        lblPx(4) = lblPx40
        lblPx(5) = lblPx01
        lblPx(6) = lblPx11
        lblPx(7) = lblPx21
        lblPx(8) = lblPx31
        lblPx(9) = lblPx41
        lblPx(10) = lblPx02
        lblPx(11) = lblPx12
        lblPx(12) = lblPx22
        lblPx(13) = lblPx32
        lblPx(14) = lblPx42
        lblPx(15) = lblPx03
        lblPx(16) = lblPx13
        lblPx(17) = lblPx23
        lblPx(18) = lblPx33
        lblPx(19) = lblPx43
        lblPx(20) = lblPx04
        lblPx(21) = lblPx14
        lblPx(22) = lblPx24
        lblPx(23) = lblPx34
        lblPx(24) = lblPx44

        ' All 25 cells stay empty until dispPxData fills them.
        For lp = 0 To lblPx.Length - 1
            lblPx(lp).Text = ""
        Next

        ' Placeholder texts naming the values that the display button handlers and the delta boxes
        ' hold later.
        tbxPosCh1X.Text = "X1"
        tbxPosCh2X.Text = "X2"
        tbxChPosDeltaX.Text = "X2-X1"
        tbxPosCh1Y.Text = "Y1"
        tbxPosCh2Y.Text = "Y2"
        tbxChPosDeltaY.Text = "Y2-Y1"

        ' The nudBusy flags for both the RGB and the HSV spin boxes start cleared.
        nudBusy.nudR = False
        nudBusy.nudG = False
        nudBusy.nudB = False
        nudBusy.nudH = False
        nudBusy.nudS = False
        nudBusy.nudV = False

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub dispPxData(Ch1 As Boolean,
                          Ch2 As Boolean,
                          PosX As Boolean,
                          PosY As Boolean,
                          colR As Boolean,
                          colG As Boolean,
                          colB As Boolean)
        ' Copies the central 5x5 block of one channel's buffer into the lblPx grid. Ch1 wins if
        ' both channel flags are set; among PosX, PosY, colR, colG and colB the first True one
        ' picks what each label shows, and if none is True the texts stay as they were while
        ' colours still update.
        Dim m_lp As Int16
        Dim n_lp As Int16
        Dim num_lp As Int16
        Dim cntLbl As Int16
        Dim total As Int16
        Dim strType As String = ""
        Dim offset As Int16
        ' For an N x N buffer stored row by row, offset is the number of cells skipped on each
        ' side of the central block and num_lp starts at the first cell of row offset. With N = 25
        ' offset is 10 and num_lp 250; with N = 5 both are 0.
        offset = (InfoPixcel_MatrixSize - 5) / 2
        num_lp = (((InfoPixcel_MatrixSize - 5) / 2) * InfoPixcel_MatrixSize)
        cntLbl = 0
        ' Format string for ToString: "D" for decimal, "X" for hex; if neither radio is checked it
        ' stays empty and the default format is used.
        If (rbxTypeDecimal.Checked) Then strType = "D"
        If (rbxTypeHex.Checked) Then strType = "X"
        Try
            If (Ch1) Then
                For m_lp = 0 To 4
                    ' Skipping offset cells before and after each row of 5 lands on the central
                    ' columns: for N = 25 row 0 reads indices 260 to 264, num_lp then goes 265,
                    ' plus 10 to 275, plus 10 to 285 for the next row, and the last row reads 360
                    ' to 364.
                    num_lp = num_lp + offset
                    For n_lp = 0 To 4
                        If (PosX = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch1(num_lp).POS.X.ToString(strType)
                        ElseIf (PosY = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch1(num_lp).POS.Y.ToString(strType)
                        ElseIf (colR = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch1(num_lp).RGB.R.ToString(strType)
                        ElseIf (colG = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch1(num_lp).RGB.G.ToString(strType)
                        ElseIf (colB = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch1(num_lp).RGB.B.ToString(strType)
                        End If

                        ' The label background takes the pixel colour; text turns white when the
                        ' channel average is below 128 and black otherwise, so (100, 100, 100)
                        ' averages 100 and gets white text.
                        lblPx(cntLbl).BackColor = Color.FromArgb(InfoPixcel_Ch1(num_lp).RGB.R, InfoPixcel_Ch1(num_lp).RGB.G, InfoPixcel_Ch1(num_lp).RGB.B)
                        ' The sum is at most 3 x 255 = 765, which fits total's Int16.
                        total = CInt(InfoPixcel_Ch1(num_lp).RGB.R) + InfoPixcel_Ch1(num_lp).RGB.G + InfoPixcel_Ch1(num_lp).RGB.B
                        If (total / 3) < 128 Then
                            lblPx(cntLbl).ForeColor = Color.White
                        Else
                            lblPx(cntLbl).ForeColor = Color.Black
                        End If
                        num_lp = num_lp + 1
                        cntLbl = cntLbl + 1
                    Next
                    num_lp = num_lp + offset
                Next
                ' X is read at index offset + 2, the centre column of buffer row 0, and Y at index
                ' N * (offset + 2), column 0 of the centre row; for N = 25 these are indices 12
                ' and 300, for N = 5 indices 2 and 10.
                lblPxPosX.Text = "[X:" + InfoPixcel_Ch1(offset + 2).POS.X.ToString(strType) + "]"
                lblPxPosY.Text = "[Y:" + InfoPixcel_Ch1(InfoPixcel_MatrixSize * (offset + 2)).POS.Y.ToString(strType) + "]"
            ElseIf (Ch2) Then

                ' Channel 2 path mirrors channel 1 step for step, reading InfoPixcel_Ch2 instead.
                For m_lp = 0 To 4
                    num_lp = num_lp + offset
                    For n_lp = 0 To 4
                        If (PosX = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch2(num_lp).POS.X.ToString(strType)
                        ElseIf (PosY = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch2(num_lp).POS.Y.ToString(strType)
                        ElseIf (colR = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch2(num_lp).RGB.R.ToString(strType)
                        ElseIf (colG = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch2(num_lp).RGB.G.ToString(strType)
                        ElseIf (colB = True) Then
                            lblPx(cntLbl).Text = InfoPixcel_Ch2(num_lp).RGB.B.ToString(strType)
                        End If

                        lblPx(cntLbl).BackColor = Color.FromArgb(InfoPixcel_Ch2(num_lp).RGB.R, InfoPixcel_Ch2(num_lp).RGB.G, InfoPixcel_Ch2(num_lp).RGB.B)
                        total = CInt(InfoPixcel_Ch2(num_lp).RGB.R) + InfoPixcel_Ch2(num_lp).RGB.G + InfoPixcel_Ch2(num_lp).RGB.B
                        If (total / 3) < 128 Then
                            lblPx(cntLbl).ForeColor = Color.White
                        Else
                            lblPx(cntLbl).ForeColor = Color.Black
                        End If
                        num_lp = num_lp + 1
                        cntLbl = cntLbl + 1
                    Next
                    num_lp = num_lp + offset
                Next
                lblPxPosX.Text = "[X:" + InfoPixcel_Ch2(offset + 2).POS.X.ToString(strType) + "]"
                lblPxPosY.Text = "[Y:" + InfoPixcel_Ch2(InfoPixcel_MatrixSize * (offset + 2)).POS.Y.ToString(strType) + "]"

            End If
        Catch ex As Exception

            ' Any exception, such as an index outside the buffer, ends the update silently; labels
            ' already written keep their new values and DoEvents is skipped.
            Exit Sub

        End Try
        ' DoEvents lets the label changes repaint before control returns to the caller.
        Application.DoEvents()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    'Disp Channel1
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btnDispCh1_Click(sender As Object, e As EventArgs) Handles btnDispCh1.Click
        ' Toggles the channel 1 overlay. Showing it runs dispLblDiscrimination and dispCh1 first,
        ' so the centre computed below uses the size just applied.
        If (Form2.Visible) Then
            Form2.Visible = False
            btnDispCh1.Text = "表示"
        Else
            Form2.Show()
            Form2.Visible = True
            btnDispCh1.Text = "消す"
            dispLblDiscrimination()
            dispCh1()
            ' Centre is window location plus half its size: location (100, 200) with size 50 x 30
            ' gives (125, 215). It goes into infoPicture1.posCenter and the position text boxes.
            infoPicture1.posCenter.X = Form2.Location.X + (Form2.Size.Width / 2)
            tbxPosCh1X.Text = infoPicture1.posCenter.X
            infoPicture1.posCenter.Y = Form2.Location.Y + (Form2.Size.Height / 2)
            tbxPosCh1Y.Text = infoPicture1.posCenter.Y
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub offsetLocation1()

        ' Nudges Form2 by one pixel on one axis based on parity. It compares the size recorded by
        ' the last dispCh1 with the size now in the spin boxes, so nothing moves while they match;
        ' only the first matching branch runs, so height is examined only when the widths are
        ' equal.
        Dim tempPos As Point
        Dim offsetX As Int16 = 0
        Dim offsetY As Int16 = 0
        Dim w As Integer

        If (infoPicture1.sizePicture.Width < nudSizeXCh1.Value) Then
            tempPos.X = Form2.Location.X + infoPicture1.sizePicture.Width

            ' For non-negative coordinates the right edge's parity differs from the left edge's
            ' exactly when the recorded width is odd: location 100 with width 51 and a larger
            ' requested width gives 151, parity 1 against 0, so Form2 moves one pixel left; with
            ' width 50 it stays put.
            w = tempPos.X Mod 2
            If (w <> (Form2.Location.X Mod 2)) Then
                offsetX = -1
            End If

        ElseIf (infoPicture1.sizePicture.Width > nudSizeXCh1.Value) Then
            tempPos.X = Form2.Location.X + infoPicture1.sizePicture.Width

            w = tempPos.X Mod 2
            If (w <> (Form2.Location.X Mod 2)) Then
                offsetX = 1
            End If

        ElseIf (infoPicture1.sizePicture.Height > nudSizeYCh1.Value) Then
            ' Height branches use the same parity test on the bottom edge: a recorded height above
            ' the requested one moves Form2 down one pixel, below it moves it up one.
            tempPos.Y = Form2.Location.Y + infoPicture1.sizePicture.Height

            w = tempPos.Y Mod 2
            If (w <> (Form2.Location.Y Mod 2)) Then
                offsetY = 1
            End If

        ElseIf (infoPicture1.sizePicture.Height < nudSizeYCh1.Value) Then
            tempPos.Y = Form2.Location.Y + infoPicture1.sizePicture.Height

            w = tempPos.Y Mod 2
            If (w <> (Form2.Location.Y Mod 2)) Then
                offsetY = -1
            End If

        End If

        ' Only the offset chosen above is applied; both stay 0 when no branch matched or the
        ' parity test found no difference.
        Form2.Location = New Point(Form2.Location.X + offsetX, Form2.Location.Y + offsetY)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub offsetLocation2()

        ' Same parity nudge as offsetLocation1, applied to Form3 using infoPicture2 and the
        ' channel 2 size spin boxes.
        Dim tempPos As Point
        Dim offsetX As Int16 = 0
        Dim offsetY As Int16 = 0
        Dim w As Integer

        If (infoPicture2.sizePicture.Width < nudSizeXCh2.Value) Then
            tempPos.X = Form3.Location.X + infoPicture2.sizePicture.Width

            w = tempPos.X Mod 2
            If (w <> (Form3.Location.X Mod 2)) Then
                offsetX = -1
            End If

        ElseIf (infoPicture2.sizePicture.Width > nudSizeXCh2.Value) Then
            tempPos.X = Form3.Location.X + infoPicture2.sizePicture.Width

            w = tempPos.X Mod 2
            If (w <> (Form3.Location.X Mod 2)) Then
                offsetX = 1
            End If

        ElseIf (infoPicture2.sizePicture.Height > nudSizeYCh2.Value) Then
            tempPos.Y = Form3.Location.Y + infoPicture2.sizePicture.Height

            w = tempPos.Y Mod 2
            If (w <> (Form3.Location.Y Mod 2)) Then
                offsetY = 1
            End If

        ElseIf (infoPicture2.sizePicture.Height < nudSizeYCh2.Value) Then
            tempPos.Y = Form3.Location.Y + infoPicture2.sizePicture.Height

            w = tempPos.Y Mod 2
            If (w <> (Form3.Location.Y Mod 2)) Then
                offsetY = -1
            End If

        End If

        Form3.Location = New Point(Form3.Location.X + offsetX, Form3.Location.Y + offsetY)

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub dispCh1()
        ' Redraws the channel 1 overlay: stores the spin-box size in infoPicture1, sizes Form2 and
        ' its picture box to it, centres the label, paints the selected shape in infoPicture1.col
        ' on a fresh bitmap and swaps that bitmap in. It also sets both overlays' transparency
        ' keys.
        Dim pos As Point

        'Button color
        btnDispCh1.BackColor = infoPicture1.col

        'pictureBox1.Size
        infoPicture1.sizePicture = New Size(nudSizeXCh1.Value, nudSizeYCh1.Value)
        Form2.Size = New Size(infoPicture1.sizePicture.Width, infoPicture1.sizePicture.Height)
        Form2.pbxImg.Location = New Point(0, 0)
        Form2.pbxImg.Size = New Size(infoPicture1.sizePicture.Width, infoPicture1.sizePicture.Height)
        ' The label is centred by halving the free space: width 100 with a 40-pixel label puts it
        ' at X = 30; a label wider than the picture gets a negative position.
        pos.X = (infoPicture1.sizePicture.Width - Form2.lblDiscrimination.Width) / 2
        pos.Y = (infoPicture1.sizePicture.Height - Form2.lblDiscrimination.Height) / 2
        Form2.lblDiscrimination.Location = New Point(pos.X, pos.Y)

        Dim myBrush As Brush = New SolidBrush(infoPicture1.col)
        Dim bm As New Bitmap(Form2.pbxImg.Width, Form2.pbxImg.Height) '描画する画像をビットマップとして新しく
        Dim g As Graphics = Graphics.FromImage(bm)

        ' The key colour is shown as transparent, so it has to differ from the shape colour: pure
        ' white shapes use red as the key, all others use white. Form3's key is set here too;
        ' dispCh2 does not set it, so it follows infoPicture2.col as of the last dispCh1 call.
        If (255 = infoPicture1.col.R And 255 = infoPicture1.col.G And 255 = infoPicture1.col.B) Then
            Form2.TransparencyKey = Color.Red
        Else
            Form2.TransparencyKey = Color.White
        End If

        If (255 = infoPicture2.col.R And 255 = infoPicture2.col.G And 255 = infoPicture2.col.B) Then
            Form3.TransparencyKey = Color.Red
        Else
            Form3.TransparencyKey = Color.White
        End If


        ' An index outside 0 to 2, such as -1 when nothing is selected, leaves the bitmap undrawn.
        Select Case lbxShape1.SelectedIndex
            Case 0
                g.FillRectangle(myBrush, 0, 0, infoPicture1.sizePicture.Width, infoPicture1.sizePicture.Height)
            Case 1
                g.FillEllipse(myBrush, 0, 0, infoPicture1.sizePicture.Width, infoPicture1.sizePicture.Height)
            Case 2
                Dim Pen As Pen
                Dim pos1 As Point
                Dim pos2 As Point

                Pen = New Pen(infoPicture1.col, 1)

                ' Half sizes are rounded when stored in a Point, with halves going to the even
                ' integer: width 51 gives 25.5 and the vertical line at X = 26, width 49 gives
                ' 24.5 and X = 24.
                pos1.X = (infoPicture1.sizePicture.Width / 2)
                pos1.Y = 0
                pos2.X = pos1.X
                pos2.Y = infoPicture1.sizePicture.Height
                g.DrawLine(Pen, pos1.X, pos1.Y, pos2.X, pos2.Y)

                pos1.X = 0
                pos1.Y = (infoPicture1.sizePicture.Height / 2)
                pos2.X = infoPicture1.sizePicture.Width
                pos2.Y = pos1.Y
                g.DrawLine(Pen, pos1.X, pos1.Y, pos2.X, pos2.Y)

                Pen.Dispose()

        End Select

        g.Dispose()
        myBrush.Dispose()
        ' The previous bitmap is disposed before the new one is assigned; the graphics, brush and
        ' pen above are likewise disposed as soon as drawing ends.
        If Form2.pbxImg.Image IsNot Nothing Then Form2.pbxImg.Image.Dispose()
        Form2.pbxImg.Image = bm

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub trigger_Reset()
        ' Clears nine trigger flags; systemInit clears the same set except nudH, nudS and nudV.
        trigger.lbxInfoColor = False
        trigger.nudR = False
        trigger.nudG = False
        trigger.nudB = False
        trigger.nudH = False
        trigger.nudS = False
        trigger.nudV = False
        trigger.rbtnCh1 = False
        trigger.rbtnCh2 = False
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    'Disp Channel2
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btnDispCh2_Click(sender As Object, e As EventArgs) Handles btnDispCh2.Click
        ' Channel 2 counterpart of btnDispCh1_Click, acting on Form3 and infoPicture2 and filling
        ' the channel 2 position boxes.
        If (Form3.Visible) Then
            Form3.Visible = False
            btnDispCh2.Text = "表示"
        Else
            Form3.Show()
            Form3.Visible = True
            btnDispCh2.Text = "消す"
            dispLblDiscrimination()
            dispCh2()
            infoPicture2.posCenter.X = Form3.Location.X + (Form3.Size.Width / 2)
            tbxPosCh2X.Text = infoPicture2.posCenter.X
            infoPicture2.posCenter.Y = Form3.Location.Y + (Form3.Size.Height / 2)
            tbxPosCh2Y.Text = infoPicture2.posCenter.Y
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub dispCh2()
        ' Same drawing steps as dispCh1 for Form3 with infoPicture2, lbxShape2 and the channel 2
        ' size spin boxes, but it sets neither transparency key.
        Dim pos As Point

        'Button color
        btnDispCh2.BackColor = infoPicture2.col

        'pictureBox1.Size
        infoPicture2.sizePicture = New Size(nudSizeXCh2.Value, nudSizeYCh2.Value)
        Form3.Size = New Size(infoPicture2.sizePicture.Width, infoPicture2.sizePicture.Height)
        Form3.pbxImg.Location = New Point(0, 0)
        Form3.pbxImg.Size = New Size(infoPicture2.sizePicture.Width, infoPicture2.sizePicture.Height)
        pos.X = (infoPicture2.sizePicture.Width - Form3.lblDiscrimination.Width) / 2
        pos.Y = (infoPicture2.sizePicture.Height - Form3.lblDiscrimination.Height) / 2
        Form3.lblDiscrimination.Location = New Point(pos.X, pos.Y)

        Dim myBrush As Brush = New SolidBrush(infoPicture2.col)
        Dim bm As New Bitmap(Form3.pbxImg.Width, Form3.pbxImg.Height) '描画する画像をビットマップとして新しく
        Dim g As Graphics = Graphics.FromImage(bm)

        Select Case lbxShape2.SelectedIndex
            Case 0
                g.FillRectangle(myBrush, 0, 0, infoPicture2.sizePicture.Width, infoPicture2.sizePicture.Height)
            Case 1
                g.FillEllipse(myBrush, 0, 0, infoPicture2.sizePicture.Width, infoPicture2.sizePicture.Height)
            Case 2
                Dim Pen As Pen
                Dim pos1 As Point
                Dim pos2 As Point

                Pen = New Pen(infoPicture2.col, 1)

                pos1.X = (infoPicture2.sizePicture.Width / 2)
                pos1.Y = 0
                pos2.X = pos1.X
                pos2.Y = infoPicture2.sizePicture.Height
                g.DrawLine(Pen, pos1.X, pos1.Y, pos2.X, pos2.Y)

                pos1.X = 0
                pos1.Y = (infoPicture2.sizePicture.Height / 2)
                pos2.X = infoPicture2.sizePicture.Width
                pos2.Y = pos1.Y
                g.DrawLine(Pen, pos1.X, pos1.Y, pos2.X, pos2.Y)

                Pen.Dispose()

        End Select

        g.Dispose()
        myBrush.Dispose()
        If Form3.pbxImg.Image IsNot Nothing Then Form3.pbxImg.Image.Dispose()
        Form3.pbxImg.Image = bm
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub dispRGB2Hsv(col As Color, ByRef hsv As HsvColor)
        ' Converts col into hsv and writes H, S and V into their spin boxes only when none of the
        ' rbtnCh1, rbtnCh2, nudH, nudS and nudV triggers is set; while any is set, neither hsv nor
        ' the boxes change.
        Dim flg As Boolean = trigger.rbtnCh1 Or trigger.rbtnCh2 Or trigger.nudH Or trigger.nudS Or trigger.nudV

        If (flg = False) Then
            convCol2HSV(col, hsv)

            nudH.Value = hsv.H
            nudS.Value = hsv.S
            nudV.Value = hsv.V
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub nudTransCh1_ValueChanged(sender As Object, e As EventArgs) Handles nudTransCh1.ValueChanged
        ' Opacity is value / 100: 100 gives 1.0, fully opaque, and 50 gives 0.5. The spin box is
        ' disabled around the assignment and enabled again afterwards.
        nudTransCh1.Enabled = False
        Form2.Opacity = 0.01 * nudTransCh1.Value
        nudTransCh1.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub nudTransCh2_ValueChanged(sender As Object, e As EventArgs) Handles nudTransCh2.ValueChanged
        ' Same mapping for Form3.
        nudTransCh2.Enabled = False
        Form3.Opacity = 0.01 * nudTransCh2.Value
        nudTransCh2.Enabled = True
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub convCol2HSV(col As Color, ByRef hsv As HsvColor)
        ' RGB-to-HSV conversion on channels scaled to 0..1, returning H, S and V all on a 0 to 100
        ' scale rather than degrees. The hue sector comes from the largest channel, checked in
        ' order R, G, B, so ties go to the earlier channel.
        Dim r As Decimal
        Dim g As Decimal
        Dim b As Decimal
        Dim max As Decimal
        Dim min As Decimal
        Dim h As Decimal
        Dim s As Decimal
        Dim v As Decimal

        r = col.R / 255
        g = col.G / 255
        b = col.B / 255

        If (r > g) Then
            max = r
        Else
            max = g
        End If

        If (max <= b) Then
            max = b
        End If

        If (r < g) Then
            min = r
        Else
            min = g
        End If

        If (min >= b) Then
            min = b
        End If

        ' When max equals min, as for any grey, h stays 0, so greys report hue 0.
        h = max - min
        If (h > 0) Then
            If (max = r) Then
                h = (g - b) / h
                ' A negative red-sector result wraps by adding 6: for (255, 0, 128), (0 - 0.502) /
                ' 1 = -0.502 becomes 5.498, and after dividing by 6 and scaling H is about 91.6.
                If (h < 0) Then
                    h = h + 6
                End If
            ElseIf (max = g) Then
                h = 2 + (b - r) / h
            Else
                h = 4 + (r - g) / h
            End If
        End If
        ' Dividing by 6 maps the six sectors to 0..1: pure red (255, 0, 0) gives H 0 and pure
        ' green (0, 255, 0) gives 2 / 6, H about 33.3, both with S and V of 100.
        h = h / 6

        s = max - min
        ' For black max is 0, so s stays at max - min = 0 and v keeps its default 0 instead of
        ' dividing by zero.
        If (max <> 0) Then
            s = s / max
            v = max
        End If

        hsv.H = h * 100
        hsv.S = s * 100
        hsv.V = v * 100

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub convHSV2RGB(hsv As HsvColor, ByRef rgb As RgbColor)
        ' Inverse of convCol2HSV: takes H, S and V on the 0 to 100 scale, splits hue into sector i
        ' with fraction f, and lowers the channels that sector attenuates from V. With S of 0 each
        ' channel stays at V, giving a grey.
        Dim h As Decimal
        Dim s As Decimal
        Dim v As Decimal
        Dim r As Decimal
        Dim g As Decimal
        Dim b As Decimal
        Dim i As Int16
        Dim f As Double

        h = hsv.H / 100
        s = hsv.S / 100
        v = hsv.V / 100

        r = v
        g = v
        b = v

        If (s > 0) Then
            h = h * 6
            ' Example: H 50, S 100, V 100 gives h = 3, i = 3, f = 0, so r becomes 0 while g and b
            ' stay 1, which is (0, 255, 255).
            i = Math.Truncate(h)
            f = h - i
            ' H 100 gives i = 6, the same point of the circle as 0.
            If (i = 0 Or i = 6) Then
                g = g * (1 - (s * (1 - f)))
                b = b * (1 - s)
            ElseIf (i = 1) Then
                r = r * (1 - (s * f))
                b = b * (1 - s)
            ElseIf (i = 2) Then
                r = r * (1 - s)
                b = b * (1 - (s * (1 - f)))
            ElseIf (i = 3) Then
                r = r * (1 - s)
                g = g * (1 - (s * f))
            ElseIf (i = 4) Then
                r = r * (1 - (s * (1 - f)))
                g = g * (1 - s)
            ElseIf (i = 5) Then
                g = g * (1 - s)
                b = b * (1 - (s * f))
            End If
        End If

        ' Values above 255 are capped before storing; with S and V inside 0 to 100 each channel
        ' already stays between 0 and 255.
        If (255 < (r * 255)) Then
            rgb.R = 255
        Else
            rgb.R = r * 255
        End If

        If (255 < (g * 255)) Then
            rgb.G = 255
        Else
            rgb.G = g * 255
        End If

        If (255 < (b * 255)) Then
            rgb.B = 255
        Else
            rgb.B = b * 255
        End If

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------------
    Public Shared Function EncryptString(ByVal sourceString As String, ByVal password As String) As String
        ' Encrypts sourceString as UTF-8 with a RijndaelManaged instance whose key and IV come
        ' from GenerateKeyFromPassword, sized from the instance's KeySize and BlockSize in bits
        ' (256 and 128 by default), and returns the ciphertext as Base64. With the default CBC
        ' mode and PKCS7 padding even empty input produces one padded block, so an empty result
        ' means an exception occurred.
        Dim rijndael As RijndaelManaged

        '共有キーと初期化ベクターを生成する'
        Dim key As Byte()
        Dim iv As Byte()
        Try
            'RijndaelManagedオブジェクトを作成
            rijndael = New RijndaelManaged()
            ' key and iv are filled by this call and must be assigned before CreateEncryptor,
            ' which uses the instance's current Key and IV.
            GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)
            rijndael.Key = key
            rijndael.IV = iv
            '文字列をバイト型配列に変換する'
            Dim strBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sourceString)

            '対称暗号化オブジェクトの作成'
            Dim encryptor As ICryptoTransform = rijndael.CreateEncryptor()
            '作成
            Dim encBytes As Byte() = encryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
            encryptor.Dispose()

            '返信用 暗号化された文字列を作成する'
            Return System.Convert.ToBase64String(encBytes)
        Catch ex As Exception
            ' Any failure, including one inside key generation, is reported as an empty string
            ' rather than thrown.
            Return ""
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------------------------------------------


End Class
