Imports System.IO

''' <summary>One test for each job of the program, numbered as in the job list.</summary>
Public Class JobTests

    ''' <summary>
    ''' Channel 1 colour shared by several tests. It matches nudR set to 200 while G and B stay at
    ''' 0.
    ''' </summary>
    Private Shared ReadOnly Red200 As Color = Color.FromArgb(200, 0, 0)

    Private Shared Function Centre(f As Form) As Point
        ' Integer division rounds the centre down when the size is odd. For example, Left 100 and
        ' Width 61 give X 130.
        Return New Point(f.Left + f.Width \ 2, f.Top + f.Height \ 2)
    End Function

    ''' <summary>Starts the program with the Ch1 marker shown in (200, 0, 0).</summary>
    Private Shared Function StartWithRedMarker() As DaToolPls.Form1
        ' Settle runs after the click so the marker window has painted before any screen capture
        ' reads it.
        Dim f = Start()
        f.nudR.Value = 200
        f.btnDispCh1.PerformClick()
        Settle()
        Return f
    End Function

    Private Shared Function WorkFile(name As String) As String
        ' Fresh sets the current directory to a new temp folder, so every file named here lands in
        ' that test's own folder.
        Return Path.Combine(Directory.GetCurrentDirectory(), name)
    End Function

    <Fact>
    Public Sub Job01_StartOpensTheMainWindow()
        Dim f = Start()
        Assert.Equal("DaTool+ (Ver.0.1)", f.Text)
        ' Form1_Load has run by now. The shape list must hold three entries, both CSV conversion
        ' buttons must start disabled, and Form5 must not be open.
        Assert.Equal(3, f.lbxShape1.Items.Count)
        Assert.False(f.btnCSV2CNF.Enabled Or f.btnCSV2COL.Enabled)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is DaToolPls.Form5)
    End Sub

    <Fact>
    Public Sub Job02_SettingsAreKeptEncryptedAcrossRestarts()
        Dim f = Start()
        f.nudSizeXCh1.Value = 150
        f.cbxDiscrimination.Checked = True
        f.lbxShape1.SelectedIndex = 2
        f.lbxShape2.SelectedIndex = -1
        f.tbxSaveImgFileName.Text = "shot"
        ' btnEnd closes the program and writes the settings. The file must not contain the typed
        ' name in plain text, which shows that it was encrypted.
        f.btnEnd.PerformClick()
        Dim cnf As String = WorkFile("tcf.cnf")
        Assert.DoesNotContain("shot", File.ReadAllText(cnf))

        ' The default instance was closed, so Forms.Form1 hands back a new Form1, and its load
        ' reads tcf.cnf back in.
        f = Forms.Form1
        f.Show()
        Assert.Equal(150D, f.nudSizeXCh1.Value)
        Assert.True(f.cbxDiscrimination.Checked)
        ' The -1 for lbxShape2 checks that "no selection" also survives a restart.
        Assert.Equal({2, -1}, {f.lbxShape1.SelectedIndex, f.lbxShape2.SelectedIndex})
        Assert.Equal("shot", f.tbxSaveImgFileName.Text)

        ' The reset must delete the settings file at once, and closing afterwards must not write
        ' it again.
        Assert.Equal("再起動してください。", Answer(Sub() f.btnResetSystem.PerformClick()))
        Assert.False(File.Exists(cnf))
        f.btnEnd.PerformClick()
        Assert.False(File.Exists(cnf))
    End Sub

    <Fact>
    Public Sub Job03_MarkerShowsInShapeSizeAndOpacity()
        Dim f = Start()
        f.btnDispCh1.PerformClick()
        Dim m = Forms.Form2
        Assert.True(m.Visible)
        Assert.Equal("消す", f.btnDispCh1.Text)
        f.nudSizeXCh1.Value = 60
        ' The marker window's width follows the X size.
        Assert.Equal(60, m.Width)
        f.nudR.Value = 200
        f.lbxShape1.SelectedIndex = 1
        ' With shape 1 the centre is filled in the marker colour, but the pixel one in from the
        ' top-left corner is not.
        Assert.Equal(Red200, ScreenPixel(f, Centre(m)))
        Assert.NotEqual(Red200, ScreenPixel(f, m.Location + New Size(1, 1)))
        f.nudTransCh1.Value = 40
        ' An opacity of 40 percent maps to 0.4, compared to three decimals.
        Assert.Equal(0.4, m.Opacity, 3)
        f.cbxDiscrimination.Checked = True
        Assert.True(m.lblDiscrimination.Visible)
        f.btnDispCh1.PerformClick()
        Assert.False(m.Visible)
        Assert.Equal("表示", f.btnDispCh1.Text)
    End Sub

    <Fact>
    Public Sub Job04_RgbColoursTheMarkerAndShowsHsv()
        Dim f = Start()
        f.btnDispCh1.PerformClick()
        f.nudR.Value = 200
        ' HSV from (200,0,0) is hue 0, saturation 100, and value 200/255 = 78.4%, shown as 78.
        Assert.Equal({0D, 100D, 78D}, {f.nudH.Value, f.nudS.Value, f.nudV.Value})
        ' Colours are compared through ToArgb because Color equality also compares how the colour
        ' was created, not only its channels.
        Assert.Equal(Red200.ToArgb(), f.btnDispCh1.BackColor.ToArgb())
        Assert.Equal(Red200, ScreenPixel(f, Centre(Forms.Form2)))
    End Sub

    <Fact>
    Public Sub Job05_HsvColoursTheMarkerOfEachChannel()
        Dim f = Start()
        f.btnDispCh1.PerformClick()
        f.nudR.Value = 200
        f.nudH.Value = 50
        ' With S at 100 and V at 78, hue 50 gives (0,199,199). 199 is 78% of 255 (198.9) rounded.
        Assert.Equal({0D, 199D, 199D}, {f.nudR.Value, f.nudG.Value, f.nudB.Value})
        Assert.Equal(Color.FromArgb(0, 199, 199), ScreenPixel(f, Centre(Forms.Form2)))
        Assert.Equal(Color.FromArgb(0, 199, 199).ToArgb(), f.btnDispCh1.BackColor.ToArgb())

        ' Selecting Ch2 routes the colour controls to the second marker, Form3.
        f.rbtnCh2.Checked = True
        f.btnDispCh2.PerformClick()
        Forms.Form3.Location = New Point(700, 500)
        f.nudV.Value = 50
        ' At value 50 only R = G = B is required, so the expected grey is built from whatever R
        ' shows.
        Dim grey As Color = Color.FromArgb(CInt(f.nudR.Value), CInt(f.nudR.Value), CInt(f.nudR.Value))
        Assert.Equal({f.nudR.Value, f.nudR.Value}, {f.nudG.Value, f.nudB.Value})
        Assert.Equal(grey, ScreenPixel(f, Centre(Forms.Form3)))
        Assert.Equal(grey.ToArgb(), f.btnDispCh2.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub Job06_EachChannelKeepsItsOwnColour()
        Dim f = Start()
        f.nudR.Value = 200
        f.rbtnCh2.Checked = True
        Assert.True(f.btnDispCh2.Enabled)
        ' A channel that has not been coloured yet starts black.
        Assert.Equal({0D, 0D, 0D}, {f.nudR.Value, f.nudG.Value, f.nudB.Value})
        f.nudB.Value = 150
        f.nudH.Value = 50
        f.rbtnCh1.Checked = True
        ' Switching back restores Ch1's values exactly, so Ch2's edits must not leak into it.
        Assert.Equal({200D, 0D, 0D, 0D, 100D, 78D}, {f.nudR.Value, f.nudG.Value, f.nudB.Value, f.nudH.Value, f.nudS.Value, f.nudV.Value})
        f.rbtnCh2.Checked = True
        ' Ch2 with B at 150 and then hue 50 gives (0,150,150), and V is 150/255 = 58.8%, shown as
        ' 59.
        Assert.Equal({0D, 150D, 150D, 50D, 100D, 59D}, {f.nudR.Value, f.nudG.Value, f.nudB.Value, f.nudH.Value, f.nudS.Value, f.nudV.Value})
        Assert.Equal(Color.FromArgb(0, 150, 150), f.infoPicture2.col)
        ' infoPicture1 and infoPicture2 keep each channel's colour apart.
        Assert.Equal(Red200, f.infoPicture1.col)
    End Sub

    <Fact>
    Public Sub Job07_OriginalColourDataLoadsEveryColour()
        ' Fresh without Show, so both files exist before Form1_Load reads them.
        Dim f = Fresh()
        Dim col As String = WorkFile("Base.col")
        ' Colour file layout: a title line, an Original flag, then name and hex R,G,B per line,
        ' with optional trailing Munsell fields.
        f.saveConf_Encry(col, "Title,Base" & vbCrLf & "Original,True" & vbCrLf & "Red,FF,0,0,5,R,4,14" & vbCrLf &
                              "Green,0,FF,0" & vbCrLf & "Blue,0,0,FF" & vbCrLf & "Gray,80,80,80,,N,5" & vbCrLf)
        ' cbxLoadAuto True together with the path makes the load step read the colour file at
        ' start-up.
        f.saveConf_Encry(WorkFile("tcf.cnf"), "cbxLoadAuto,True" & vbCrLf & "infoColor_FilePath," & col & vbCrLf)
        f.Show()
        Assert.Equal({"Red", "Green", "Blue", "Gray"}, f.lbxColor.Items.Cast(Of String)())
        Assert.Equal("Base", f.lblColorTitle.Text)
        f.lbxColor.SelectedIndex = 3
        ' Hex 80 is 128.
        Assert.Equal({128D, 128D, 128D}, {f.nudR.Value, f.nudG.Value, f.nudB.Value})
        ' Gray's extra fields are empty, N and 5, joined as "N5". Red's 5, R, 4 and 14 give
        ' "5R414".
        Assert.Equal("N5", f.lblMunsell.Text)
        Assert.Equal(Color.FromArgb(128, 128, 128), f.infoPicture1.col)
        f.lbxColor.SelectedIndex = 0
        Assert.Equal("5R414", f.lblMunsell.Text)
        ' A second load is refused with a message because the data is already in.
        Assert.StartsWith("既にデータは、読みだしています。", Answer(Sub() f.btnLoadOriginalData.PerformClick()))
    End Sub

    <Fact>
    Public Sub Job08_CustomColourDataFollowsTheOriginalsAndIsCleared()
        Dim f = Fresh()
        Dim col As String = WorkFile("Base.col")
        Dim custom As String = WorkFile("Mine.col")
        f.saveConf_Encry(col, "Title,Base" & vbCrLf & "Original,True" & vbCrLf & "Red,FF,0,0" & vbCrLf)
        f.saveConf_Encry(custom, "Title,Mine" & vbCrLf & "Original,False" & vbCrLf & "A,1,2,3" & vbCrLf & "B,4,5,6" & vbCrLf & "C,7,8,9" & vbCrLf)
        f.saveConf_Encry(WorkFile("tcf.cnf"), "cbxLoadAuto,True" & vbCrLf & "infoColor_FilePath," & col & vbCrLf &
                                              "infoColor_Custom_FilePath," & custom & vbCrLf)
        f.Show()
        ' Custom entries follow the originals, and the two titles are joined with "+".
        Assert.Equal({"Red", "A", "B", "C"}, f.lbxColor.Items.Cast(Of String)())
        Assert.Equal("Base+Mine", f.lblColorTitle.Text)
        f.lbxColor.SelectedIndex = 3
        Assert.Equal({7D, 8D, 9D}, {f.nudR.Value, f.nudG.Value, f.nudB.Value})

        ' Clearing empties the list and the title, and resets the custom start index to 0.
        f.btnDelLoadData.PerformClick()
        Assert.Empty(f.lbxColor.Items)
        Assert.Equal("", f.lblColorTitle.Text)
        Assert.Equal(0S, f.infoColor_Custom_Index)
    End Sub

    <Fact>
    Public Sub Job09_CustomColourIsRegisteredSavedAndDeleted()
        Dim f = Start()
        f.tslCustomColor.PerformClick()
        f.nudR.Value = 10
        f.nudG.Value = 20
        f.nudB.Value = 30
        f.tbxColorCustomName.Text = "Mine"
        ' Registering stores the current RGB under the typed name.
        f.btnEntryCustomColor.PerformClick()
        Assert.Equal("登録完了しました。", f.lblMes_Custom.Text)
        Assert.Contains("Mine", f.lbxColor.Items.Cast(Of String)())
        Dim saved As String = ""
        Assert.True(f.loadConf_Encry(WorkFile("Custom.col"), saved))
        ' Saved in hex after the Original,False line, so 10, 20 and 30 become A, 14 and 1E.
        Assert.Contains("Original,False" & vbCrLf & "Mine,A,14,1E" & vbCrLf, saved)

        f.btnDelCustomColor.PerformClick()
        Assert.Equal("削除完了", f.lblMes_Custom.Text)
        Assert.Empty(f.lbxColor.Items)
    End Sub

    <Fact>
    Public Sub Job10_MarkersMoveByOnePixelAndByDragging()
        Dim f = Start()
        f.btnDispCh1.PerformClick()
        f.rbtnCh2.Checked = True
        f.btnDispCh2.PerformClick()
        Dim m1 = Forms.Form2, m2 = Forms.Form3
        ' Starting positions. Every later expectation is an offset from these.
        Dim p1 = f.infoPicture1.posCenter, l1 = m1.Location, p2 = f.infoPicture2.posCenter

        ClickOn(f.lblMoveRightCh1)
        ClickOn(f.lblMoveDownCh1)
        ' One step right and one step down move both the centre and the marker window by (1,1),
        ' and the text boxes show the new centre.
        Assert.Equal(p1 + New Size(1, 1), f.infoPicture1.posCenter)
        Assert.Equal(l1 + New Size(1, 1), m1.Location)
        Assert.Equal({CStr(p1.X + 1), CStr(p1.Y + 1)}, {f.tbxPosCh1X.Text, f.tbxPosCh1Y.Text})
        ClickOn(f.lblMoveLeftCh2)
        ClickOn(f.lblMoveUpCh2)
        Assert.Equal(p2 - New Size(1, 1), f.infoPicture2.posCenter)
        ' The delta boxes show Ch2 minus Ch1.
        Assert.Equal(CStr(p2.X - 1 - (p1.X + 1)), f.tbxChPosDeltaX.Text)
        Assert.Equal(CStr(p2.Y - 1 - (p1.Y + 1)), f.tbxChPosDeltaY.Text)

        ' Dragging from (10,10) to (15,17) moves the marker by (5,7). On top of the earlier (1,1),
        ' that totals (6,8).
        Drag(m1, 5, 7)
        Assert.Equal(l1 + New Size(6, 8), m1.Location)
        Assert.Equal({CStr(p1.X + 6), CStr(p1.Y + 8)}, {f.tbxPosCh1X.Text, f.tbxPosCh1Y.Text})
        Drag(m2, -4, 3)
        ' Ch2 already moved by (-1,-1). Adding (-4,3) gives (-5,+2).
        Assert.Equal({CStr(p2.X - 5), CStr(p2.Y + 2)}, {f.tbxPosCh2X.Text, f.tbxPosCh2Y.Text})
        Assert.Equal(CStr(p2.Y + 2 - (p1.Y + 8)), f.tbxChPosDeltaY.Text)
    End Sub

    <Fact>
    Public Sub Job11_PixelInformationShowsTheGridAroundTheMarker()
        Dim f = StartWithRedMarker()
        ' lblPx22 is the centre cell of the pixel grid, and lblPx00 is two pixels left of and
        ' above it.
        f.tslGetPixcelInfo.PerformClick()
        Assert.Equal(Red200, f.lblPx22.BackColor)
        Assert.Equal("0", f.lblPx22.Text)
        f.rbxTypeHex.Checked = True
        f.rbxInfoPx_R.Checked = True
        ' R at 200 reads C8 in hex.
        Assert.Equal("C8", f.lblPx00.Text)
        f.rbxInfoPx_X.Checked = True
        Dim x As Integer = f.infoPicture1.posCenter.X
        ' In X mode the corner shows x-2 and the centre shows x, both in hex.
        Assert.Equal({(x - 2).ToString("X"), x.ToString("X")}, {f.lblPx00.Text, f.lblPx22.Text})
        Dim capture As Image = f.pbxImg.Image
        ClickOn(f.lblMoveRightCh1)
        ' Moving the marker recaptures and disposes the old image. Reading Width of a disposed
        ' GDI+ Image throws ArgumentException, which shows it was released.
        Assert.Throws(Of ArgumentException)(Function() capture.Width)
        Assert.Equal((x + 1).ToString("X"), f.lblPx22.Text)
        ' The position label follows the moved marker.
        Assert.Equal("[X:" & (x + 1).ToString("X") & "]", f.lblPxPosX.Text)
    End Sub

    <Fact>
    Public Sub Job12_PixelTableIsCopiedToTheClipboard()
        Dim f = StartWithRedMarker()
        f.tslGetPixcelInfo.PerformClick()
        Dim p = f.infoPicture1.posCenter
        f.btnSendInfoPixcel.PerformClick()
        Dim rows = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' For the 5x5 table: an X header row, an R G B header row and five data rows make 7.
        Assert.Equal(7, rows.Length)
        ' Each X heading spans three tab columns, one each for R, G and B.
        Assert.StartsWith(vbTab & vbTab & (p.X - 2) & vbTab & vbTab & vbTab & (p.X - 1) & vbTab, rows(0))
        Assert.Equal(vbTab & String.Join("", Enumerable.Repeat("R" & vbTab & "G" & vbTab & "B" & vbTab, 5)).TrimEnd(), rows(1))
        ' rows(4) is the third data row, the centre row at p.Y, where the whole marker area is
        ' red.
        Assert.Equal(p.Y & vbTab & String.Join("", Enumerable.Repeat("200" & vbTab & "0" & vbTab & "0" & vbTab, 5)), rows(4))

        ' Size choice 1 gives 25 columns and 27 rows. Its centre row is 2 + 12 = 14.
        f.lbxSendInfoPixcel_Size.SelectedIndex = 1
        f.btnSendInfoPixcel.PerformClick()
        rows = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(27, rows.Length)
        Assert.Equal(p.Y & vbTab & String.Join("", Enumerable.Repeat("200" & vbTab & "0" & vbTab & "0" & vbTab, 25)), rows(14))
        Assert.Equal(5S, f.InfoPixcel_MatrixSize)
    End Sub

    <Fact>
    Public Sub Job13_ImagesUnderBothMarkersAreSavedInImg()
        Dim f = StartWithRedMarker()
        f.rbtnCh2.Checked = True
        f.nudB.Value = 200
        f.btnDispCh2.PerformClick()
        ' Form3 is moved to a fixed spot before its area is saved.
        Forms.Form3.Location = New Point(700, 500)
        Settle()
        f.tslSaveImg.PerformClick()
        f.cbxSaveImgCh2.Checked = True
        f.btnSaveImg.PerformClick()
        ' Both channel images are expected as 100x100 JPEG files in the img folder.
        For Each saved In {New With {.Name = "img_Ch1.jpg", .Col = Red200}, New With {.Name = "img_Ch2.jpg", .Col = Color.FromArgb(0, 0, 200)}}
            Using bmp As New Bitmap(Path.Combine(WorkFile("img"), saved.Name))
                Assert.Equal(New Size(100, 100), bmp.Size)
                Dim c As Color = bmp.GetPixel(50, 50)
                ' JPEG is lossy, so the centre pixel may stray by up to 12 in total across R, G
                ' and B.
                Assert.InRange(Math.Abs(CInt(c.R) - saved.Col.R) + Math.Abs(CInt(c.G) - saved.Col.G) + Math.Abs(CInt(c.B) - saved.Col.B), 0, 12)
            End Using
        Next

        ' Placing Ch2 50 pixels from the primary screen's right edge puts part of it off screen,
        ' and saving is refused with a message.
        Forms.Form3.Left = Screen.PrimaryScreen.Bounds.Right - 50
        Settle()
        Assert.StartsWith("Ch2の画像を保存できません。", Answer(Sub() f.btnSaveImg.PerformClick()))
    End Sub

    <Fact>
    Public Sub Job14_HelpShowsNameVersionAndContact()
        Dim f = Start()
        ' The help box lines are joined by CRLF.
        Assert.Equal("DaTool+" & vbCrLf & "Ver.0.1" & vbCrLf & "author@mail.example", Answer(Sub() f.tslHelp.PerformClick()))
    End Sub

End Class
