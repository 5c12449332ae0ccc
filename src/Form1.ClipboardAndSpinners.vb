' Copies the per-pixel position and RGB data of one of two channels to the clipboard as a
' tab-separated table, and handles the form's RGB and HSV spinners and a few buttons. The R, G and
' B spinner handlers hand work to ChangeR, ChangeG and changeB. The H, S and V handlers read all
' three HSV spinners, convert them with dispHSV2RGB and store the color and HSV in infoPicture1 or
' infoPicture2, depending on the checked channel. The shared trigger flags act as re-entrancy
' guards. A handler sets its flag before changing anything and clears it afterwards, so value
' changes it causes in other spinners return early.
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' MyBase.Dispose sits in Finally, so the base form is disposed even if disposing the
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。

    Sub sendInfoPixcel_5x5()
        ' Builds a fixed 5x5 table. The first line holds the X of elements 0 to 4, the second line
        ' holds R, G and B five times, and then come five data rows. Row i reads RGB from elements
        ' 5*i to 5*i+4; for i=2 that is elements 10 to 14. The row label uses element i+5*i, which
        ' is element 12 for i=2. Values use default ToString, with no format selection.
        Dim i As Short
        Dim s As String
        ' Channel 1 wins when both radios are checked; the channel 2 branch runs only when channel
        ' 1 is not checked.
        If rbxInfoPx_Ch1.Checked = True Then
            s = vbTab & vbTab & InfoPixcel_Ch1(0).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch1(1).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch1(2).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch1(3).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch1(4).POS.X & vbNewLine
            s = s & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbNewLine
            For i = 0 To (5 - 1)
                s = s & InfoPixcel_Ch1(i + (5 * i)).POS.Y & vbTab & InfoPixcel_Ch1(0 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch1(0 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch1(0 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch1(1 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch1(1 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch1(1 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch1(2 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch1(2 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch1(2 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch1(3 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch1(3 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch1(3 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch1(4 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch1(4 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch1(4 + 5 * i).RGB.B & vbNewLine
            Next

        ElseIf rbxInfoPx_Ch2.Checked = True Then
            s = vbTab & vbTab & InfoPixcel_Ch2(0).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch2(1).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch2(2).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch2(3).POS.X & vbTab & vbTab & vbTab & InfoPixcel_Ch2(4).POS.X & vbNewLine
            s = s & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbTab & "R" & vbTab & "G" & vbTab & "B" & vbNewLine
            For i = 0 To (5 - 1)
                s = s & InfoPixcel_Ch2(i + (5 * i)).POS.Y & vbTab & InfoPixcel_Ch2(0 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch2(0 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch2(0 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch2(1 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch2(1 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch2(1 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch2(2 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch2(2 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch2(2 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch2(3 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch2(3 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch2(3 + 5 * i).RGB.B & vbTab
                s = s & InfoPixcel_Ch2(4 + (5 * i)).RGB.R & vbTab & InfoPixcel_Ch2(4 + 5 * i).RGB.G & vbTab & InfoPixcel_Ch2(4 + 5 * i).RGB.B & vbNewLine
            Next

        End If

        Clipboard.SetText(s)
    End Sub

    ''' <summary>
    ''' General N x N version of the table. Elements are read row-major through the running index
    ''' ii, so the chosen channel array needs at least matrixSize squared entries. For matrixSize=3,
    ''' the header shows the X of elements 0 to 2 and nine R, G and B labels, and the three rows
    ''' start at ii=0, 3 and 6.
    ''' </summary>
    Sub sendInfoPixcel(matrixSize As Short)

        Dim i As Short
        Dim j As Short
        Dim ii As Short

        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder()
        Dim ss As String = ""

        ' ss is the numeric format for every value: "D" gives decimal and "X" gives hexadecimal,
        ' so 255 is written as 255 or FF. If neither radio is checked, ss stays empty.
        If rbxTypeDecimal.Checked = True Then ss = "D"
        If rbxTypeHex.Checked = True Then ss = "X"

        'ここにデータを連結する
        sb.Append(vbTab)

        If rbxInfoPx_Ch1.Checked = True Then

            ' Each X label is followed by two tabs and preceded by one, so every label takes three
            ' cells and lines up with its R, G and B columns.
            For i = 0 To matrixSize - 1
                'x
                sb.Append(vbTab & InfoPixcel_Ch1(i).POS.X.ToString(ss) & vbTab & vbTab)
            Next
            sb.Append(vbNewLine)


            For i = 0 To matrixSize - 1
                sb.Append(vbTab & "R")
                sb.Append(vbTab & "G")
                sb.Append(vbTab & "B")
            Next
            sb.Append(vbNewLine)


            ' ii is not reset per row; it keeps counting across rows, so row i begins at element
            ' i*matrixSize.
            ii = 0

            For i = 0 To matrixSize - 1
                ' The row label is the Y of the first pixel in that row.
                sb.Append(InfoPixcel_Ch1(ii).POS.Y.ToString(ss))
                sb.Append(vbTab)

                For j = 0 To matrixSize - 1

                    sb.Append(InfoPixcel_Ch1(ii).RGB.R.ToString(ss))
                    sb.Append(vbTab)

                    sb.Append(InfoPixcel_Ch1(ii).RGB.G.ToString(ss))
                    sb.Append(vbTab)

                    sb.Append(InfoPixcel_Ch1(ii).RGB.B.ToString(ss))
                    ' Every value, including the last one in a row, is followed by a tab, so each
                    ' data row ends with a tab before the newline.
                    sb.Append(vbTab)

                    ii += 1
                Next
                sb.Append(vbNewLine)

            Next


        ElseIf rbxInfoPx_Ch2.Checked = True Then

            ' Same layout as the channel 1 branch, but read from InfoPixcel_Ch2.
            For i = 0 To matrixSize - 1
                'x
                sb.Append(vbTab & InfoPixcel_Ch2(i).POS.X.ToString(ss) & vbTab & vbTab)
            Next
            sb.Append(vbNewLine)


            For i = 0 To matrixSize - 1
                sb.Append(vbTab & "R")
                sb.Append(vbTab & "G")
                sb.Append(vbTab & "B")
            Next
            sb.Append(vbNewLine)


            ii = 0

            For i = 0 To matrixSize - 1
                sb.Append(InfoPixcel_Ch2(ii).POS.Y.ToString(ss))
                sb.Append(vbTab)

                For j = 0 To matrixSize - 1

                    sb.Append(InfoPixcel_Ch2(ii).RGB.R.ToString(ss))
                    sb.Append(vbTab)

                    sb.Append(InfoPixcel_Ch2(ii).RGB.G.ToString(ss))
                    sb.Append(vbTab)

                    sb.Append(InfoPixcel_Ch2(ii).RGB.B.ToString(ss))
                    sb.Append(vbTab)

                    ii += 1
                Next
                sb.Append(vbNewLine)

            Next


        End If

        ' The clipboard's previous content is replaced by the whole table at once.
        Clipboard.SetText(sb.ToString())

    End Sub

    Private Sub lblPx44_Click(sender As Object, e As EventArgs) Handles lblPx44.Click

    End Sub

    Private Sub lblPx43_Click(sender As Object, e As EventArgs) Handles lblPx43.Click

    End Sub

    Private Sub lblPx42_Click(sender As Object, e As EventArgs) Handles lblPx42.Click

    End Sub

    Private Sub lblPx41_Click(sender As Object, e As EventArgs) Handles lblPx41.Click

    End Sub

    Private Sub lblPx40_Click(sender As Object, e As EventArgs) Handles lblPx40.Click

    End Sub

    Private Sub lbxSendInfoPixcel_Size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbxSendInfoPixcel_Size.SelectedIndexChanged

    End Sub

    Private Sub tslHelp_Click(sender As Object, e As EventArgs) Handles tslHelp.Click
        MsgBox(infoLicense.softWareName & vbCrLf & "Ver." & infoLicense.Ver & vbCrLf & infoLicense.copyLight, vbOKOnly, "")
    End Sub

    Private Sub btnResetSystem_Click(sender As Object, e As EventArgs) Handles btnResetSystem.Click
        Try
            ' The path is built from the current working directory. Any exception from the delete
            ' is swallowed, so the flag and the message below still follow.
            System.IO.File.Delete(System.IO.Directory.GetCurrentDirectory & "\tcf.cnf")
        Catch ex As Exception
        End Try
        ' Sets flgSystemInit and then tells the user to restart the application.
        flgSystemInit = True
        MsgBox("再起動してください。", vbOKOnly, "")
    End Sub

    ''' <summary>
    ''' The chosen CSV path is kept in infoColor_FilePath and passed to loadData with filePass,
    ''' which starts empty. The result is then written by saveConf_Encry to the same name with a
    ''' .col extension, so colors.csv gives colors.col.
    ''' </summary>
    Private Sub btnCSV2COL_Click(sender As Object, e As EventArgs) Handles btnCSV2COL.Click
        Dim path As String
        OpenFileDialog1.Title = "色データファイルを指定する"
        OpenFileDialog1.AddExtension = True

        'ファイルの種類
        OpenFileDialog1.Filter =
        "CSVファイル(*.csv)|*.csv"

        ' If the dialog is cancelled, nothing is loaded and no label or path changes.
        If OpenFileDialog1.ShowDialog() =
        Windows.Forms.DialogResult.OK Then

            'ファイル名を表示する
            lblPathOriginalData.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            infoColor_FilePath = OpenFileDialog1.FileName

            path = infoColor_FilePath
            Dim filePass As String = ""
            loadData(path, filePass)

            saveConf_Encry(IO.Path.ChangeExtension(path, ".col"), filePass)

        End If

    End Sub

    ''' <summary>
    ''' Busy-waits while pumping messages, so other event handlers can run during the wait. The loop
    ''' always runs at least once. It exits when the elapsed milliseconds, computed as a Double from
    ''' ticks, exceed msec.
    ''' </summary>
    Sub WaitMsec(msec As Integer)
        Dim dt As DateTime = DateTime.Now '現在の時刻を取得
        Dim ts As TimeSpan
        Do
            Application.DoEvents()
            ts = DateTime.Now - dt
        Loop While ts.Ticks / TimeSpan.TicksPerMillisecond <= msec
    End Sub

#Region "NumericUpDown Change Action"
    Private Sub nudR_ValueChanged_1(sender As Object, e As EventArgs) Handles nudR.ValueChanged
        ' If any RGB handler is already running, the change came from code rather than from the
        ' user, so it is ignored to avoid recursion.
        If trigger.nudR = True Or trigger.nudG = True Or trigger.nudB = True Then Exit Sub

        nudBusy.nudR = False

        ' The flag is set before ChangeR, so spinner updates made inside ChangeR hit the guard
        ' above.
        trigger.nudR = True

        ChangeR()

        nudR.Enabled = True

        trigger.nudR = False

        ' Pending messages are processed only after the flag is cleared, so they are handled as
        ' normal user input.
        Application.DoEvents()
    End Sub

    Private Sub nudG_ValueChanged_1(sender As Object, e As EventArgs) Handles nudG.ValueChanged
        If trigger.nudR = True Or trigger.nudG = True Or trigger.nudB = True Then Exit Sub
        ' The G spinner is disabled while ChangeG runs, which blocks user edits to it mid-update.
        nudG.Enabled = False

        trigger.nudG = True

        ChangeG()

        nudG.Enabled = True

        trigger.nudG = False

        Application.DoEvents()
    End Sub

    Private Sub nudB_ValueChanged_1(sender As Object, e As EventArgs) Handles nudB.ValueChanged
        If trigger.nudR = True Or trigger.nudG = True Or trigger.nudB = True Then Exit Sub

        ' Same guard pattern as R and G: the flag is set first, changeB runs, then the spinner is
        ' enabled again and the flag cleared.
        trigger.nudB = True

        nudB.Enabled = False

        changeB()

        nudB.Enabled = True

        trigger.nudB = False

        Application.DoEvents()
    End Sub

    Private Sub nudH_ValueChanged_1(sender As Object, e As EventArgs) Handles nudH.ValueChanged
        ' Changes caused by the color list or by switching channel radios are ignored; those code
        ' paths set the HSV spinners themselves.
        If trigger.lbxInfoColor = True Then Exit Sub
        If trigger.rbtnCh1 = True Or trigger.rbtnCh2 = True Then Exit Sub

        nudH.Enabled = False

        trigger.nudH = True

        If trigger.lbxInfoColor = True Then GoTo FINISH
        If trigger.rbtnCh1 = True Or trigger.rbtnCh2 = True Then GoTo FINISH

        ' While an RGB handler is updating, no conversion is done. The GoTo still reaches
        ' FINISH so that nudH is enabled again and its flag is cleared.
        If trigger.nudR = True Or trigger.nudG = True Or trigger.nudB = True Then GoTo FINISH

        ' The list selection and Munsell text are cleared whenever a spinner edit produces a new
        ' HSV color.
        lbxColor.ClearSelected()
        lblMunsell.Text = ""

        ' For channel 1, the HSV values are stored before conversion and then overwritten with the
        ' same values at the end of this handler.
        If rbtnCh1.Checked = True Then
            infoPicture1.hsv.H = Convert.ToInt16(nudH.Value)
            infoPicture1.hsv.S = Convert.ToInt16(nudS.Value)
            infoPicture1.hsv.V = Convert.ToInt16(nudV.Value)
        End If

        Dim tmpHSV As HsvColor
        Dim tmpRGB As RgbColor

        ' Convert.ToInt16 rounds Decimal values to the nearest even integer and throws
        ' OverflowException outside the Int16 range.
        tmpHSV.H = Convert.ToInt16(nudH.Value)
        tmpHSV.S = Convert.ToInt16(nudS.Value)
        tmpHSV.V = Convert.ToInt16(nudV.Value)

        ' dispHSV2RGB fills tmpRGB. Color.FromArgb throws ArgumentException if any component lies
        ' outside 0 to 255.
        dispHSV2RGB(tmpHSV, tmpRGB)

        ' If neither channel radio is checked, the converted color is discarded.
        If rbtnCh1.Checked = True Then
            infoPicture1.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
            infoPicture1.hsv = tmpHSV
        ElseIf rbtnCh2.Checked = True Then
            infoPicture2.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
            infoPicture2.hsv = tmpHSV
        End If



' Every path that passed the first two guards ends here, so the spinner is enabled again and its
' flag cleared.
FINISH:
        nudH.Enabled = True

        trigger.nudH = False

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same flow as the H handler, without storing channel 1's HSV before conversion.
    ''' </summary>
    Private Sub nudS_ValueChanged_1(sender As Object, e As EventArgs) Handles nudS.ValueChanged

        If trigger.lbxInfoColor = True Then Exit Sub
        If trigger.rbtnCh1 = True Or trigger.rbtnCh2 = True Then Exit Sub
        nudS.Enabled = False

        trigger.nudS = True

        If trigger.lbxInfoColor = True Then GoTo FINISH
        If trigger.rbtnCh1 = True Or trigger.rbtnCh2 = True Then GoTo FINISH

        ' While an RGB handler is updating, no conversion is done; the jump still re-enables nudS
        ' and clears its flag.
        If trigger.nudR = True Or trigger.nudG = True Or trigger.nudB = True Then GoTo FINISH

        lbxColor.ClearSelected()
        lblMunsell.Text = ""

        Dim tmpHSV As HsvColor
        Dim tmpRGB As RgbColor

        tmpHSV.H = Convert.ToInt16(nudH.Value)
        tmpHSV.S = Convert.ToInt16(nudS.Value)
        tmpHSV.V = Convert.ToInt16(nudV.Value)

        ' All three spinners are read, so a change to S is converted together with the current H
        ' and V.
        dispHSV2RGB(tmpHSV, tmpRGB)

        If rbtnCh1.Checked = True Then
            infoPicture1.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
            infoPicture1.hsv = tmpHSV
        ElseIf rbtnCh2.Checked = True Then
            infoPicture2.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
            infoPicture2.hsv = tmpHSV
        End If

FINISH:
        nudS.Enabled = True

        trigger.nudS = False

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Same flow as the S handler, guarded by trigger.nudV.
    ''' </summary>
    Private Sub nudV_ValueChanged_1(sender As Object, e As EventArgs) Handles nudV.ValueChanged
        If trigger.lbxInfoColor = True Then Exit Sub
        If trigger.rbtnCh1 = True Or trigger.rbtnCh2 = True Then Exit Sub
        nudV.Enabled = False

        trigger.nudV = True

        If trigger.lbxInfoColor = True Then GoTo FINISH
        If trigger.rbtnCh1 = True Or trigger.rbtnCh2 = True Then GoTo FINISH

        If trigger.nudR = True Or trigger.nudG = True Or trigger.nudB = True Then GoTo FINISH

        lbxColor.ClearSelected()
        lblMunsell.Text = ""

        Dim tmpHSV As HsvColor
        Dim tmpRGB As RgbColor

        tmpHSV.H = Convert.ToInt16(nudH.Value)
        tmpHSV.S = Convert.ToInt16(nudS.Value)
        tmpHSV.V = Convert.ToInt16(nudV.Value)

        dispHSV2RGB(tmpHSV, tmpRGB)

        If rbtnCh1.Checked = True Then
            infoPicture1.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
            infoPicture1.hsv = tmpHSV
        ElseIf rbtnCh2.Checked = True Then
            infoPicture2.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
            infoPicture2.hsv = tmpHSV
        End If
' Cleanup point shared by the early jumps and the normal path.
FINISH:
        nudV.Enabled = True

        trigger.nudV = False

        Application.DoEvents()
    End Sub

#End Region
End Class
