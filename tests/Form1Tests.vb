''' <summary>
''' Each test runs Form1 as the host does: in a working folder holding jwc_temp.txt, with the
''' phrase history and settings files present so that no message box opens.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Settings lines that come before each drawing's own lines. The numbers are read by position,
    ''' so the Execute tests depend on them: with cn3 the width and spacing are 3.5 and 0, and hp1
    ''' ends in the indicated point 100 50.
    ''' </summary>
    Const Sizes As String = "hs 2 2.5 3 3.5 4 5 6 7 8 10" & vbCrLf &
        "hcw 2 2.5 3 3.5 4 5 6 7 8 10" & vbCrLf & "hch 2 2.5 3 3.5 4 5 6 7 8 10" & vbCrLf &
        "hcd 0 0 0.5 0 0 0 0 0 0 0" & vbCrLf & "hp1 1 0 100 50" & vbCrLf & "lg0" & vbCrLf & "ly0" & vbCrLf

    Private Function NewFolder() As String
        ' Each test gets a new random folder, so history and settings do not carry over between
        ' tests unless a test reuses strDir.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "datein_ts.dat"), "")
        File.WriteAllText(Path.Combine(strDir, "datein_tsN_int.dat"), "none" & vbCrLf)
        Return strDir
    End Function

    Private Function Start(ByVal strDir As String, ByVal strJwc As String) As Form1
        File.WriteAllText(Path.Combine(strDir, "jwc_temp.txt"), Sizes & strJwc)
        ' The form and Execute use relative paths, so the working folder must be set before the
        ' form is created.
        Directory.SetCurrentDirectory(strDir)
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    Private Function Ctl(ByVal f As Form1, ByVal strName As String) As Object
        ' The search includes nested containers. Taking the first match throws if no control has
        ' that name.
        Return f.Controls.Find(strName, True)(0)
    End Function

    ''' <summary>Turns 日付 off, sets the phrase, presses 実行 and returns temp.txt.</summary>
    Private Function Execute(ByVal f As Form1, ByVal strPhrase As String) As String()
        Ctl(f, "CheckBox2").Checked = False
        f.Combobox1.Text = strPhrase
        Ctl(f, "Button1").PerformClick()
        ' Callers drop blank lines before comparing, so only the written commands count.
        Return File.ReadAllLines("temp.txt")
    End Function

    <Fact>
    Public Sub Start_TakesSizeAngleAndBasePointFromTheDrawing()
        ' cc8 sets the base point to 右上, and the direction 10 10 gives an angle of 45. The
        ' direction -10 0 in the second drawing gives 180.
        Dim f As Form1 = Start(NewFolder(), "cn4" & vbCrLf & "cc8" & vbCrLf & "ch 10 20 10 10 ""old" & vbCrLf)
        Assert.Equal("4", f.Combobox3.Text)
        Assert.Equal("45", Ctl(f, "TextBox2").Text)
        Assert.Equal("右上", f.Combobox2.Text)
        f.Close()
        f = Start(NewFolder(), "cn4" & vbCrLf & "ch 10 20 -10 0 ""old" & vbCrLf)
        Assert.Equal("180", Ctl(f, "TextBox2").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub TextBox1_JoinsDateTimeAndPhrase()
        Dim f As Form1 = Start(NewFolder(), "cn3" & vbCrLf)
        Dim d As Date = Date.Today
        Assert.Equal(d.ToString("yyyy'/'MM'/'dd"), Ctl(f, "TextBox1").Text)
        Ctl(f, "RadioButton3").Checked = True
        ' The Reiwa year is the Gregorian year minus 2018 in two digits, while the month and day
        ' are not padded.
        Assert.Equal("令和" & (d.Year - 2018).ToString("00") & "年" & d.Month & "月" & d.Day & "日", Ctl(f, "TextBox1").Text)
        Ctl(f, "CheckBox3").Checked = True
        f.Combobox1.Text = "ABC"
        Assert.Matches("^令和.+日 \d\d:\d\d ABC$", Ctl(f, "TextBox1").Text)
        Ctl(f, "CheckBox2").Checked = False
        Ctl(f, "CheckBox3").Checked = False
        Assert.Equal("ABC", Ctl(f, "TextBox1").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Execute_WritesNewTextAtTheIndicatedPoint()
        Dim lines As String() = Execute(Start(NewFolder(), "cn3" & vbCrLf), "ABC")
        ' ABC is three Shift_JIS bytes, so its length is 3 × (3.5 + 0) / 2 = 5.25. With cn0 4 4 1,
        ' the line's own numbers apply, and the four bytes of 日付 give 4 × (4 + 1) / 2 = 10.
        Assert.Equal({"cn3", "ch 100 50 5.25 0 ""ABC"}, lines.Where(Function(s) s <> ""))
        lines = Execute(Start(NewFolder(), "cn0 4 4 1" & vbCrLf), "日付")
        Assert.Equal({"cn0 4 4 1", "ch 100 50 10 0 ""日付"}, lines.Where(Function(s) s <> ""))
    End Sub

    <Fact>
    Public Sub Execute_ReplacesTheSelectedTextAtItsOrigin()
        Dim lines As String() = Execute(Start(NewFolder(), "cn3" & vbCrLf & "ch 10 20 10 0 ""old" & vbCrLf), "ABC")
        ' With text already selected, the output first removes it with hd. It then writes the new
        ' text at the old origin 10 20 with the new length.
        Assert.Equal({"hd", "cn3", "ch 10 20 5.25 0 ""ABC"}, lines.Where(Function(s) s <> ""))
    End Sub

    <Fact>
    Public Sub Execute_ShiftsByTheBasePointUnlessItIsWritten()
        Dim f As Form1 = Start(NewFolder(), "cn3" & vbCrLf)
        f.Combobox2.SelectedIndex = 1
        ' Base point index 1 moves the x origin back by half the length: 100 − 5.25 / 2 = 97.375.
        Assert.Contains("ch 97.375 50 5.25 0 ""ABC", Execute(f, "ABC"))
        f = Start(NewFolder(), "cn3" & vbCrLf)
        f.Combobox2.SelectedIndex = 1
        Ctl(f, "CheckBox5").Checked = True
        Dim lines As String() = Execute(f, "ABC")
        ' With CheckBox5 checked, the base point is written as cc1 and the origin stays at 100 50.
        Assert.Contains("cc1", lines)
        Assert.Contains("ch 100 50 5.25 0 ""ABC", lines)
    End Sub

    <Fact>
    Public Sub Settings_AreSavedOnExitAndRestored()
        Dim strDir As String = NewFolder()
        Dim f As Form1 = Start(strDir, "cn3" & vbCrLf)
        Ctl(f, "RadioButton2").Checked = True
        Ctl(f, "CheckBox3").Checked = True
        Ctl(f, "RadioButton8").Checked = True
        Ctl(f, "CheckBox5").Checked = True
        f.Combobox2.SelectedIndex = 4
        ' Button2 saves the settings and history without writing temp.txt.
        Ctl(f, "Button2").PerformClick()
        f = Start(strDir, "cn3" & vbCrLf)
        Assert.True(Ctl(f, "RadioButton2").Checked)
        Assert.True(Ctl(f, "CheckBox3").Checked)
        Assert.True(Ctl(f, "RadioButton8").Checked)
        Assert.True(Ctl(f, "CheckBox5").Checked)
        Assert.Equal("中中", f.Combobox2.Text)
        Assert.False(File.Exists("temp.txt"))
        f.Close()
    End Sub

    <Fact>
    Public Sub History_KeepsPhrasesNewestFirst()
        Dim strDir As String = NewFolder()
        Execute(Start(strDir, "cn3" & vbCrLf), "first")
        Dim f As Form1 = Start(strDir, "cn3" & vbCrLf)
        f.Combobox1.Text = "second"
        Ctl(f, "Button2").PerformClick()
        Assert.Equal({"second", "first"}, File.ReadAllLines("datein_ts.dat"))
        f = Start(strDir, "cn3" & vbCrLf)
        Assert.Equal({"second", "first"}, f.Combobox1.Items.Cast(Of String))
        ' Entering a phrase that is already in the history moves it to the front instead of adding
        ' a second copy.
        f.Combobox1.Text = "first"
        Ctl(f, "Button2").PerformClick()
        Assert.Equal({"first", "second"}, File.ReadAllLines("datein_ts.dat"))
    End Sub

End Class
