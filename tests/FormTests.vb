''' <summary>
''' The jobs that need no link: start, settings, choosing the link, composing, the protocol window.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub Load_FillsEveryListAndThePacket()
        ' Start deletes config.ini first, so every value checked here is the form's default rather
        ' than a leftover setting.
        Using form = Start()
            Assert.NotNull(form.Icon)
            Assert.Equal(250, form.cmb_yark.Items.Count)
            Assert.Equal(250, form.ComboBox7.Items.Count)
            ' The ComboBox3 and ComboBox2 counts follow the row and column choices; these counts
            ' hold only with no config.ini.
            Assert.Equal(33, form.ComboBox3.Items.Count)
            Assert.Equal(71, form.ComboBox2.Items.Count)
            Assert.Equal("Тест", form.TextBox1.Text)
            ' txt's second byte follows the chosen address (A0 here, A3 with Adres=3). txt2 has AA
            ' in that place and is otherwise the same packet.
            Assert.Equal("FF A0 01 02 00 00 D2 E5 F1 F2 00 FA FD", form.txt.Text)
            Assert.Equal("FF AA 01 02 00 00 D2 E5 F1 F2 00 FA FD", form.txt2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_AreReadAtLoadAndWrittenAtClosing()
        ' clsIni splits on vbLf through ReadAllLines, so a file written with bare line feeds is
        ' read key by key.
        Dim form = Start("[FORM]" & vbLf & "TEXT=Привет" & vbLf & "Yark=4" & vbLf & "Adres=3" & vbLf & "Color=5" & vbLf &
                         "Font=2" & vbLf & "X=12" & vbLf & "Y=7" & vbLf & "Stat=1" & vbLf & "Left=120" & vbLf & "Top=90" & vbLf &
                         "Kontroller=0" & vbLf & "Strok=2" & vbLf & "Ryad=3" & vbLf)
        ' Each setting lands in one byte. Adres=3 gives A3. Font=2 and Color=5 give 03 and 06
        ' (index plus one). X=12 and Y=7 give 0C and 07, then come the text bytes. Stat=1 gives 01
        ' and Yark=4 gives 05.
        Assert.Equal("FF A3 03 06 0C 07 CF F0 E8 E2 E5 F2 01 05 FD", form.txt.Text)
        Assert.Equal(New Drawing.Point(120, 90), form.Location)
        Assert.Equal(0, form.ComboBox4.SelectedIndex)
        Assert.Equal(53, form.ComboBox3.Items.Count)
        Assert.Equal(151, form.ComboBox2.Items.Count)

        ' Strok=0 is expected after ComboBox5 goes to index 0, and Left=120 stays because the form
        ' was never moved.
        form.TextBox1.Text = "Стоп"
        form.cmb_yark.SelectedIndex = 9
        form.ComboBox5.SelectedIndex = 0
        form.ip_adress.Text = "127.0.0.5"
        form.ip_port.Text = "2424"
        form.Close()
        Dim ini = IO.File.ReadAllText(IniPath)
        Assert.Contains("TEXT=Стоп", ini)
        Assert.Contains("Yark=9", ini)
        Assert.Contains("Strok=0", ini)
        Assert.Contains("Left=120", ini)

        ' A plain New Form1 keeps the config.ini written at closing, where Start would delete it.
        ' Y=7 still fits the 13 rows that Strok=0 leaves.
        Using again As New Form1()
            again.Show()
            Assert.Equal("FF A3 03 06 0C 07 D1 F2 EE EF 01 0A FD", again.txt.Text)
            Assert.Equal(13, again.ComboBox3.Items.Count)
            Assert.Equal("127.0.0.5", again.ip_adress.Text)
            Assert.Equal("2424", again.ip_port.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LinkButtons_SwitchThePanels()
        Using form = Start()
            form.Btn_com.PerformClick()
            Assert.True(form.Pan_Com.Visible)
            Assert.False(form.Pan_TCP.Visible)
            Assert.Equal("Выбрано подключение по COM порту", form.lbl_podkl.Text)
            Assert.Equal("COM порт отключен", form.lbl_r.Text)

            form.Btn_tcp.PerformClick()
            Assert.False(form.Pan_Com.Visible)
            Assert.True(form.Pan_TCP.Visible)
            Assert.Equal("Выбрано подключение по TCP/IP", form.lbl_podkl.Text)
            ' Panel3 stays disabled while no link is made. SendTests sees it enabled after a TCP
            ' connect.
            Assert.False(form.Panel3.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Fields_ComposeThePacket()
        Using form = Start()
            form.ComboBox5.SelectedIndex = 2
            form.ComboBox6.SelectedIndex = 5
            Assert.Equal(52, form.ComboBox3.Items.Cast(Of Object).Last())
            Assert.Equal(230, form.ComboBox2.Items.Cast(Of Object).Last())

            form.cmb_adres.SelectedIndex = 2
            form.ComboBox1.SelectedIndex = 3
            form.cmb_color.SelectedIndex = 6
            form.ComboBox2.SelectedIndex = 230
            form.ComboBox3.SelectedIndex = 52
            form.cmb_stat.SelectedIndex = 1
            form.cmb_yark.SelectedIndex = 4
            form.TextBox1.Text = "Ёж A"
            ' The text goes in one byte per character, Cyrillic and Latin alike. Yark index 4
            ' gives 05, like Yark=4 from config.ini.
            Assert.Equal("FF A2 04 07 E6 34 A8 E6 20 41 01 05 FD", form.txt.Text)
            Assert.Equal("FF AA 04 07 E6 34 A8 E6 20 41 01 05 FD", form.txt2.Text)
            form.TextBox1.Text = vbTab
            ' A tab is passed through unchanged as 09.
            Assert.Equal("FF A2 04 07 E6 34 09 01 05 FD", form.txt.Text)

            ' Fewer rows and columns than the saved Y and X select the last Y and X.
            IO.File.WriteAllText(IniPath, "[FORM]" & vbLf & "X=230" & vbLf & "Y=52" & vbLf)
            ' Changing the row or column choice reselects X and Y from config.ini, which is why
            ' the file is rewritten first. With both choices at index 0 the lists end at 30 and
            ' 12, hence 1E 0C.
            form.ComboBox5.SelectedIndex = 0
            form.ComboBox6.SelectedIndex = 0
            Assert.Equal("FF AA 04 07 1E 0C 09 01 05 FD", form.txt2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Button6_OpensTheProtocolWindow()
        Using form = Start()
            ' PerformClick raises Click only for a control that can be selected, so the button is
            ' made visible first.
            form.Button6.Visible = True
            form.Button6.PerformClick()
            Dim protocol = Application.OpenForms.OfType(Of Frm_protokol)().Single()
            Assert.True(protocol.Visible)
            Assert.Equal("Протокол", protocol.Text)
            form.Close()
            ' Closing the main form hides the protocol window too.
            Assert.False(protocol.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Ini_GivesDefaultsAndKeepsOtherLines()
        Dim path = IO.Path.GetTempFileName()
        ' GetTempFileName creates the file, so it is deleted to reach the missing-file path, where
        ' the default comes back.
        IO.File.Delete(path)
        Dim ini As New clsIni(path)
        Assert.Equal("d", ini.GetString("FORM", "X", "d"))

        ini.WriteString("FORM", "X", "1")
        IO.File.AppendAllText(path, "[OTHER]" & vbLf & "Y=5" & vbLf)
        ' The section matches [FORM] without regard to case. Since y is not in it, FindKey gives
        ' the index past X=1, and y=2 goes in there, before [OTHER], in the case given.
        ini.WriteString("form", "y", "2")
        ini.WriteString("FORM", "X", "3")
        ini.WriteString("NEW", "X", "4")
        Assert.Equal({"[FORM]", "X=3", "y=2", "[OTHER]", "Y=5", "[NEW]", "X=4"}, IO.File.ReadAllLines(path))
        Assert.Equal("5", ini.GetString("OTHER", "Y", "d"))
        ' X exists only under [FORM], and FindKey matches keys only inside the named section, so
        ' the default is returned.
        Assert.Equal("d", ini.GetString("OTHER", "X", "d"))
        Assert.Equal("d", ini.GetString("NONE", "X", "d"))
        IO.File.Delete(path)
    End Sub
End Class
