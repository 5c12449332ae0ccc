Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs the program through its own default instances (Form1, Form2, Form3), each test in a fresh
''' working folder. xunit.runner.json keeps every test on one thread, which the default instances
''' need.
''' </summary>
Friend Module TestHelpers

    Friend ReadOnly Property Forms As DaToolPls.My.MyProject.MyForms
        Get
            Return DaToolPls.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Drops the open forms and returns a new, not yet shown Form1 in a new working folder.</summary>
    Function Fresh() As DaToolPls.Form1
        Forms.Form1 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
        Dim dir As String = Path.Combine(Path.GetTempPath(), "DaToolPls-" & Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Directory.SetCurrentDirectory(dir)
        Return Forms.Form1
    End Function

    ''' <summary>Starts the main window as the program does: Form1 shown, Form1_Load run.</summary>
    Function Start() As DaToolPls.Form1
        Dim f As DaToolPls.Form1 = Fresh()
        f.Show()
        Settle()
        Return f
    End Function

    Sub Settle()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>A user's click on a control that has no PerformClick, such as a Label.</summary>
    Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A left-button drag on a marker window by (dx, dy), from its point (10, 10).</summary>
    Sub Drag(frm As Form, dx As Integer, dy As Integer)
        Dim raise = Sub(name As String, x As Integer, y As Integer)
                        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                    End Sub
        raise("OnMouseDown", 10, 10)
        raise("OnMouseMove", 10 + dx, 10 + dy)
    End Sub

    ''' <summary>Runs act, closes the message box it shows and returns the box's text.</summary>
    Function Answer(act As Action) As String
        Dim text As String = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   If frm.GetType().Name = "MessageBoxForm" Then
                                       t.Stop()
                                       text = CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))
                                       frm.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        act()
        t.Dispose()
        Return text
    End Function

    ''' <summary>The screen's pixel at p, read through the program's own capture (GetImg).</summary>
    Function ScreenPixel(f As DaToolPls.Form1, p As Point) As Color
        Settle()
        Assert.True(f.GetImg())
        Dim c As Color = CType(f.pbxImg.Image, Bitmap).GetPixel(p.X, p.Y)
        Return Color.FromArgb(c.R, c.G, c.B)
    End Function

End Module
