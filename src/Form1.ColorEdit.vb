' Handles the colour editor of the main form, which holds two colour channels: infoPicture1 and
' infoPicture2. Picking a palette entry, or editing the RGB or HSV spinners, updates the colour of
' whichever channel's radio button is checked and then redraws that channel through dispCh1 or
' dispCh2. Because each handler writes to other spinners, the shared trigger flags mark which
' control is mid-update, and the other handlers check them to skip steps that would overwrite that
' change. Other handlers register, delete, load and save palette entries, and switch panels by
' moving group boxes between fixed positions.
Partial Public Class Form1
    Inherits Form

    'カラーパレット初期設定
    Private Sub lbxColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbxColor.SelectedIndexChanged
        Dim tmpIndex As Int16
        ' ClearSelected in the other handlers also raises this event with nothing selected, so
        ' that case has to return here.
        If lbxColor.SelectedItems.Count = 0 Then Exit Sub
        ' While this flag is set, the RGB spinner writes below still redraw through ChangeR,
        ' ChangeG and changeB. Those methods skip their recolour step, so the list selection is
        ' not cleared again.
        trigger.lbxInfoColor = True
        tmpIndex = -1
        ' The list shows the original entries first and then the custom ones. A list position
        ' below infoColor_Org_Index is therefore an original entry.
        If lbxColor.SelectedIndex < infoColor_Org_Index Then
            tbxColorCustomName.Text = infoColor(lbxColor.SelectedIndex).Name
            If rbtnCh1.Checked Then
                ' Only the checked channel takes the colour. dispRGB2Hsv is given the channel's
                ' hsv field so it can be brought in line.
                infoPicture1.col = Color.FromArgb(infoColor(lbxColor.SelectedIndex).RGB.R, infoColor(lbxColor.SelectedIndex).RGB.G, infoColor(lbxColor.SelectedIndex).RGB.B)
                dispRGB2Hsv(infoPicture1.col, infoPicture1.hsv)
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(infoColor(lbxColor.SelectedIndex).RGB.R, infoColor(lbxColor.SelectedIndex).RGB.G, infoColor(lbxColor.SelectedIndex).RGB.B)
                dispRGB2Hsv(infoPicture2.col, infoPicture2.hsv)
            End If
            ' Writing an unchanged value raises no ValueChanged. So only the channels that differ
            ' trigger a redraw.
            nudR.Value = infoColor(lbxColor.SelectedIndex).RGB.R
            nudG.Value = infoColor(lbxColor.SelectedIndex).RGB.G
            nudB.Value = infoColor(lbxColor.SelectedIndex).RGB.B
            ' An empty HueName marks an entry with no Munsell data, and the label is then blanked.
            If infoColor(lbxColor.SelectedIndex).Munsell.HueName = "" Then
                lblMunsell.Text = ""
            Else
                ' "N" is the neutral case and shows only the name and value, for example "N" and 5
                ' give "N5". Other hues join number, name, value and chroma with no separators.
                If infoColor(lbxColor.SelectedIndex).Munsell.HueName = "N" Then
                    lblMunsell.Text = infoColor(lbxColor.SelectedIndex).Munsell.HueName &
                                                    infoColor(lbxColor.SelectedIndex).Munsell.Value
                Else
                    lblMunsell.Text = infoColor(lbxColor.SelectedIndex).Munsell.HueNo &
                                                    infoColor(lbxColor.SelectedIndex).Munsell.HueName &
                                                    infoColor(lbxColor.SelectedIndex).Munsell.Value &
                                                    infoColor(lbxColor.SelectedIndex).Munsell.Chroma
                End If
            End If
        Else

            ' This maps a list position to a custom slot. For example, with 10 original entries,
            ' list position 12 gives custom slot 2.
            tmpIndex = lbxColor.SelectedIndex - infoColor_Org_Index
            tbxColorCustomName.Text = infoColor_Custom(tmpIndex).Name

            If rbtnCh1.Checked Then
                infoPicture1.col = Color.FromArgb(infoColor_Custom(tmpIndex).RGB.R, infoColor_Custom(tmpIndex).RGB.G, infoColor_Custom(tmpIndex).RGB.B)
                dispRGB2Hsv(infoPicture1.col, infoPicture1.hsv)
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(infoColor_Custom(tmpIndex).RGB.R, infoColor_Custom(tmpIndex).RGB.G, infoColor_Custom(tmpIndex).RGB.B)
                dispRGB2Hsv(infoPicture2.col, infoPicture2.hsv)
            End If
            nudR.Value = infoColor_Custom(tmpIndex).RGB.R
            nudG.Value = infoColor_Custom(tmpIndex).RGB.G
            nudB.Value = infoColor_Custom(tmpIndex).RGB.B
            ' Custom entries carry no Munsell notation.
            lblMunsell.Text = ""
        End If
        trigger.lbxInfoColor = False
    End Sub


    '-------------------------------------------------------------------------------------------
    '    RGB入力操作
    '        
    '-------------------------------------------------------------------------------------------
    Private Sub nudR_ValueChanged(sender As Object, e As EventArgs) Handles nudR.ValueChanged
        ' The handler runs only when no RGB spinner is already mid-update. This stops the chain
        ' started by one spinner write from starting another.
        If Not trigger.nudR AndAlso
           Not trigger.nudG AndAlso
           Not trigger.nudB Then

            nudBusy.nudR = False
            trigger.nudR = True
            ChangeR()
            nudR.Enabled = True
            trigger.nudR = False
            ' DoEvents lets pending messages, such as repaints, run before the handler returns.
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Applies an RGB spinner edit to the checked channel and redraws it. ChangeG and changeB do
    ''' the same steps.
    ''' </summary>
    Public Sub ChangeR()
        Dim tmpHSV As HsvColor
        ' The recolour step is skipped when a list pick, a channel switch or an HSV spinner is the
        ' source of the change. Those paths already set the channel colour themselves.
        If Not trigger.lbxInfoColor AndAlso
            Not trigger.rbtnCh1 AndAlso
            Not trigger.rbtnCh2 AndAlso
            Not trigger.nudH AndAlso
            Not trigger.nudS AndAlso
            Not trigger.nudV Then
            ' A hand-typed colour no longer matches a palette entry, so the selection and the
            ' Munsell text are cleared.
            lbxColor.ClearSelected()
            lblMunsell.Text = ""
            If rbtnCh1.Checked Then
                ' The colour is built from all three spinners, not just this one, so the R, G and
                ' B handlers all give the same result.
                infoPicture1.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))
                ' tmpHSV is local, so anything dispRGB2Hsv writes into it is discarded here.
                Call dispRGB2Hsv(infoPicture1.col, tmpHSV)
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))
                Call dispRGB2Hsv(infoPicture2.col, tmpHSV)
            End If
        End If

        ' In custom-colour mode, the RGB label follows the channel's stored colour, whichever path
        ' changed it.
        If exeMode.CustomColor Then
            If rbtnCh1.Checked Then
                lblCustomRGB.Text = "R:" & infoPicture1.col.R & "  G:" & infoPicture1.col.G & "  B:" & infoPicture1.col.B
            ElseIf rbtnCh2.Checked Then
                lblCustomRGB.Text = "R:" & infoPicture2.col.R & "  G:" & infoPicture2.col.G & "  B:" & infoPicture2.col.B
            End If
        End If
        ' The redraw sits outside the guard, so it runs even when the recolour step was skipped.
        If rbtnCh1.Checked Then
            Call dispCh1()
        ElseIf rbtnCh2.Checked Then
            Call dispCh2()
        End If
    End Sub
    ''' <summary>
    ''' This handler follows the same guard and DoEvents pattern as nudR_ValueChanged, but for the G
    ''' spinner.
    ''' </summary>
    Private Sub nudG_ValueChanged(sender As Object, e As EventArgs) Handles nudG.ValueChanged
        If Not trigger.nudR AndAlso
           Not trigger.nudG AndAlso
           Not trigger.nudB Then

            nudR.Enabled = False
            trigger.nudG = True
            ChangeG()
            nudR.Enabled = True
            trigger.nudG = False
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' This has the same steps as ChangeR.
    ''' </summary>
    Public Sub ChangeG()
        Dim tmpHSV As HsvColor
        If Not trigger.lbxInfoColor AndAlso
            Not trigger.rbtnCh1 AndAlso
            Not trigger.rbtnCh2 AndAlso
            Not trigger.nudH AndAlso
            Not trigger.nudS AndAlso
            Not trigger.nudV Then
            lbxColor.ClearSelected()
            lblMunsell.Text = ""
            If rbtnCh1.Checked Then
                infoPicture1.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))
                Call dispRGB2Hsv(infoPicture1.col, tmpHSV)
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))
                Call dispRGB2Hsv(infoPicture2.col, tmpHSV)
            End If
        End If
        If exeMode.CustomColor Then
            If rbtnCh1.Checked Then
                lblCustomRGB.Text = "R:" & infoPicture1.col.R & "  G:" & infoPicture1.col.G & "  B:" & infoPicture1.col.B
            ElseIf rbtnCh2.Checked Then
                lblCustomRGB.Text = "R:" & infoPicture2.col.R & "  G:" & infoPicture2.col.G & "  B:" & infoPicture2.col.B
            End If
        End If
        If rbtnCh1.Checked Then
            Call dispCh1()
        ElseIf rbtnCh2.Checked Then
            Call dispCh2()
        End If
    End Sub
    ''' <summary>
    ''' This handler follows the same guard pattern as the one for R, but for the B spinner.
    ''' </summary>
    Private Sub nudB_ValueChanged(sender As Object, e As EventArgs) Handles nudB.ValueChanged
        If Not trigger.nudR AndAlso
           Not trigger.nudG AndAlso
           Not trigger.nudB Then

            trigger.nudB = True
            nudB.Enabled = False
            changeB()
            nudB.Enabled = True
            trigger.nudB = False
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' This has the same steps as ChangeR.
    ''' </summary>
    Public Sub changeB()
        Dim tmpHSV As HsvColor
        If Not trigger.lbxInfoColor AndAlso
            Not trigger.rbtnCh1 AndAlso
            Not trigger.rbtnCh2 AndAlso
            Not trigger.nudH AndAlso
            Not trigger.nudS AndAlso
            Not trigger.nudV Then
            lbxColor.ClearSelected()
            lblMunsell.Text = ""
            If rbtnCh1.Checked Then
                infoPicture1.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))
                Call dispRGB2Hsv(infoPicture1.col, tmpHSV)
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))
                Call dispRGB2Hsv(infoPicture2.col, tmpHSV)
            End If
        End If
        If exeMode.CustomColor Then
            If rbtnCh1.Checked Then
                lblCustomRGB.Text = "R:" & infoPicture1.col.R & "  G:" & infoPicture1.col.G & "  B:" & infoPicture1.col.B
            ElseIf rbtnCh2.Checked Then
                lblCustomRGB.Text = "R:" & infoPicture2.col.R & "  G:" & infoPicture2.col.G & "  B:" & infoPicture2.col.B
            End If
        End If
        If rbtnCh1.Checked Then
            Call dispCh1()
        ElseIf rbtnCh2.Checked Then
            Call dispCh2()
        End If
    End Sub

    '------------------------------------------------
    '    区別　表示制御
    '------------------------------------------------
    Private Sub cbxDiscrimination_CheckedChanged(sender As Object, e As EventArgs) Handles cbxDiscrimination.CheckedChanged
        Call dispLblDiscrimination()
    End Sub
    Public Sub dispLblDiscrimination()
        ' The label on both output forms takes its form's own background colour.
        If cbxDiscrimination.Checked Then
            Form2.lblDiscrimination.Visible = True
            Form3.lblDiscrimination.Visible = True
            Form2.lblDiscrimination.BackColor = Form2.BackColor
            Form3.lblDiscrimination.BackColor = Form3.BackColor
        Else
            Form2.lblDiscrimination.Visible = False
            Form3.lblDiscrimination.Visible = False
        End If
    End Sub


    '-------------------------------------------------------------------------------------------
    '    HSV操作
    '        
    '-------------------------------------------------------------------------------------------
    Private Sub nudH_ValueChanged(sender As Object, e As EventArgs) Handles nudH.ValueChanged
        Dim tmpRGB As RgbColor
        ' A list pick or a channel switch is writing these spinners, so the stored colour must not
        ' be recomputed from half-written HSV values.
        If trigger.lbxInfoColor Then Exit Sub
        If trigger.rbtnCh1 OrElse trigger.rbtnCh2 Then Exit Sub
        nudH.Enabled = False
        ' Setting nudH makes dispHSV2RGB convert the colour and write the RGB spinners. It also
        ' makes ChangeR, ChangeG and changeB skip their recolour step.
        trigger.nudH = True
        ' Conversion is skipped while an RGB spinner is mid-update, so an RGB edit is not
        ' overwritten by a round trip through HSV.
        If Not trigger.lbxInfoColor AndAlso
            Not (trigger.rbtnCh1 Or trigger.rbtnCh2) AndAlso
            Not (trigger.nudR Or trigger.nudG Or trigger.nudB) Then

            lbxColor.ClearSelected()
            lblMunsell.Text = ""

            If rbtnCh1.Checked Then
                infoPicture1.hsv.H = Convert.ToInt16(nudH.Value)
                infoPicture1.hsv.S = Convert.ToInt16(nudS.Value)
                infoPicture1.hsv.V = Convert.ToInt16(nudV.Value)
            End If
            ' All three HSV spinners are read together, so any one of the H, S and V handlers
            ' produces the same colour.
            Dim tmpHSV As HsvColor
            tmpHSV.H = Convert.ToInt16(nudH.Value)
            tmpHSV.S = Convert.ToInt16(nudS.Value)
            tmpHSV.V = Convert.ToInt16(nudV.Value)
            ' dispHSV2RGB fills tmpRGB here because trigger.nudH is set.
            Call dispHSV2RGB(tmpHSV, tmpRGB)

            ' The channel is set again after the conversion, and its stored HSV is updated from
            ' the spinners.
            If rbtnCh1.Checked Then
                infoPicture1.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
                infoPicture1.hsv = tmpHSV
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
                infoPicture2.hsv = tmpHSV
            End If
        End If
        ' The flag is cleared only after the RGB spinner writes have run their handlers.
        nudH.Enabled = True
        trigger.nudH = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' This does the same as nudH_ValueChanged, with the S spinner as the source.
    ''' </summary>
    Private Sub nudS_ValueChanged(sender As Object, e As EventArgs) Handles nudS.ValueChanged
        Dim tmpRGB As RgbColor


        If trigger.lbxInfoColor Then Exit Sub
        If trigger.rbtnCh1 OrElse trigger.rbtnCh2 Then Exit Sub

        ' The same steps as in the H handler follow, with trigger.nudS marking the source.
        nudS.Enabled = False
        trigger.nudS = True
        If Not trigger.lbxInfoColor AndAlso
            Not (trigger.rbtnCh1 Or trigger.rbtnCh2) AndAlso
            Not (trigger.nudR Or trigger.nudG Or trigger.nudB) Then

            lbxColor.ClearSelected()
            lblMunsell.Text = ""

            Dim tmpHsv As HsvColor
            tmpHsv.H = Convert.ToInt16(nudH.Value)
            tmpHsv.S = Convert.ToInt16(nudS.Value)
            tmpHsv.V = Convert.ToInt16(nudV.Value)
            Call dispHSV2RGB(tmpHsv, tmpRGB)
            If rbtnCh1.Checked Then
                infoPicture1.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
                infoPicture1.hsv = tmpHsv
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
                infoPicture2.hsv = tmpHsv
            End If
        End If

        nudS.Enabled = True
        trigger.nudS = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' This does the same as nudH_ValueChanged, with the V spinner as the source.
    ''' </summary>
    Private Sub nudV_ValueChanged(sender As Object, e As EventArgs) Handles nudV.ValueChanged
        Dim tmpRGB As RgbColor
        If trigger.lbxInfoColor Then Exit Sub
        If trigger.rbtnCh1 OrElse trigger.rbtnCh2 Then Exit Sub

        nudV.Enabled = False
        trigger.nudV = True
        If Not trigger.lbxInfoColor AndAlso
            Not (trigger.rbtnCh1 Or trigger.rbtnCh2) AndAlso
            Not (trigger.nudR Or trigger.nudG Or trigger.nudB) Then

            lbxColor.ClearSelected()
            lblMunsell.Text = ""

            Dim tmpHsv As HsvColor
            tmpHsv.H = Convert.ToInt16(nudH.Value)
            tmpHsv.S = Convert.ToInt16(nudS.Value)
            tmpHsv.V = Convert.ToInt16(nudV.Value)
            Call dispHSV2RGB(tmpHsv, tmpRGB)
            If rbtnCh1.Checked Then
                infoPicture1.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
                infoPicture1.hsv = tmpHsv
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(tmpRGB.R, tmpRGB.G, tmpRGB.B)
                infoPicture2.hsv = tmpHsv
            End If
        End If
        nudV.Enabled = True
        trigger.nudV = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Converts, stores the colour in the chosen channel and writes the RGB spinners only during an
    ''' HSV edit, so the redraw that the spinners cause shows the new colour. At any other time the
    ''' spinners are left alone and rgb is returned as passed in.
    ''' </summary>
    Public Sub dispHSV2RGB(ByVal hsv As HsvColor, ByRef rgb As RgbColor)
        If trigger.nudH OrElse
            trigger.nudS OrElse
            trigger.nudV Then
            Call convHSV2RGB(hsv, rgb)
            If rbtnCh1.Checked Then
                infoPicture1.col = Color.FromArgb(rgb.R, rgb.G, rgb.B)
            ElseIf rbtnCh2.Checked Then
                infoPicture2.col = Color.FromArgb(rgb.R, rgb.G, rgb.B)
            End If
            ' Each spinner write raises that spinner's handler, which redraws the channel through
            ' ChangeR, ChangeG or changeB. Their recolour step is skipped because an HSV trigger
            ' is set.
            nudR.Value = rgb.R
            nudG.Value = rgb.G
            nudB.Value = rgb.B
        End If
    End Sub

    Private Sub tslCustomColor_Click(sender As Object, e As EventArgs) Handles tslCustomColor.Click
        ' This flag makes ChangeR, ChangeG and changeB update lblCustomRGB on every later RGB
        ' change.
        exeMode.CustomColor = True
        ' Panels are shown and hidden only by position. This panel takes (233,28) and the others
        ' are parked at (800,28).
        gbxGetPixcelInfo.Location = New Point(800, 28)
        gbxCustomColor.Location = New Point(233, 28)
        gbxSetting.Location = New Point(800, 28)
        gbxInfoPosition.Location = New Point(800, 28)
        gbxSaveImg.Location = New Point(800, 28)

        lblMes_Custom.Text = ""
        ' The preview starts from the current spinner values.
        lblCustomDisp.BackColor = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))
        lblCustomRGB.Text = "R:" & nudR.Value & "  G:" & nudG.Value & "  B:" & nudB.Value
    End Sub

    Private Sub btnEnd_ColorCustom_Click(sender As Object, e As EventArgs) Handles btnEnd_ColorCustom.Click
        ' This re-enables the colour-data box. exeMode.CustomColor stays set.
        gbxColorData.Enabled = True
        gbxCustomColor.Location = New Point(600, 28)
    End Sub

    Private Sub rbtnCh1_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnCh1.CheckedChanged
        ' CheckedChanged also fires when the button is unchecked, and that case does nothing here.
        If rbtnCh1.Checked Then

            lbxColor.ClearSelected()
            lblMunsell.Text = ""

            ' While set, this flag makes the HSV handlers return at once and makes the RGB
            ' handlers skip their recolour step. So the spinner writes below only redraw.
            trigger.rbtnCh1 = True


            btnDispCh1.Enabled = True


            lbxColor.ClearSelected()
            gbxColorData.BackColor = SystemColors.ControlLight
            gbxDispCh1.BackColor = SystemColors.ControlLight
            gbxDispCh2.BackColor = SystemColors.Control

            ' The spinners still hold the channel being left, so they are saved into channel 2
            ' first. Loading channel 1 before this would lose channel 2's last edit.
            infoPicture2.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))

            infoPicture2.hsv.H = Convert.ToInt16(nudH.Value)
            infoPicture2.hsv.S = Convert.ToInt16(nudS.Value)
            infoPicture2.hsv.V = Convert.ToInt16(nudV.Value)

            ' The stored RGB and HSV values are restored as they are, with no conversion, so both
            ' sets come back exactly as saved.
            nudR.Value = infoPicture1.col.R
            nudG.Value = infoPicture1.col.G
            nudB.Value = infoPicture1.col.B
            nudH.Value = infoPicture1.hsv.H
            nudS.Value = infoPicture1.hsv.S
            nudV.Value = infoPicture1.hsv.V

            trigger.rbtnCh1 = False
        End If
    End Sub

    ''' <summary>
    ''' This mirrors rbtnCh1_CheckedChanged: it saves the spinners into channel 1, then loads
    ''' channel 2.
    ''' </summary>
    Private Sub rbtnCh2_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnCh2.CheckedChanged
        If rbtnCh2.Checked Then

            lbxColor.ClearSelected()
            lblMunsell.Text = ""

            trigger.rbtnCh2 = True

            btnDispCh2.Enabled = True

            lbxColor.ClearSelected()
            gbxColorData.BackColor = SystemColors.ControlLight
            gbxDispCh1.BackColor = SystemColors.Control
            gbxDispCh2.BackColor = SystemColors.ControlLight

            infoPicture1.col = Color.FromArgb(Convert.ToInt32(nudR.Value), Convert.ToInt32(nudG.Value), Convert.ToInt32(nudB.Value))

            infoPicture1.hsv.H = Convert.ToInt16(nudH.Value)
            infoPicture1.hsv.S = Convert.ToInt16(nudS.Value)
            infoPicture1.hsv.V = Convert.ToInt16(nudV.Value)

            nudR.Value = infoPicture2.col.R
            nudG.Value = infoPicture2.col.G
            nudB.Value = infoPicture2.col.B
            nudH.Value = infoPicture2.hsv.H
            nudS.Value = infoPicture2.hsv.S
            nudV.Value = infoPicture2.hsv.V

            trigger.rbtnCh2 = False
        End If
    End Sub
    Private Sub btnEntryCustomColor_Click(sender As Object, e As EventArgs) Handles btnEntryCustomColor.Click
        ' An empty name is rejected first. This also means the blank names left by
        ' btnDelLoadData_Click can never count as duplicates.
        If "" = tbxColorCustomName.Text Then
            lblMes_Custom.Text = "登録色名が必要です。"
            Exit Sub
        End If

        Dim Index As Int16

        ' Names must be unique across every original slot and every registered custom entry,
        ' because deletion and list removal find entries by name.
        For Index = 0 To infoColor.Length - 1
            If infoColor(Index).Name = tbxColorCustomName.Text Then
                lblMes_Custom.Text = "登録色名が重複しています。"
                Exit Sub
            End If
        Next
        For Index = 0 To infoColor_Custom_Index - 1
            If infoColor_Custom(Index).Name = tbxColorCustomName.Text Then
                lblMes_Custom.Text = "登録色名が重複しています。"
                Exit Sub
            End If
        Next

        ' The custom count is capped by the length of the original array. For example, with a
        ' length of 100, slots 0 to 99 are accepted and the 101st registration is refused.
        If infoColor.Length - 1 < infoColor_Custom_Index Then
            lblMes_Custom.Text = "登録数を超えています。"
            Exit Sub
        End If

        infoColor_Custom(infoColor_Custom_Index).Org = False
        infoColor_Custom(infoColor_Custom_Index).Name = tbxColorCustomName.Text
        ' Convert.ToByte throws if a spinner holds a value outside 0 to 255.
        infoColor_Custom(infoColor_Custom_Index).RGB.R = Convert.ToByte(nudR.Value)
        infoColor_Custom(infoColor_Custom_Index).RGB.G = Convert.ToByte(nudG.Value)
        infoColor_Custom(infoColor_Custom_Index).RGB.B = Convert.ToByte(nudB.Value)

        ' Adding the name at the end keeps its list position equal to infoColor_Org_Index plus its
        ' slot, which the selection handler relies on.
        lbxColor.Items.Add(infoColor_Custom(infoColor_Custom_Index).Name)

        ' The first custom entry adds "カスタム" to the title: it replaces "---" or an empty title,
        ' and is appended to any other title.
        If infoColor_Custom_Index = 0 Then
            If lblColorTitle.Text = "---" Or lblColorTitle.Text = "" Then
                lblColorTitle.Text = "カスタム"
            Else
                lblColorTitle.Text += "+カスタム"
            End If
        End If
        ' The count is raised before saving, so the serialised data includes the new entry.
        infoColor_Custom_Index += 1

        Dim fileinfo As String = ""

        ' The file always goes to Custom.col in the current working directory, not to the path the
        ' custom data was loaded from.
        Dim fileName As String = System.IO.Directory.GetCurrentDirectory & "\Custom.col"
        Call saveColorData_MakeData(fileinfo)

        ' saveColorData_MakeData builds the text, and saveConf_Encry writes it to the file.
        Call saveConf_Encry(fileName, fileinfo)
        lblMes_Custom.Text = "登録完了しました。"
    End Sub

    Private Sub btnDelCustomColor_Click(sender As Object, e As EventArgs) Handles btnDelCustomColor.Click
        Dim Index As Int16
        Dim flg As Boolean = False

        For Index = 0 To infoColor_Custom_Index - 1
            ' A match needs the name and all three RGB values to equal the current inputs.
            If infoColor_Custom(Index).Name = tbxColorCustomName.Text And
                infoColor_Custom(Index).RGB.R = nudR.Value And
                infoColor_Custom(Index).RGB.G = nudG.Value And
                infoColor_Custom(Index).RGB.B = nudB.Value Then
                flg = True
            End If
            ' Once a match is found, flg stays set. Every later slot then copies the next one,
            ' which closes the gap. For example, deleting B from A, B, C moves C into slot 1. Only
            ' Name and RGB move.
            If flg Then
                infoColor_Custom(Index).Name = infoColor_Custom(Index + 1).Name
                infoColor_Custom(Index).RGB.R = infoColor_Custom(Index + 1).RGB.R
                infoColor_Custom(Index).RGB.G = infoColor_Custom(Index + 1).RGB.G
                infoColor_Custom(Index).RGB.B = infoColor_Custom(Index + 1).RGB.B
            End If
        Next

        If flg Then
            ' Items.Remove removes the first list item equal to the name. Registration keeps names
            ' unique, so this removes the deleted entry.
            lbxColor.Items.Remove(tbxColorCustomName.Text)

            infoColor_Custom_Index -= 1
            lblMes_Custom.Text = "削除完了"
            Exit Sub
        End If

        ' This search only picks the error message. Original entries are never removed here.
        For Index = 0 To infoColor.Length - 1
            If infoColor(Index).Name = tbxColorCustomName.Text And
                infoColor(Index).RGB.R = nudR.Value And
                infoColor(Index).RGB.G = nudG.Value And
                infoColor(Index).RGB.B = nudB.Value Then
                flg = True
                Exit For
            End If
        Next
        If flg Then
            lblMes_Custom.Text = "削除失敗：オリジナルデータは削除できません。"
            Exit Sub
        End If
        lblMes_Custom.Text = "削除失敗：データがありません"

    End Sub

    Private Sub btnDelLoadData_Click(sender As Object, e As EventArgs) Handles btnDelLoadData.Click
        Dim Index As Int16
        ' An empty title lets the original palette be loaded again, see btnLoadOriginalData_Click.
        lblColorTitle.Text = ""
        ' Resetting both counts makes every loop that is bounded by them ignore the old entries.
        ' The custom slots themselves are left as they are.
        lbxColor.Items.Clear()
        infoColor_Org_Index = 0
        infoColor_Custom_Index = 0

        ' Blanking the names stops the old originals from matching in duplicate checks or
        ' deletion. Blanking HueName makes their Munsell label empty.
        For Index = 0 To infoColor.Length - 1
            infoColor(Index).Name = ""
            infoColor(Index).Munsell.HueName = ""
        Next
    End Sub

    Private Sub btnLoadOriginalData_Click(sender As Object, e As EventArgs) Handles btnLoadOriginalData.Click
        Try
            ' A non-empty title means a palette is already loaded.
            If lblColorTitle.Text <> "" Then
                MsgBox("既にデータは、読みだしています。" & vbCrLf &
                          "消去後に読み出す必要があります。", MsgBoxStyle.OkOnly, "警告")
                Exit Sub
            End If

            ' Originals have to come first, because the selection handler assumes the original
            ' entries fill the list positions before infoColor_Org_Index.
            If 0 < infoColor_Custom_Index Then
                MsgBox("既にカスタムデータは、読みだしています。" & vbCrLf &
                          "オリジナルデータは、カスタムデータの前に読み出す必要があります。", MsgBoxStyle.OkOnly, "警告")
                Exit Sub
            End If

            OpenFileDialog1.Title = "色データファイルを指定する"
            OpenFileDialog1.AddExtension = True
            OpenFileDialog1.Filter = "COLファイル(*.col)|*.col"

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim conf_ret As String = ""
                Dim conf_emsg As String = ""
                lblPathOriginalData.Text = IO.Path.GetFileName(OpenFileDialog1.FileName)
                infoColor_FilePath = OpenFileDialog1.FileName

                ' loadConf_Encry reads the file into conf_ret, and loadColorData_expand parses it.
                ' On failure it returns False and fills conf_emsg.
                Call loadConf_Encry(infoColor_FilePath, conf_ret)
                If Not loadColorData_expand(conf_ret, conf_emsg) Then
                    MsgBox(conf_emsg, MsgBoxStyle.OkOnly, "警告")
                    Exit Sub
                Else
                    lblMes_Custom.Text = "読み出し完了"
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLoadCustomData_Click(sender As Object, e As EventArgs) Handles btnLoadCustomData.Click
        Try
            ' Custom data can be loaded only once. Loading again is blocked until btnDelLoadData_Click
            ' resets the count.
            If 0 < infoColor_Custom_Index Then
                MsgBox("既にカスタムデータは、読みだしています。", MsgBoxStyle.OkOnly, "警告")
                Exit Sub
            End If
            OpenFileDialog1.Title = "色データファイルを指定する"
            OpenFileDialog1.AddExtension = True
            OpenFileDialog1.Filter = "COLファイル(*.col)|*.col"

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim conf_ret As String = ""
                Dim conf_emsg As String = ""

                lblPathCustomData.Text = IO.Path.GetFileName(OpenFileDialog1.FileName)
                infoColor_Custom_FilePath = OpenFileDialog1.FileName

                ' This is the same read-and-parse pair as for the original data, using the custom
                ' file path.
                Call loadConf_Encry(infoColor_Custom_FilePath, conf_ret)
                If Not loadColorData_expand(conf_ret, conf_emsg) Then
                    MsgBox(conf_emsg, MsgBoxStyle.OkOnly, "警告")
                    Exit Sub
                Else
                    ' On success, "+カスタム" is appended to the title. An empty title becomes just
                    ' "+カスタム".
                    lblColorTitle.Text += "+カスタム"
                    lblMes_Custom.Text = "読み出し完了"
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This shows the settings panel at (12,28) and parks the other panels at (800,28).
    ''' </summary>
    Private Sub tslSetting_Click(sender As Object, e As EventArgs) Handles tslSetting.Click
        gbxSetting.Location = New Point(12, 28)
        gbxCustomColor.Location = New Point(800, 28)
        gbxInfoPosition.Location = New Point(800, 28)
        gbxGetPixcelInfo.Location = New Point(800, 28)
        gbxSaveImg.Location = New Point(800, 28)
    End Sub

    Private Sub btnEnd_Setting_Click(sender As Object, e As EventArgs) Handles btnEnd_Setting.Click
        gbxSetting.Location = New Point(800, 28)
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This shows the position panel and parks the others, in the same way as tslSetting_Click.
    ''' </summary>
    Private Sub tslInfoPosition_Click(sender As Object, e As EventArgs) Handles tslInfoPosition.Click
        gbxGetPixcelInfo.Location = New Point(800, 28)
        gbxInfoPosition.Location = New Point(12, 28)
        gbxCustomColor.Location = New Point(800, 28)
        gbxSetting.Location = New Point(800, 28)
        gbxSaveImg.Location = New Point(800, 28)
    End Sub

    ''' <summary>
    ''' Closing the position panel brings the colour-data box back to (12,28).
    ''' </summary>
    Private Sub btnEnd_InfoPosition_Click(sender As Object, e As EventArgs) Handles btnEnd_InfoPosition.Click
        gbxInfoPosition.Location = New Point(800, 28)
        gbxColorData.Location = New Point(12, 28)
        gbxCustomColor.Location = New Point(800, 28)
        gbxSetting.Location = New Point(800, 28)
    End Sub

    ''' <summary>
    ''' A size change redraws only while the channel 1 output form is shown. The offset is
    ''' recomputed before the redraw.
    ''' </summary>
    Private Sub nudSizeXCh1_ValueChanged(sender As Object, e As EventArgs) Handles nudSizeXCh1.ValueChanged
        If Form2.Visible Then
            Call offsetLocation1()
            Call dispCh1()
        End If
    End Sub

    Private Sub nudSizeYCh1_ValueChanged(sender As Object, e As EventArgs) Handles nudSizeYCh1.ValueChanged
        If Form2.Visible Then
            Call offsetLocation1()
            Call dispCh1()
        End If
    End Sub

    ''' <summary>
    ''' This is the same as for channel 1, but for channel 2 and its form.
    ''' </summary>
    Private Sub nudSizeXCh2_ValueChanged(sender As Object, e As EventArgs) Handles nudSizeXCh2.ValueChanged
        If Form3.Visible Then
            Call offsetLocation2()
            Call dispCh2()
        End If
    End Sub

End Class
