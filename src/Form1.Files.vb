' Saves the form's state to text files and restores it. saveData_MakeConf turns settings into
' key,value lines and loadData_ExpandConf applies them back to the controls.
' saveColorData_MakeData writes color tables in a similar comma format, and loadColorData_expand
' parses them into infoColor or infoColor_Custom and the lbxColor list. saveConf_Encry and
' loadConf_Encry wrap a string in Rijndael encryption under the class's constant password, with
' key and IV from GenerateKeyFromPassword, while saveData and loadData move plain text. All file
' access uses Shift_Jis, so a file must be read with the same encoding it was written in.
Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '色情報配列

    Private Const password As String = "ierg1kj791"

    ''' <summary>
    ''' Reverses EncryptString: the Base64 text is decoded, decrypted with a key and IV derived from
    ''' the same password, and read as UTF-8. Any failure, such as bad Base64, a wrong password or
    ''' bad padding, returns an empty string instead of throwing, so callers cannot tell an empty
    ''' plaintext from a failed decryption.
    ''' </summary>
    Public Shared Function DecryptString(ByVal sourceString As String, ByVal password As String) As String
        Try

            Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

            Dim key As Byte()
            Dim iv As Byte()
            ' Sizes are in bits. With the RijndaelManaged defaults of 256 and 128, this asks for a
            ' 32-byte key and a 16-byte IV.
            Form1.GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)

            rijndael.Key = key
            rijndael.IV = iv

            ' FromBase64String skips whitespace, so the line break that saveConf_Encry's WriteLine
            ' appends does not stop decoding.
            Dim strBytes As Byte() = System.Convert.FromBase64String(sourceString)

            Dim decryptor As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor()
            Dim decBytes As Byte() = decryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
            decryptor.Dispose()

            Return System.Text.Encoding.UTF8.GetString(decBytes)
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Derives the key and IV with Rfc2898DeriveBytes over 1000 iterations and a fixed salt. Both
    ''' come from one generator, so the IV is the bytes that follow the key in the derived stream.
    ''' The same password therefore always gives the same key and IV, which is what lets decryption
    ''' undo encryption. If derivation throws, the error is swallowed and key and iv stay
    ''' unassigned.
    ''' </summary>
    Private Shared Sub GenerateKeyFromPassword(ByVal password As String, ByVal keySize As Integer, ByRef key As Byte(), ByVal blockSize As Integer, ByRef iv As Byte())
        Try
            ' Rfc2898DeriveBytes needs a salt of at least 8 bytes. Because the salt is fixed,
            ' changing it would make previously written files undecryptable.
            Dim saltValue As Byte() = System.Text.Encoding.UTF8.GetBytes("saltは必ず8バイト以上")
            Dim rfc2898 As New System.Security.Cryptography.Rfc2898DeriveBytes(password, saltValue)
            rfc2898.IterationCount = 1000
            key = rfc2898.GetBytes(keySize \ 8)
            iv = rfc2898.GetBytes(blockSize \ 8)

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Writes str, encrypted with the class password, as one Shift_Jis line and replaces any
    ''' existing file. Returns False if encryption or writing throws. The writer is opened outside
    ''' the Try, so an unusable path raises out of this method instead.
    ''' </summary>
    Public Function saveConf_Encry(ByVal path As String, str As String) As Boolean
        Dim sW As New StreamWriter(path, False, Encoding.GetEncoding("Shift_Jis"))

        Try
            sW.WriteLine(EncryptString(str, password))
            sW.Close()

        Catch ex As Exception
            saveConf_Encry = False
            Exit Function
        End Try

        saveConf_Encry = True
    End Function

    ''' <summary>
    ''' Reads the whole file through loadData and decrypts it. True only means the file was read: if
    ''' decryption fails, str becomes an empty string and the result is still True.
    ''' </summary>
    Public Function loadConf_Encry(ByVal path As String, ByRef str As String) As Boolean
        If loadData(path, str) Then
            str = DecryptString(str, password)
            loadConf_Encry = True
        Else
            loadConf_Encry = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Reads the entire file as Shift_Jis into str. Returns False if opening or reading throws, and
    ''' in that case str is left untouched.
    ''' </summary>
    Public Function loadData(ByVal Filepath As String, ByRef str As String) As Boolean
        Try
            Dim sR As New StreamReader(Filepath, Encoding.GetEncoding("Shift_Jis"))
            str = sR.ReadToEnd
            sR.Close()
        Catch ex As Exception
            loadData = False
            Exit Function
        End Try
        loadData = True
    End Function


    ''' <summary>
    ''' Overwrites the file with str plus a trailing line break in Shift_Jis, and returns False on
    ''' any exception.
    ''' </summary>
    Public Function saveData(ByVal Filepath As String, ByVal str As String) As Boolean
        Try
            Dim sW As New StreamWriter(Filepath, False, Encoding.GetEncoding("Shift_Jis"))
            sW.WriteLine(str)
            sW.Close()
        Catch ex As Exception
            saveData = False
            Exit Function
        End Try
        saveData = True
    End Function

    '色情報のカスタムデータのみ保存用文字列作成

    Public Sub saveColorData_MakeData(ByRef str As String)

        ' Writes a Title line, then Original,False so that loadColorData_expand treats the data as
        ' custom, then one Name,R,G,B line for each infoColor_Custom entry below
        ' infoColor_Custom_Index. Hex adds no padding: RGB(255,10,0) becomes FF,A,0, which
        ' Convert.ToInt32 with base 16 reads back as 255,10,0. No Munsell fields are written.
        str = "Title,Custom" & vbCrLf & "Original,False" & vbCrLf

        For i As Int16 = 0 To infoColor_Custom_Index - 1
            str += infoColor_Custom(i).Name & "," & Hex(infoColor_Custom(i).RGB.R) & "," & Hex(infoColor_Custom(i).RGB.G) & "," & Hex(infoColor_Custom(i).RGB.B) & vbCrLf
        Next

    End Sub

    ''' <summary>
    ''' Parses color text into infoColor when an Original line says True or TRUE, and into
    ''' infoColor_Custom otherwise, appending each color name to lbxColor. Entries are Name,R,G,B in
    ''' hex, optionally followed by HueNo,HueName,Value,Chroma. Returns False with ErrorMes set when
    ''' custom data is already loaded or when anything in the parse throws.
    ''' </summary>
    Public Function loadColorData_expand(ByVal str As String, ByRef ErrorMes As String) As Boolean
        Dim strsR() As String
        Dim strs() As String
        Dim i As Int16
        Dim strTitle As String = ""
        Dim Org As Boolean = False
        Dim j As Int16

        ErrorMes = ""

        strsR = Split(str, vbCrLf)
        j = 0
        Try
            ' The first pass only counts entries to size infoColor: a line with four or more
            ' fields and a non-empty third field adds one. A line with two fields or fewer,
            ' including the empty line after a final CrLf, ends the scan. A Title or Original line
            ' without a comma throws and is reported as a system error.
            For i = 0 To strsR.Length - 1
                strs = Split(strsR(i), ",")

                Select Case strs(0)
                    Case "Title"
                        strTitle = strs(1)

                    Case "Original"
                        If "True" = strs(1) Or "TRUE" = strs(1) Then
                            Org = True
                        End If
                    Case Else
                        If strs.Length <= 2 Then
                            i -= 1
                            Exit For
                        End If

                        If 3 < strs.Length Then
                            If "" <> strs(2) Then
                                j += 1
                            End If
                        End If
                End Select
            Next

            ' In both branches a positive infoColor_Custom_Index refuses the load before any state
            ' changes. Original data must therefore be loaded before custom data, and custom data
            ' can be loaded only once.
            If Org And 0 < infoColor_Custom_Index Then
                ErrorMes = "既に、カスタムデータは読み出されています。" & vbCrLf & "オリジナルデータは、カスタムデータの前に読み出す必要があります。"
                loadColorData_expand = False
                Exit Function

            ElseIf Not (Org) And 0 < infoColor_Custom_Index Then
                ErrorMes = "既に、カスタムデータは読み出されています。"
                loadColorData_expand = False
                Exit Function
            End If

            If Org Then
                ' A count of j gives indices 0 to j-1; with j = 0 this produces an empty array.
                ReDim infoColor(j - 1)

                infoColor_Title = strTitle
                lblColorTitle.Text = infoColor_Title
                infoColor_Org_Index = 0
            Else
                infoColor_Custom_Title = strTitle
                infoColor_Custom_Index = 0

                ' When a title is already shown, the custom title is appended after a plus sign,
                ' for example A+B.
                If "" = lblColorTitle.Text Then
                    lblColorTitle.Text = infoColor_Custom_Title

                Else
                    lblColorTitle.Text += "+" & infoColor_Custom_Title

                End If
            End If

            j = 0
            ' The second pass fills the entries. Title and Original lines are skipped, a line with
            ' fewer than four fields ends the loop, and j counts the entries actually stored.
            For i = 0 To strsR.Length - 1
                strs = Split(strsR(i), ",")
                Select Case strs(0)
                    Case "Title"
                    Case "Original"
                    Case Else

                        If Org Then
                            If strs.Length < 4 Then
                                Exit For
                            End If

                            infoColor(j).Org = True
                            infoColor(j).Name = strs(0)
                            ' Hex parsing turns 1F into 31. A non-hex field throws and the whole
                            ' load fails as a system error, after earlier entries have already
                            ' been stored and listed.
                            infoColor(j).RGB.R = Convert.ToInt32(strs(1), 16)
                            infoColor(j).RGB.G = Convert.ToInt32(strs(2), 16)
                            infoColor(j).RGB.B = Convert.ToInt32(strs(3), 16)

                            If 3 < strs.Length Then
                                Try
                                    ' HueName N marks a neutral color: HueNo becomes 0 and Chroma
                                    ' empty, with Value taken from field 6. A missing Munsell
                                    ' field throws inside this inner Try, which swallows it, so
                                    ' the entry keeps its RGB and any Munsell fields set before
                                    ' the missing one.
                                    If "N" = strs(5) Then
                                        infoColor(j).Munsell.HueNo = 0
                                        infoColor(j).Munsell.HueName = strs(5)
                                        infoColor(j).Munsell.Value = strs(6)
                                        infoColor(j).Munsell.Chroma = ""
                                    Else
                                        infoColor(j).Munsell.HueNo = strs(4)
                                        infoColor(j).Munsell.HueName = strs(5)
                                        infoColor(j).Munsell.Value = strs(6)
                                        infoColor(j).Munsell.Chroma = strs(7)
                                    End If

                                Catch ex As Exception
                                End Try

                            End If
                        Else
                            If strs.Length < 4 Then
                                Exit For
                            End If

                            infoColor_Custom(j).Org = False
                            infoColor_Custom(j).Name = strs(0)
                            infoColor_Custom(j).RGB.R = Convert.ToInt32(strs(1), 16)
                            infoColor_Custom(j).RGB.G = Convert.ToInt32(strs(2), 16)
                            infoColor_Custom(j).RGB.B = Convert.ToInt32(strs(3), 16)

                            ' Here Munsell data is read only when a fifth field exists, so a plain
                            ' Name,R,G,B line from saveColorData_MakeData skips this block.
                            If 4 < strs.Length Then
                                Try
                                    If "N" = strs(5) Then
                                        infoColor_Custom(j).Munsell.HueNo = 0
                                        infoColor_Custom(j).Munsell.HueName = strs(5)
                                        infoColor_Custom(j).Munsell.Value = strs(6)
                                        infoColor_Custom(j).Munsell.Chroma = ""

                                    Else
                                        infoColor_Custom(j).Munsell.HueNo = strs(4)
                                        infoColor_Custom(j).Munsell.HueName = strs(5)
                                        infoColor_Custom(j).Munsell.Value = strs(6)
                                        infoColor_Custom(j).Munsell.Chroma = strs(7)
                                    End If
                                Catch ex As Exception

                                End Try

                            End If
                        End If

                        ' Every stored entry, original or custom, is appended to lbxColor in file
                        ' order.
                        lbxColor.Items.Add(strs(0))
                        j += 1
                End Select
            Next

            ' The number of stored entries goes into the index of the table that was filled. A
            ' positive custom index is what blocks later loads in the check above.
            If Org Then
                infoColor_Org_Index = j
            Else
                infoColor_Custom_Index = j
            End If

        Catch ex As Exception
            ErrorMes = "システム　エラー"
            loadColorData_expand = False
            Exit Function
        End Try

        loadColorData_expand = True

    End Function

    ''' <summary>
    ''' Serialises settings as one key,value line per control, each ending in CrLf. Booleans are
    ''' written as True or False, and numbers use the current culture's format. Each key must match
    ''' a Case in loadData_ExpandConf, which is how the values find their controls again.
    ''' </summary>
    Public Sub saveData_MakeConf(ByRef str As String)
        str = ""
        str += "rbtnCh1.Checked," & rbtnCh1.Checked & vbCrLf
        str += "rbtnCh2.Checked," & rbtnCh2.Checked & vbCrLf
        str += "lbxShape1," & lbxShape1.SelectedIndex & vbCrLf
        str += "lbxShape2," & lbxShape2.SelectedIndex & vbCrLf
        str += "NumericUpDown1," & nudTransCh1.Value & vbCrLf
        str += "NumericUpDown2," & nudTransCh2.Value & vbCrLf
        str += "cbxDiscrimination," & cbxDiscrimination.Checked & vbCrLf
        str += "cbxLoadAuto," & cbxLoadAuto.Checked & vbCrLf
        str += "infoColor_Custom_FilePath," & infoColor_Custom_FilePath & vbCrLf
        str += "infoColor_FilePath," & infoColor_FilePath & vbCrLf
        str += "nudSizeXCh1.Value," & nudSizeXCh1.Value & vbCrLf
        str += "nudSizeYCh1.Value," & nudSizeYCh1.Value & vbCrLf
        str += "nudSizeXCh2.Value," & nudSizeXCh2.Value & vbCrLf
        str += "nudSizeYCh2.Value," & nudSizeYCh2.Value & vbCrLf
        str += "rbxInfoPx_Ch1.Checked," & rbxInfoPx_Ch1.Checked & vbCrLf
        str += "rbxInfoPx_Ch2.Checked," & rbxInfoPx_Ch2.Checked & vbCrLf
        str += "rbxInfoPx_X.Checked," & rbxInfoPx_X.Checked & vbCrLf
        str += "rbxInfoPx_Y.Checked," & rbxInfoPx_Y.Checked & vbCrLf
        str += "rbxInfoPx_R.Checked," & rbxInfoPx_R.Checked & vbCrLf
        str += "rbxInfoPx_G.Checked," & rbxInfoPx_G.Checked & vbCrLf
        str += "rbxInfoPx_B.Checked," & rbxInfoPx_B.Checked & vbCrLf
        str += "tbxSaveImgFileName.Text," & tbxSaveImgFileName.Text & vbCrLf
        str += "lbxFileFormat," & lbxFileFormat.SelectedIndex & vbCrLf
        str += "cbxSaveImgCh1.Checked," & cbxSaveImgCh1.Checked & vbCrLf
        str += "cbxSaveImgCh2.Checked," & cbxSaveImgCh2.Checked & vbCrLf
        str += "rbxTypeDecimal.Checked," & rbxTypeDecimal.Checked & vbCrLf
        str += "rbxTypeHex.Checked," & rbxTypeHex.Checked & vbCrLf

    End Sub

    ''' <summary>
    ''' Applies text produced by saveData_MakeConf. Each line is split at commas and only field 1 is
    ''' used, so a path or file name containing a comma is cut at its first comma. Unknown keys and
    ''' the empty last line match no Case and are ignored. A known key without a comma, or a value
    ''' that fails to convert, throws out of this method, since nothing here catches it.
    ''' </summary>
    Public Sub loadData_ExpandConf(ByVal str As String)
        Dim strsR() As String
        Dim strs() As String

        strsR = Split(str, vbCrLf)

        For j As Integer = 0 To strsR.Length - 1
            strs = Split(strsR(j), ",")
            Select Case strs(0)
                Case "rbtnCh1.Checked"
                    ' The text True or False converts implicitly to Boolean; any other text
                    ' throws.
                    rbtnCh1.Checked = strs(1)
                Case "rbtnCh2.Checked"
                    rbtnCh2.Checked = strs(1)
                Case "lbxShape1"
                    ' A saved index of -1 (nothing selected) just clears the selection.
                    lbxShape1.SelectedIndex = CInt(strs(1))
                Case "lbxShape2"
                    lbxShape2.SelectedIndex = CInt(strs(1))
                Case "NumericUpDown1"
                    nudTransCh1.Value = strs(1)
                Case "NumericUpDown2"
                    nudTransCh2.Value = strs(1)
                Case "cbxDiscrimination"
                    cbxDiscrimination.Checked = strs(1)
                Case "cbxLoadAuto"
                    cbxLoadAuto.Checked = CBool(strs(1))
                Case "infoColor_Custom_FilePath"
                    infoColor_Custom_FilePath = strs(1)
                    lblPathCustomData.Text = System.IO.Path.GetFileName(infoColor_Custom_FilePath)
                Case "infoColor_FilePath"
                    infoColor_FilePath = strs(1)
                    lblPathOriginalData.Text = System.IO.Path.GetFileName(infoColor_FilePath)
                Case "nudSizeXCh1.Value"
                    ' The size is stored in infoPicture1 first and the control is then set from
                    ' it, so both hold the same value. A value outside the control's Minimum to
                    ' Maximum range makes that assignment throw.
                    infoPicture1.sizePicture.Width = strs(1)
                    nudSizeXCh1.Value = infoPicture1.sizePicture.Width
                Case "nudSizeYCh1.Value"
                    infoPicture1.sizePicture.Height = strs(1)
                    nudSizeYCh1.Value = infoPicture1.sizePicture.Height
                Case "nudSizeXCh2.Value"
                    infoPicture2.sizePicture.Width = strs(1)
                    nudSizeXCh2.Value = infoPicture2.sizePicture.Width
                Case "nudSizeYCh2.Value"
                    infoPicture2.sizePicture.Height = strs(1)
                    nudSizeYCh2.Value = infoPicture2.sizePicture.Height
                Case "rbxInfoPx_Ch1.Checked"
                    rbxInfoPx_Ch1.Checked = CBool(strs(1))
                Case "rbxInfoPx_Ch2.Checked"
                    rbxInfoPx_Ch2.Checked = strs(1)
                Case "rbxInfoPx_X.Checked"
                    rbxInfoPx_X.Checked = strs(1)
                Case "rbxInfoPx_Y.Checked"
                    rbxInfoPx_Y.Checked = strs(1)
                Case "rbxInfoPx_R.Checked"
                    rbxInfoPx_R.Checked = strs(1)
                Case "rbxInfoPx_G.Checked"
                    rbxInfoPx_G.Checked = strs(1)
                Case "rbxInfoPx_B.Checked"
                    rbxInfoPx_B.Checked = strs(1)
                Case "tbxSaveImgFileName.Text"
                    tbxSaveImgFileName.Text = strs(1)
                Case "lbxFileFormat"
                    ' The index must be -1 or within the list's item count, or ListBox throws.
                    lbxFileFormat.SelectedIndex = strs(1)
                Case "cbxSaveImgCh1.Checked"
                    cbxSaveImgCh1.Checked = strs(1)
                Case "cbxSaveImgCh2.Checked"
                    cbxSaveImgCh2.Checked = strs(1)
                Case "rbxTypeDecimal.Checked"
                    rbxTypeDecimal.Checked = strs(1)
                Case "rbxTypeHex.Checked"
                    rbxTypeHex.Checked = strs(1)
            End Select
        Next

    End Sub

End Class
