''' <summary>The rules and error paths that the colour, settings and custom colour jobs rest on.</summary>
Public Class ErrorPathTests

    ''' <summary>
    ''' Each fixture is a title row, an Original flag row and one colour row of a name and three
    ''' values.
    ''' </summary>
    Private Const Original As String = "Title,Base" & vbCrLf & "Original,True" & vbCrLf & "Red,FF,0,0" & vbCrLf
    Private Const Custom As String = "Title,Mine" & vbCrLf & "Original,False" & vbCrLf & "A,1,2,3" & vbCrLf

    <Fact>
    Public Sub WrongPasswordOrMissingFileGivesNoText()
        ' A wrong password makes DecryptString return an empty string rather than throw.
        Assert.Equal("", DaToolPls.Form1.DecryptString(DaToolPls.Form1.EncryptString("cbxLoadAuto,True", "one"), "two"))
        Dim f = Fresh()
        Dim text As String = "unchanged"
        ' A missing file returns False and leaves the ByRef text as it was.
        Assert.False(f.loadConf_Encry("missing.cnf", text))
        Assert.Equal("unchanged", text)
    End Sub

    <Fact>
    Public Sub ColourDataIsRefusedOnceCustomDataIsLoadedOrWhenMalformed()
        Dim f = Start()
        Dim msg As String = ""
        Assert.False(f.loadColorData_expand("Title,Bad" & vbCrLf & "Original,True" & vbCrLf & "Bad,ZZ,0,0" & vbCrLf, msg))
        Assert.Equal("システム　エラー", msg)
        f.btnDelLoadData.PerformClick()

        Assert.True(f.loadColorData_expand(Custom, msg))
        ' Original data must be loaded before custom data. Once custom data is loaded, a further
        ' original or custom load is refused with a different message for each, and the list keeps
        ' only colour A.
        Assert.False(f.loadColorData_expand(Original, msg))
        Assert.Equal("既に、カスタムデータは読み出されています。" & vbCrLf & "オリジナルデータは、カスタムデータの前に読み出す必要があります。", msg)
        Assert.False(f.loadColorData_expand(Custom, msg))
        Assert.Equal("既に、カスタムデータは読み出されています。", msg)
        Assert.Equal({"A"}, f.lbxColor.Items.Cast(Of String)())
        Assert.Equal("既にカスタムデータは、読みだしています。", Answer(Sub() f.btnLoadCustomData.PerformClick()))
    End Sub

    <Fact>
    Public Sub CustomColourNamesMustBeNewAndFitTheTable()
        Dim f = Start()
        Dim msg As String = ""
        Assert.True(f.loadColorData_expand(Original, msg))
        ' Each helper sets the name, clicks the button and returns the message label, so one call
        ' checks one outcome.
        Dim entry = Function(name As String) As String
                        f.tbxColorCustomName.Text = name
                        f.btnEntryCustomColor.PerformClick()
                        Return f.lblMes_Custom.Text
                    End Function
        Dim delete = Function(name As String) As String
                         f.tbxColorCustomName.Text = name
                         f.btnDelCustomColor.PerformClick()
                         Return f.lblMes_Custom.Text
                     End Function
        f.nudR.Value = 1
        ' Empty names, names from the original data and names already registered are all refused.
        Assert.Equal("登録色名が必要です。", entry(""))
        Assert.Equal("登録色名が重複しています。", entry("Red"))
        Assert.Equal("登録完了しました。", entry("Mine"))
        Assert.Equal("登録色名が重複しています。", entry("Mine"))
        ' The custom table holds as many colours as the original data has: one here.
        Assert.Equal("登録数を超えています。", entry("Other"))
        Assert.Equal({"Red", "Mine"}, f.lbxColor.Items.Cast(Of String)())

        ' Deleting an unknown name fails and the original colour cannot be deleted, so the list
        ' stays at two.
        Assert.Equal("削除失敗：データがありません", delete("Nobody"))
        f.lbxColor.SelectedIndex = 0
        Assert.Equal("削除失敗：オリジナルデータは削除できません。", delete("Red"))
        Assert.Equal(2, f.lbxColor.Items.Count)
    End Sub

    <Fact>
    Public Sub HsvConversionKeepsGreysAndBlackOnTheScale()
        Dim f = Fresh()
        Dim hsv As DaToolPls.Form1.HsvColor
        ' Hue runs 0 to 100, not degrees: green at 120 of 360 gives 33, and V 255 gives 100.
        f.convCol2HSV(Color.FromArgb(0, 255, 0), hsv)
        Assert.Equal({33S, 100S, 100S}, {hsv.H, hsv.S, hsv.V})
        ' Grey 128 gives V 50, from 128/255 rounded, and black gives all zeros.
        f.convCol2HSV(Color.FromArgb(128, 128, 128), hsv)
        Assert.Equal({0S, 0S, 50S}, {hsv.H, hsv.S, hsv.V})
        f.convCol2HSV(Color.Black, hsv)
        Assert.Equal({0S, 0S, 0S}, {hsv.H, hsv.S, hsv.V})

        Dim rgb As DaToolPls.Form1.RgbColor
        ' H 50 is half the circle, so full S and V give cyan.
        hsv.H = 50 : hsv.S = 100 : hsv.V = 100
        f.convHSV2RGB(hsv, rgb)
        Assert.Equal({0, 255, 255}, {CInt(rgb.R), CInt(rgb.G), CInt(rgb.B)})
        ' With S 0, all three channels are equal whatever H is.
        hsv.H = 80 : hsv.S = 0 : hsv.V = 50
        f.convHSV2RGB(hsv, rgb)
        Assert.Equal({rgb.R, rgb.R}, {rgb.G, rgb.B})
    End Sub

End Class
