' Restores the form's controls from a Shift-JIS "key:value" settings file, checks a Shift-JIS CSV
' record file for duplicate serial/address entries, turns a register dump of "&XXXX = value" lines
' into "AL~PSW" command strings, and loads assemblies embedded as manifest resources.
' LoadSettingsFromIni hands a fixed file name to LoadIniFile, which sends each recognised key to a
' control. LoadPsrFile refills the shared strPSW array from index 0 and returns how many entries
' it wrote, so callers must read only that many. SetAllFactoryControlTrue first shows every
' factory adjustment and test control, then hides the battery and current controls when chkTexio
' is unchecked.
Imports System.IO
Imports System.IO.Ports
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The relative file name resolves against the process's current working directory, and the
    ''' Boolean that LoadIniFile returns is discarded, so a missing or unreadable file leaves the
    ''' controls as they were.
    ''' </summary>
    Private Sub LoadSettingsFromIni()

        LoadIniFile("dj-x_updater.ini")

    End Sub

    ''' <summary>
    ''' Has the ResolveEventArgs signature of an assembly-resolve handler: finds a manifest resource
    ''' named after the requested assembly, copies it to the temp directory and loads it from there
    ''' by path.
    ''' </summary>
    Private Function ResolveEmbeddedDll(sender As Object, args As ResolveEventArgs) As Reflection.Assembly
        ' args.Name is a full display name such as "Foo, Version=..., Culture=..."; only the
        ' simple name "Foo" is used for the resource name and for the temp file name.
        Dim asmName = New Reflection.AssemblyName(args.Name).Name

        ' 埋め込まれているリソースの完全修飾名
        Dim resName As String = "RX113_Flash_win7." & asmName

        ' GetManifestResourceStream returns Nothing when no resource has that name, which skips
        ' straight to returning Nothing below.
        Using resStream As Stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resName)
            If resStream IsNot Nothing Then
                ' 一時ファイル配置ディレクトリへのパス
                Dim tempPath = Path.Combine(Path.GetTempPath(), asmName)

                ' 一時ファイルへ書き出し
                Try
                    Using outStream = New FileStream(tempPath, FileMode.Create, FileAccess.Write)
                        ' FileMode.Create overwrites any file with this name already in the temp
                        ' directory, unless another running instance has it loaded: then the
                        ' copy that instance wrote from the same resource is loaded.
                        resStream.CopyTo(outStream)
                    End Using
                Catch ex As IOException
                End Try

                ' 一時ファイルからアセンブリを読み込む
                Return Reflection.Assembly.LoadFile(tempPath)
            End If
        End Using

        ' Returning Nothing tells the runtime this handler cannot supply the assembly, so the
        ' original load failure stands.
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the whole settings file and applies each line whose key matches one of the patterns;
    ''' lines with unknown keys are skipped. Returns True only when every line was processed; any
    ''' exception (missing file, bad index, failed conversion) is caught and the function returns
    ''' its default False, with the remaining lines unapplied.
    ''' </summary>
    Private Function LoadIniFile(strFileName As String) As Boolean

        Dim i As Integer
        Dim strNum As String

        Dim lines() As String

        Dim arrSplit() As String

        ' Shift-JIS is used both for reading here and for the CSV and register files below, so
        ' non-ASCII paths and texts in these files must be stored in that encoding.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        Dim intPtr As Integer

        Try

            '読み込むcsvファイル名を変数に設定
            lines = File.ReadAllLines(strFileName, enc)

            For i = 0 To lines.Length - 1

                ' The limit of 2 splits only at the first colon, so values may contain colons:
                ' "file1:C:\work\a.mot" gives key "file1" and value "C:\work\a.mot". A line with
                ' no colon yields one element, and if its key matches, reading arrSplit(1) throws
                ' and ends the load.
                arrSplit = Split(lines(i), ":", 2)

                ' Keys are tested in this fixed order and only the first match is applied; most
                ' patterns are anchored at both ends, so "comm" does not catch "comm2".
                If Regex.IsMatch(arrSplit(0), "^cmd\d{1,2}$") Then

                    ' cmdxx制御
                    intPtr = Val(Regex.Replace(arrSplit(0), "cmd", ""))

                    ' The digits after "cmd" become the array index: "cmd07" becomes "07", Val
                    ' gives 7, and txtCommand(7) receives the value.
                    txtCommand(intPtr).Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^cmd_bank$") Then

                    ' The value text is converted implicitly to the integer index of the radio
                    ' button array, so "2" checks rdoCmdBank(2).
                    rdoCmdBank(arrSplit(1)).Checked = True

                ElseIf Regex.IsMatch(arrSplit(0), "^comm$") Then

                    cmbComm1.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^comm2$") Then
                    cmbCom2.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^comm3$") Then
                    cmbCom3.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^commBT$") Then
                    cmbCommBT.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^baud$") Then
                    cmbBaud.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^baud2$") Then
                    cmbBaud2.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^baud3$") Then
                    cmbBaud3.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^baudFlash$") Then
                    cmbBaudFlash.SelectedItem = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^mot113history$") Then
                    ' History keys may repeat; each occurrence appends one item in file order, and
                    ' nothing clears the list first, so a second load adds the same items again.
                    cmbMOT113.Items.Add(arrSplit(1))

                ElseIf Regex.IsMatch(arrSplit(0), "^dspHistory$") Then
                    cmbDSP.Items.Add(arrSplit(1))

                ElseIf Regex.IsMatch(arrSplit(0), "^mapFileHistory$") Then
                    cmbMapFile.Items.Add(arrSplit(1))

                ElseIf Regex.IsMatch(arrSplit(0), "^mot_compare$") Then
                    txtMOTforCompare.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^mot_comp_top$") Then
                    txtMOTcompTop.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^mot_comp_end$") Then
                    txtMOTcompEnd.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^motX1$") Then
                    txtMOTx1.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^echo$") Then
                    ' Checked is set from the value text by implicit conversion: "True"/"False"
                    ' work, and numeric text such as "1" or "0" converts to True or False.
                    chkEcho.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^nocr$") Then
                    chkNoCr.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^crlf$") Then
                    chkCrLf.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^tailOnly$") Then
                    chkTailOnly.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^skipFont$") Then
                    chkSkipFont.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^lastTab$") Then
                    ' The value text converts implicitly to an integer tab index.
                    TabControl1.SelectedIndex = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^file1$") Then
                    txtFile1.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^file2$") Then
                    txtFile2.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^passBorder$") Then
                    txtPassBorder.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^Japanese$") Then
                    chkJapanese.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^psrFile0$") Then
                    txtPsrFile0.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^psrFile1$") Then
                    txtPsrFile1.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^txtVariables\d\d$") Then

                    ' cmdsx番号を設定
                    intPtr = Val(Regex.Replace(arrSplit(0), "txtVariables", ""))

                    ' Two digits are required: "txtVariables05" selects txtVariables(5).
                    txtVariables(intPtr).Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^iostr$") Then

                    ' IO文字
                    ExpandIOstr(arrSplit(1))

                ElseIf Regex.IsMatch(arrSplit(0), "^autoSave$") Then
                    chkAutoSave.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^autoSaveX100$") Then
                    chkAutoSaveX100.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^autoSaveX82$") Then
                    chkAutoSave82.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^regardComment") Then
                    ' This pattern and the commentHead one below have no end anchor, so any key
                    ' that merely starts with the word matches.
                    chkCommentTail.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^commentHead") Then
                    chkCommentHead.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureStart\d\d$") Then

                    intPtr = Val(Regex.Replace(arrSplit(0), "senseMeasureStart", ""))

                    ' The two digits split into row and column: "senseMeasureStart23" gives 23, so
                    ' 23 \ 10 = 2 and 23 Mod 10 = 3, selecting (2, 3).
                    txtSenseMeasureStart(intPtr \ 10, intPtr Mod 10).Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureStop\d\d$") Then

                    intPtr = Val(Regex.Replace(arrSplit(0), "senseMeasureStop", ""))

                    txtSenseMeasureStop(intPtr \ 10, intPtr Mod 10).Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureStep\d\d$") Then

                    intPtr = Val(Regex.Replace(arrSplit(0), "senseMeasureStep", ""))

                    txtSenseMeasureStep(intPtr \ 10, intPtr Mod 10).Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureCheck\d{3}$") Then

                    '３桁表現をRと０ｂで分割
                    strNum = Regex.Replace(arrSplit(0), "senseMeasureCheck", "")

                    ' The first digit picks the row and the next two the column:
                    ' "senseMeasureCheck105" gives "105", so Mid yields "1" and "05" and the box
                    ' is (1, 5).
                    chkSenseMeasure(Val(Mid(strNum, 1, 1)), Val(Mid(strNum, 2, 2))).Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureCheckW0$") Then
                    chkSenseW0.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureCheckW1$") Then
                    chkSenseW1.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureCheckW2$") Then
                    chkSenseW2.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureCheckW3$") Then
                    chkSenseW3.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseMeasureCheckW4$") Then
                    chkSenseW4.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^sgOutputLvQPSK$") Then
                    txtSGlvQPSK.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^sgOutputLvFSK$") Then
                    txtSGlvFSK.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^sgOutputLvDMR$") Then
                    txtSGlvDMR.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^sgOutputLvDSTAR$") Then
                    txtSGlvDSTAR.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^sgOutputLvC4FM$") Then
                    txtSGlvC4FM.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^vcoVol$") Then
                    txtVCOvol.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^amVol$") Then
                    txtAMvol.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^radioVol$") Then
                    txtRadioVol.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^sinadMin$") Then
                    txtSINADmin.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^sinadMax$") Then
                    txtSINADmax.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^snMin$") Then
                    txtSNmin.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^snMax$") Then
                    txtSNmax.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^senseRetry$") Then
                    txtSenseRetry.Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^adjSqlCheck\d{3}$") Then
                    '３桁表現をRと９ｂで分割
                    strNum = Regex.Replace(arrSplit(0), "adjSqlCheck", "")

                    ' Each of the three digits is its own index: "adjSqlCheck123" selects (1, 2,
                    ' 3).
                    chkAdjX100sql(Val(Mid(strNum, 1, 1)), Val(Mid(strNum, 2, 1)), Val(Mid(strNum, 3, 1))).Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^adjSmtCheck\d{3}$") Then
                    '３桁表現をRと９ｂで分割
                    strNum = Regex.Replace(arrSplit(0), "adjSmtCheck", "")

                    chkAdjX100smt(Val(Mid(strNum, 1, 1)), Val(Mid(strNum, 2, 1)), Val(Mid(strNum, 3, 1))).Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^chkBK1tabBinary$") Then
                    chkBK1tabBinary.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^chkBK2tabBinary$") Then
                    chkBK2tabBinary.Checked = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^txtBeken1\d{3}$") Then
                    strNum = Regex.Replace(arrSplit(0), "txtBeken1", "")
                    ' The three digits form one index: "txtBeken1012" becomes "012", which Val
                    ' turns into 12.
                    txtBeken1(Val(strNum)).Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^txtBeken2\d{3}$") Then
                    strNum = Regex.Replace(arrSplit(0), "txtBeken2", "")
                    txtBeken2(Val(strNum)).Text = arrSplit(1)

                ElseIf Regex.IsMatch(arrSplit(0), "^chkBeken2\d{3}$") Then
                    strNum = Regex.Replace(arrSplit(0), "chkBeken2", "")
                    chkBeken2(Val(strNum)).Checked = arrSplit(1)
                End If
            Next

            ' Reached only when the loop finishes; the empty Catch leaves the return value at its
            ' default False.
            LoadIniFile = True

        Catch
        End Try

    End Function

    ''' <summary>
    ''' Checks the record CSV before a new serial/address pair is saved, stopping at the first
    ''' problem with an error box. Returns 0 when no problem is found (an empty file also gives 0),
    ''' 1 for a header mismatch or a serial clash, 2 for an address clash, 3 when both match one
    ''' row, 4 for an unrecognised row or a read failure, and 5 for a wrong field count.
    ''' </summary>
    Private Function CheckCsvFile(strFileName As String, strSer As String, strAdr As String) As Integer

        Dim i As Integer
        Dim lines() As String

        Dim arrSplit() As String

        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        ' Set before the Try so that every path that finds no problem returns 0.
        CheckCsvFile = 0

        Try

            '読み込むcsvファイル名を変数に設定
            lines = File.ReadAllLines(strFileName, enc)

            For i = 0 To lines.Length - 1

                ' １行目はヘッダーの為飛ばす
                If i = 0 Then
                    ' ファイルの先頭行
                    If lines(i) <> strBTfileHeading Then
                        ' The first line must equal strBTfileHeading exactly, including case and
                        ' spacing.
                        MessageBox.Show("保存失敗(文件確認)" & i + 1 & "行", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CheckCsvFile = 1
                        Exit Function
                    End If

                Else
                    ' The limit of 5 keeps extra commas in the last field: "AL-0001,x,SER,ADR,a,b"
                    ' gives five fields with "a,b" last, and a row with fewer than four commas
                    ' fails the check below.
                    arrSplit = Split(lines(i), ",", 5)

                    ' xxxx,xy001,予約データ
                    ' xxxx,xy001,10 1jtt:MD380
                    ' 要素数は5のはず
                    If arrSplit.Length <> 5 Then
                        MessageBox.Show("保存失敗(文件要素数確認)" & i + 1 & "行目", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CheckCsvFile = 5
                        Exit Function
                    End If

                    ' 空は無視して次へ
                    If arrSplit(0) = "" Then

                    ElseIf Mid(arrSplit(0), 1, 9) = "DRARALIN-" OrElse Mid(arrSplit(0), 1, 3) = "AL-" Then
                        ' 住所と序列号を確認
                        If arrSplit(2) = strSer AndAlso arrSplit(3) = strAdr Then
                            ' 序列号住所重複
                            MessageBox.Show("保存失敗(住所 & 序列号 重複)" & i + 1 & "行目", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' The combined serial-and-address match is tested before the single
                            ' ones, so a row matching both reports 3 rather than 1 or 2; field 2
                            ' holds the serial and field 3 the address.
                            CheckCsvFile = 3
                            Exit Function
                        ElseIf arrSplit(2) = strSer Then
                            ' 序列号重複
                            MessageBox.Show("保存失敗(序列号重複)" & i + 1 & "行目", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            CheckCsvFile = 1
                            Exit Function
                        ElseIf arrSplit(3) = strAdr Then
                            ' 住所重複
                            MessageBox.Show("保存失敗(住所重複)" & i + 1 & "行目", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            CheckCsvFile = 2
                            Exit Function
                        End If

                    Else
                        MessageBox.Show("保存失敗(文件確認)" & i + 1 & "行目", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CheckCsvFile = 4
                        Exit Function
                    End If
                End If

            Next

        Catch
            ' A file that cannot be read or decoded is reported like an unrecognised row, with
            ' code 4.
            CheckCsvFile = 4
            MessageBox.Show(Err.Description, PrmStrError)
        End Try

    End Function

    ''' <summary>
    ''' Turns "&amp;XXXX = value" lines from two register ranges into "AL~PSWnn,VALUE" strings
    ''' packed into strPSW from index 0, and returns how many were written; on an exception it
    ''' returns the count reached so far.
    ''' </summary>
    Private Function LoadPsrFile(ByVal strFileName As String) As Integer

        Dim arrSplit() As String

        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        Dim lines() As String

        Dim strHex As String
        Dim ptr As Integer
        Dim strText As String

        Dim intPtr As Integer
        Dim i As Integer

        Try

            '読み込むcsvファイル名を変数に設定
            lines = File.ReadAllLines(strFileName, enc)

            ' Clears entries 0 to 100 so none from an earlier file remain past the new count.
            For i = 0 To 100
                strPSW(i) = ""
            Next

            ' 初期値
            intPtr = 0

            For i = 0 To lines.Length - 1

                ' Only lines of "&", four hex digits, " = " and a value are considered; all other
                ' lines are ignored.
                If Regex.IsMatch(lines(i), "^&[0-9A-Fa-f]{4} = .*$") Then

                    ' Split at the first " = " only, so a value containing " = " stays whole.
                    arrSplit = Split(lines(i), " = ", 2)

                    strHex = Mid(arrSplit(0), 2)

                    ' Mid drops the "&", and "&H" lets Val read the rest as hex: "&028F" gives
                    ' 655.
                    ptr = Val("&H" & strHex)

                    ' Each range holds 50 addresses: &H28A-&H2BB map to 0-49 and &H2258-&H2289 to
                    ' 50-99, e.g. &H2260 gives 8 + 50 = 58; addresses outside both are skipped.
                    If ptr >= &H28A And ptr <= &H2BB Then
                        ptr = ptr - &H28A

                    ElseIf ptr >= &H2258 And ptr <= &H2289 Then
                        ptr = ptr - &H2258 + 50
                    Else
                        Continue For
                    End If

                    ' Hex gives no leading zero, so 0-15 are padded to keep two digits: 5 becomes
                    ' "05" and 58 becomes "3A"; the largest, 99, is "63".
                    If ptr < 16 Then
                        strHex = "0" & Hex(ptr)
                    Else
                        strHex = Hex(ptr)
                    End If

                    arrSplit(1) = Regex.Replace(arrSplit(1), " ", "")

                    strText = "AL~PSW" & strHex & "," & arrSplit(1)

                    strText = strText.ToUpper

                    ' Entries are stored in file order at intPtr, not at the mapped register
                    ' number, so "&028F = 12 34" becomes "AL~PSW05,1234" in the next free slot.
                    strPSW(intPtr) = strText

                    intPtr += 1

                End If

            Next


        Catch
            MessageBox.Show(Err.Description, PrmStrError)
        End Try

        ' The count, not the mapped register numbers, tells callers how many strPSW entries are
        ' valid.
        Return intPtr

    End Function

    ''' <summary>
    ''' Makes the factory adjustment and test checkboxes, text boxes, labels and buttons visible;
    ''' Checked and Text values are left as they are.
    ''' </summary>
    Private Sub SetAllFactoryControlTrue()

        chkAdjFreq2.Visible = True
        chkAdjFreq.Visible = True
        chkAdjPowH.Visible = True
        chkAdjPowM.Visible = True
        chkAdjPowL.Visible = True
        chkAdjDev2.Visible = True
        chkAdjDev.Visible = True
        chkAdjSens.Visible = True
        chkAdjAGCstart.Visible = True
        chkAdjAGCstop.Visible = True
        chkAdjSql1.Visible = True
        chkAdjSql9.Visible = True
        chkAdjCS.Visible = True
        chkAdjCSopp.Visible = True
        chkAdjSmt1.Visible = True
        chkAdjSmt3.Visible = True
        chkAdjSmt21.Visible = True
        chkAdjSmt212.Visible = True
        chkAdjBatt1.Visible = True
        chkAdjBatt2.Visible = True
        chkAdjBtwVox.Visible = True
        chkAdjBER.Visible = True
        chkAdjVox.Visible = True
        chkAdjBERbt.Visible = True

        txtAdjFreq2.Visible = True
        txtAdjFreq.Visible = True
        txtAdjPowH.Visible = True
        txtAdjPowM.Visible = True
        txtAdjPowL.Visible = True
        txtAdjDev2.Visible = True
        txtAdjDev.Visible = True
        txtAdjSens.Visible = True
        txtAdjAGCstart.Visible = True
        txtAdjAGCstop.Visible = True
        txtAdjSql1.Visible = True
        txtAdjSql9.Visible = True
        txtAdjCS.Visible = True
        txtAdjCSopp.Visible = True
        txtAdjSmt1.Visible = True
        txtAdjSmt3.Visible = True
        txtAdjSmt21.Visible = True
        txtAdjSmt212.Visible = True
        txtAdjBatt1.Visible = True
        txtAdjBatt2.Visible = True
        txtAdjBtwVox.Visible = True
        txtAdjBER.Visible = True
        txtAdjVox.Visible = True
        txtAdjBERbt.Visible = True

        chkTestTemp.Visible = True
        chkTestFreq.Visible = True
        chkTestPowH.Visible = True
        chkTestPowM.Visible = True
        chkTestPowL.Visible = True
        chkTestDev2.Visible = True
        chkTestDev.Visible = True
        chkTestSql.Visible = True
        chkTestSmt.Visible = True
        chkTestSmt2.Visible = True
        chkTestCS.Visible = True
        chkTestBER.Visible = True
        chkTestAgc.Visible = True
        chkTestATT.Visible = True
        chkTest1KHZ.Visible = True
        chkTestBatt.Visible = True
        chkTestCurrent.Visible = True
        chkTestBERbt.Visible = True
        chkTestBER26V.Visible = True

        txtTestTemp.Visible = True
        txtTestFreq.Visible = True
        txtTestPowH.Visible = True
        txtTestPowM.Visible = True
        txtTestPowL.Visible = True
        txtTestDev2.Visible = True
        txtTestDev.Visible = True
        txtTestSql.Visible = True
        txtTestSmt.Visible = True
        txtTestSmt2.Visible = True
        txtTestCS.Visible = True
        txtTestBER.Visible = True
        txtTestAgc.Visible = True
        txtTestATT.Visible = True
        txtTest1KHZ.Visible = True
        txtTestBatt.Visible = True
        txtTestCurrent.Visible = True
        txtTestBERbt.Visible = True
        txtTestBER26V.Visible = True

        chkTestObw.Visible = True
        chkTestAcprH.Visible = True
        chkTestAcprM.Visible = True
        chkTestAcprL.Visible = True
        chkTestHarmH.Visible = True
        chkTestHarmM.Visible = True
        chkTestHarmL.Visible = True
        chkTestFskError.Visible = True
        lblPlus3.Visible = True
        lblPlus1.Visible = True
        lblMinus1.Visible = True
        lblMinus3.Visible = True
        chkTestFreq2.Visible = True
        txtTestObw.Visible = True
        txtTestAcprH.Visible = True
        txtTestAcprM.Visible = True
        txtTestAcprL.Visible = True
        txtTestHarmH.Visible = True
        txtTestHarmM.Visible = True
        txtTestHarmL.Visible = True
        txtTestFskError.Visible = True
        txtPlus3.Visible = True
        txtPlus1.Visible = True
        txtMinus1.Visible = True
        txtMinus3.Visible = True
        txtTestFreq2.Visible = True
        btnTestCS.Visible = True
        btnTestHowling.Visible = True

        ' Must come after the blanket show above: without chkTexio, the battery and current
        ' controls are hidden again.
        If chkTexio.Checked = False Then

            chkAdjBatt2.Visible = False
            txtAdjBatt2.Visible = False
            chkTestBatt.Visible = False
            txtTestBatt.Visible = False
            chkTestCurrent.Visible = False
            txtTestCurrent.Visible = False

        End If

        ' These FSK-error and deviation controls, with the BT suffix in their names, are shown
        ' whatever the state of chkTexio.
        chkTestFskErrorBT.Visible = True
        lblPlus3BT.Visible = True
        lblPlus1BT.Visible = True
        lblMinus1BT.Visible = True
        lblMinus3BT.Visible = True
        txtTestFskErrorBT.Visible = True
        txtPlus3BT.Visible = True
        txtPlus1BT.Visible = True
        txtMinus1BT.Visible = True
        txtMinus3BT.Visible = True

        chkTestDevBT.Visible = True
        txtTestDevBT.Visible = True
        chkAdjDevBT.Visible = True
        txtAdjDevBT.Visible = True


    End Sub

End Class
