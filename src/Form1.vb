''' <summary>
''' Builds a one-line text from today's date, the current time and a phrase picked from a history
''' list, then writes a drawing command file, temp.txt, that places that text. On load it fills the
''' phrase list from datein_ts.dat, restores control states from datein_tsN_int.dat, shows the
''' preview, and parses jwc_temp.txt into the shared arrays (hs, hcw, hch, hcd, hp1, lg, ly, ch)
''' that Button1_Click later reads to size and position the text. Both buttons move the current
''' phrase to the top of the history, save up to ten phrases and the control states, and end the
''' application. TextBox1 is rebuilt from strDate, strHour and Combobox1 whenever one of them or a
''' checkbox changes.
''' </summary>
Public Class Form1

    Dim strFolder As String
    Dim hs() As String
    ''' <summary>
    ''' Lines split on spaces: element 0 is the keyword, and later elements are fields. The element
    ''' whose index is a text-size number holds that size's value.
    ''' </summary>
    Dim hcw() As String, hcd() As String, hch() As String
    Dim hp1() As String, lg() As String
    Dim strWriteGLay As String
    Dim strGenlg As String, ly() As String
    Dim strWriteLay As String, strGenly As String
    ''' <summary>
    ''' cn0 holds the fields of a size-0 line, and strCn0 holds the whole line so it can be written
    ''' back unchanged when size 0 is kept.
    ''' </summary>
    Dim cn0() As String, strCn0 As String, cn As String, ch() As String, strCC As String
    Dim strDate As String, strHour As String
    ''' <summary>
    ''' blnCh becomes True once a ch line is read, and int_Moji_Count counts every ch line seen.
    ''' </summary>
    Dim blnCh As Boolean, int_Moji_Count As Integer, lgp As String
    Dim strWbuff As New System.Text.StringBuilder
    ''' <summary>
    ''' Angle in degrees derived from the ch direction vector, in the range -180 to 180.
    ''' </summary>
    Dim dblKakudo As Double

    Private Sub Form1_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles MyBase.Load
        ' メインフォームがロード中

        ' 必要ならこの中に初期化コードを追加してください

        strFolder = "D:\jww\test\"
        strFolder = ""

        '-------------------------------------以下追加部分
        LoadData()
        ' LoadData runs first, so the saved Combobox1 index can refer to an item that has already
        ' been loaded.
        In_Load_int()
        TextBoxToShow()
        ' This runs after the saved settings are restored, so the size, base point and angle found
        ' in jwc_temp.txt override them.
        If Not Get_jwc_temp() Then
            MsgBox("正常に【　jwc_temp.txt 】　ファイルを読込出来ませんでした。", MsgBoxStyle.Critical, Text)
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' The header and the line order must match what In_Load_int reads back.
    ''' </summary>
    Private Sub Save_int()
        Dim Fname As Integer = FreeFile()
        Try
            FileOpen(Fname, strFolder & "datein_tsN_int.dat", OpenMode.Output, OpenAccess.Write)
            PrintLine(Fname, "datein_tsN_int")
            PrintLine(Fname, Combobox1.SelectedIndex)
            PrintLine(Fname, Combobox2.SelectedIndex)
            PrintLine(Fname, Combobox3.SelectedIndex)
            PrintLine(Fname, CheckBox2.CheckState)
            PrintLine(Fname, CheckBox3.CheckState)
            PrintLine(Fname, CheckBox5.CheckState)
            PrintLine(Fname, RadioButton1.Checked)
            PrintLine(Fname, RadioButton2.Checked)
            PrintLine(Fname, RadioButton3.Checked)
            PrintLine(Fname, RadioButton4.Checked)
            PrintLine(Fname, RadioButton5.Checked)
            PrintLine(Fname, RadioButton6.Checked)
            PrintLine(Fname, RadioButton7.Checked)
            PrintLine(Fname, RadioButton8.Checked)
            FileClose(Fname)

        Catch ex As System.IO.FileNotFoundException
            MsgBox("【　datein_tsN_int.dat　】　がありません。", MsgBoxStyle.Information, Text)
            FileClose(Fname)
        End Try
    End Sub

    Sub In_Load_int()
        Dim Fname As Integer = FreeFile()
        Dim strBuff As String
        Try
            FileOpen(Fname, strFolder & "datein_tsN_int.dat", OpenMode.Input, OpenAccess.Read)
            strBuff = LineInput(Fname)
            ' If the header line differs, no setting is applied. A short file, or an index that is out
            ' of range, stops at that line and keeps the settings read so far.
            If strBuff = "datein_tsN_int" Then
                strBuff = LineInput(Fname)
                Combobox1.SelectedIndex = strBuff
                strBuff = LineInput(Fname)
                Combobox2.SelectedIndex = strBuff
                strBuff = LineInput(Fname)
                Combobox3.SelectedIndex = strBuff
                strBuff = LineInput(Fname)
                ' The check state is read back as a number through CShort.
                CheckBox2.CheckState = CShort(strBuff)
                strBuff = LineInput(Fname)
                CheckBox3.CheckState = CShort(strBuff)
                strBuff = LineInput(Fname)
                CheckBox5.CheckState = CShort(strBuff)

                strBuff = LineInput(Fname)
                RadioButton1.Checked = CBool(strBuff)
                strBuff = LineInput(Fname)
                RadioButton2.Checked = CBool(strBuff)
                strBuff = LineInput(Fname)
                RadioButton3.Checked = CBool(strBuff)
                strBuff = LineInput(Fname)
                RadioButton4.Checked = CBool(strBuff)
                strBuff = LineInput(Fname)
                RadioButton5.Checked = CBool(strBuff)
                strBuff = LineInput(Fname)
                RadioButton6.Checked = CBool(strBuff)
                strBuff = LineInput(Fname)
                RadioButton7.Checked = CBool(strBuff)
                strBuff = LineInput(Fname)
                RadioButton8.Checked = CBool(strBuff)

            End If
            FileClose(Fname)

        Catch ex As System.IO.FileNotFoundException
            MsgBox("【　datein_tsN_int.dat　】　がありません。", MsgBoxStyle.Information, Text)
            FileClose(Fname)
        Catch ex As Exception
            FileClose(Fname)
        End Try
    End Sub

    ''' <summary>
    ''' Each line is classified by its first three characters, then separately by its first two.
    ''' Later lines of the same kind replace earlier arrays. The result is False only when the file
    ''' is missing.
    ''' </summary>
    Public Function Get_jwc_temp() As Boolean
        blnCh = False

        Dim bln_cn0_Mark As Boolean = False
        Dim strBuff As String

        Dim fc As Integer

        Try
            fc = FreeFile()
            FileOpen(fc, strFolder & "jwc_temp.txt", OpenMode.Input)

            While Not EOF(fc)
                strBuff = LineInput(fc)
                ' The "hs " key includes the space, so that only a line starting with exactly "hs"
                ' and a space matches.
                Dim Jhs As String = Mid(strBuff, 1, 3)
                If Jhs = "hs " Then
                    hs = Split(strBuff, " ")
                ElseIf Jhs = "hcw" Then
                    hcw = Split(strBuff, " ")
                ElseIf Jhs = "hch" Then
                    hch = Split(strBuff, " ")
                ElseIf Jhs = "hcd" Then
                    hcd = Split(strBuff, " ")
                ElseIf Jhs = "hp1" Then
                    hp1 = Split(strBuff, " ")
                End If

                Dim Jlg As String = Mid(strBuff, 1, 2)
                If Jlg = "lg" Then
                    lg = Split(strBuff, " ")
                    ' The first lg line is kept in strWriteGLay and later ones go to strGenlg,
                    ' while lg always holds the last one split.
                    If strWriteGLay = "" Then
                        strWriteGLay = strBuff
                    Else
                        strGenlg = strBuff
                    End If

                ElseIf Jlg = "ly" Then
                    ly = Split(strBuff, " ")
                    If strWriteLay = "" Then
                        strWriteLay = strBuff
                    Else
                        strGenly = strBuff
                    End If

                ElseIf Jlg = "cn" Then
                    ' A line beginning with cn followed by a double quote is skipped.
                    If Mid(strBuff, 1, 3) = "cn""" Then
                        Continue While

                    End If
                    ' Characters 3 and 4 give the size number, for example "cn3 …" gives 3 and
                    ' "cn10" gives 10. A bare "cn" gives 0.
                    Dim Jcn As Double = Val(Mid(strBuff, 3, 2))
                    If Jcn = 0 Then
                        cn0 = Split(strBuff, " ")
                        bln_cn0_Mark = True
                        strCn0 = strBuff
                        ' These writes need the hcw, hch and hcd lines to have been read earlier
                        ' in the file.
                        hcw(0) = cn0(1)
                        hch(0) = cn0(2)
                        hcd(0) = cn0(3)
                        Combobox3.Text = Jcn
                    ElseIf Jcn >= 1 AndAlso Jcn <= 10 Then
                        ' For example, "cn5" leaves "5", which is shown as the selected size.
                        cn = Mid(strBuff, 3)
                        bln_cn0_Mark = False
                        Combobox3.Text = cn
                    End If
                ElseIf Jlg = "ch" Then
                    ' Fields 1 and 2 are the existing text position, and fields 3 and 4 are its
                    ' direction vector.
                    ch = Split(strBuff, " ")
                    blnCh = True
                    int_Moji_Count += 1
                    Dim Jch As Double = Val(ch(3))
                    ' A zero x component gives ±90 according to the sign of y. If both are zero,
                    ' dblKakudo keeps its previous value.
                    If Jch = 0 Then
                        Select Case Math.Sign(Val(ch(4)))
                            Case 1
                                dblKakudo = 90
                            Case -1
                                dblKakudo = -90
                            Case 0
                        End Select
                    Else
                        ' For example, (1, 1) gives 45 and (-1, 0) gives 180.
                        dblKakudo = Math.Atan2(Val(ch(4)), Val(ch(3))) * 180 / Math.PI
                    End If
                    TextBox2.Text = dblKakudo
                ElseIf Jlg = "cc" Then
                    ' The text after "cc" is the base-point index, for example "cc4" selects item
                    ' 4.
                    strCC = Mid(strBuff, 3)
                    Combobox2.SelectedIndex = CInt(strCC)
                End If
            End While
            FileClose(fc)

        Catch ex As System.IO.FileNotFoundException

            MsgBox("【　jwc_temp.txt　】　がありません。単独で起動したか、jwwでそのファイルが作成されませんでした。", MsgBoxStyle.Critical, Text)
            Return False
        End Try
        Return True
    End Function

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged
        ' Select Case True takes the first checked button. One handler serves all six date styles.
        Select Case True
            Case RadioButton1.Checked
                ' Format replaces "/" with the current culture's date separator.
                strDate = Format(Date.Today, "yyyy/MM/dd")
            Case RadioButton2.Checked
                strDate = Format(Date.Today, "yy/MM/dd")
            Case RadioButton3.Checked
                strDate = JpnFormat(Date.Today, 1)
            Case RadioButton4.Checked
                strDate = JpnFormat(Date.Today, 2)
            Case RadioButton5.Checked
                strDate = JpnFormat(Date.Today, 3)
            Case RadioButton6.Checked
                strDate = JpnFormat(Date.Today, 4)
        End Select
        TextBoxToShow()
    End Sub

    ''' <summary>
    ''' The Japanese calendar is used, so "gg" is the era name and "yy" is the year within that era.
    ''' "(ddd)" appends the abbreviated weekday. Modes other than 1–4 return Nothing.
    ''' </summary>
    Public Function JpnFormat(ByVal tday As Date, ByVal intMode As Integer) As String
        Dim myCL As New System.Globalization.CultureInfo("ja-JP")
        myCL.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
        Select Case intMode
            Case 1
                Return tday.ToString("ggyy年M月d日", myCL)
            Case 2
                Return tday.ToString("ggyy年MM月dd日", myCL)
            Case 3
                Return tday.ToString("ggyy年M月d日(ddd)", myCL)
            Case 4
                Return tday.ToString("ggyy年MM月dd日(ddd)", myCL)
        End Select
        Return Nothing
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Listbox_Add_Data()
        Listbox_Save_data()
        Save_int()
        Application.Exit()
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged, RadioButton8.CheckedChanged
        Select Case True
            Case RadioButton7.Checked
                ' "hh" is a 12-hour clock with no AM/PM marker. For example, 14:05 gives "02:05",
                ' while "h:m" gives "2:5".
                strHour = System.DateTime.Now.ToString("hh:mm")
            Case RadioButton8.Checked
                strHour = System.DateTime.Now.ToString("h:m")
        End Select
        TextBoxToShow()
    End Sub

    ''' <summary>
    ''' Date, time and phrase are joined with one space between parts that are present. For example,
    ''' date off, time "9:5" and phrase "ABC" give "9:5 ABC".
    ''' </summary>
    Private Sub TextBoxToShow()
        Dim strKugiri As String
        Dim strWork As String = ""
        If CheckBox2.Checked Then strWork = strDate
        If CheckBox3.Checked = True Then
            If strWork = "" Then
                strKugiri = ""
            Else
                strKugiri = " "
            End If
            strWork = strWork & strKugiri & strHour
        End If
        If strWork = "" OrElse Combobox1.Text = "" Then
            strKugiri = ""
        Else
            strKugiri = " "
        End If
        strWork = strWork & strKugiri & Combobox1.Text
        TextBox1.Text = strWork
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        TextBoxToShow()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        TextBoxToShow()
    End Sub

    Private Sub Combobox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combobox1.SelectedIndexChanged
        TextBoxToShow()
    End Sub

    Private Sub Combobox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combobox1.TextChanged
        TextBoxToShow()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' When more than one ch line was read, the program ends without writing temp.txt.
        If blnCh And int_Moji_Count > 1 Then
            MsgBox("文字が複数選択されていますので、終了します。", MsgBoxStyle.Critical, Text)
            Application.Exit()
            Exit Sub
        End If
        Dim strCn As String
        ' The text after "lg" in the first field is read as hexadecimal, for example "lga" gives
        ' 10.
        lgp = Mid(lg(0), 3)
        lgp = Val("&h" & lgp)

        ' The hd line is written before every other command when existing text is being replaced.
        If blnCh Then strWbuff.Append("hd" & vbCrLf)       '文字関連は全て消去

        ' Any size other than "0" is written as a new cn line. Size 0 writes back the original
        ' size-0 line.
        If Combobox3.Text <> "0" Then
            Dim int_cn As Integer = Val(Combobox3.Text)
            strWbuff.Append("cn" & int_cn & vbCrLf)    'setting cn
            strCn = int_cn
        Else
            strCn = "0"
            strWbuff.Append(strCn0 & vbCrLf)        'setting cn
        End If

        ' cscl 文字位置 origin from 2013/01/27         ’cdp=cscl ith=hp1
        Dim cd_x As Double, cd_y As Double
        Dim cdp_x As Double, cdp_y As Double, cdd_x As Double, cdd_y As Double
        Dim dblWide As Double, dblLength As Double, dblKankaku As Double, dblAngle As Double

        ' strCn is converted to an index, for example size 3 reads hcw(3) and hcd(3).
        dblWide = Val(hcw(strCn))
        dblKankaku = Val(hcd(strCn))
        dblLength = StringLenth.Moji_Wide(TextBox1.Text, dblWide, dblKankaku)
        dblAngle = Val(TextBox2.Text)
        ' This is a vector of length dblLength at the chosen angle. For example, dblLength = 20 at 0
        ' degrees gives (20, 0), and at 90 degrees gives about (0, 20).
        cdd_x = dblLength * Math.Cos(dblAngle * Math.PI / 180)
        cdd_y = dblLength * Math.Sin(dblAngle * Math.PI / 180)
        ' The first character chooses left, center or right, and the second chooses lower, middle
        ' or upper. The start point is shifted back along the vector. For example, a center-middle
        ' base point with vector (20, 0) gives an offset of (-10, 0).
        Select Case Combobox2.Text
            Case "左下"
                cdp_x = 0
                cdp_y = 0
            Case "左中"
                cdp_x = 0
                cdp_y = -cdd_y / 2
            Case "左上"
                cdp_x = 0
                cdp_y = -cdd_y
            Case "中下"
                cdp_x = -cdd_x / 2
                cdp_y = 0
            Case "中中"
                cdp_x = -cdd_x / 2
                cdp_y = -cdd_y / 2
            Case "中上"
                cdp_x = -cdd_x / 2
                cdp_y = -cdd_y
            Case "右下"
                cdp_x = -cdd_x
                cdp_y = 0
            Case "右中"
                cdp_x = -cdd_x
                cdp_y = -cdd_y / 2
            Case "右上"
                cdp_x = -cdd_x
                cdp_y = -cdd_y
        End Select
        ' When the base point is written as a cc line, no offset is applied, because the given
        ' point is the base point itself.
        If CheckBox5.Checked = True Then  '表示基点を書き込むとき
            strWbuff.Append("cc" & Combobox2.SelectedIndex & vbCrLf)  'setting cc
            cdp_x = 0
            cdp_y = 0
        End If

        ' New text starts at fields 3 and 4 of hp1. Replaced text starts at the old ch position.
        If Not blnCh Then  ' 新規記入の時
            cd_x = Val(hp1(3)) + cdp_x
            cd_y = Val(hp1(4)) + cdp_y
        Else
            cd_x = Val(ch(1)) + cdp_x
            cd_y = Val(ch(2)) + cdp_y
        End If
        ' Everything after the double quote is the text itself.
        strWbuff.Append("ch " & cd_x & " " & cd_y & " " & cdd_x & " " & cdd_y & " """ & TextBox1.Text & vbCrLf)   'setting ch
        ' cscl 文字位置 from 2013/01/27
        Dim Fname2 As Integer = FreeFile()
        ' Output mode replaces any previous temp.txt.
        FileOpen(Fname2, strFolder & "temp.txt", OpenMode.Output)
        Print(Fname2, strWbuff.ToString)
        FileClose(Fname2)
        ' History and settings are saved the same way as in Button2_Click.
        Listbox_Add_Data()
        Listbox_Save_data()
        Save_int()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Each line becomes one item, in file order. A missing file only shows a notice, leaving the
    ''' list empty.
    ''' </summary>
    Private Sub LoadData()
        Dim Fname As Integer = FreeFile()
        Dim strBuff As String
        Try
            FileOpen(Fname, strFolder & "datein_ts.dat", OpenMode.Input, OpenAccess.Read)
            Do While Not EOF(Fname)
                strBuff = LineInput(Fname)
                Combobox1.Items.Add(strBuff)
            Loop
            FileClose(Fname)

        Catch ex As System.IO.FileNotFoundException
            MsgBox("【　datein_ts.dat　】がありません。", MsgBoxStyle.Information, Text)
            FileClose(Fname)
        End Try

    End Sub

    Public Sub Listbox_Add_Data()
        '一覧リストボックスの最上部に現在の文字を入れます。
        '最初の行に同じ文字が有る時はその行を削除してから行います。
        Dim i As Integer = -1
        Dim strBuff As String = ""
        ' Searching from -1 starts at the first item. The match is exact but ignores case.
        i = Combobox1.FindStringExact(Combobox1.Text, i) '文字があるか調べる
        strBuff = Combobox1.Text ' テキストボックスに入っているもの
        If i <> -1 Then  ' もしあったら
            Combobox1.Items.RemoveAt(i)
            Combobox1.Items.Insert(0, strBuff)
        Else '無かったら
            Combobox1.Items.Insert(0, Combobox1.Text)
            Combobox1.Text = ""
        End If
    End Sub

    Public Sub Listbox_Save_data()
        Dim Fname As Integer = FreeFile()
        Dim i As Long
        Dim lngLines As Long
        ' At most ten items are kept. For example, 12 items write the first 10 and 3 items write
        ' 3. An empty list leaves the file empty.
        If Combobox1.Items.Count - 1 >= 10 Then

            lngLines = 10
        Else
            lngLines = Combobox1.Items.Count
        End If
        FileOpen(Fname, strFolder & "datein_ts.dat", OpenMode.Output)
        For i = 0 To lngLines - 1
            PrintLine(Fname, Combobox1.Items(CInt(i)))
        Next i
        FileClose(Fname)
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Blocked are characters from space up to but not including "-", the "/" character, and
        ' everything after "9". Digits, "-", "." and control keys such as Backspace pass through.
        If (e.KeyChar >= " "c And e.KeyChar < "-"c) Or e.KeyChar > "9"c Or e.KeyChar = "/"c Then
            Beep()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox2.Validating
        ' Val reads only the leading number, for example "12.5x" gives 12.5. Cancelling keeps
        ' focus in the box until the angle is within ±180.
        Dim ke As Double = Val(TextBox2.Text)
        If ke > 180 Or ke < -180 Then
            e.Cancel = True
            MsgBox("角度は±180°までです。", MsgBoxStyle.Critical, Text)
        End If

    End Sub

End Class
