' Builds hex packets for an LED text display from the form's controls and sends them over a serial
' port or a TCP socket. Each field control's handler stores its value as hex text in an mf_ field
' and calls chisla, which rebuilds the addressed packet in txt and, through chisla2, the AA packet
' in txt2. Sending goes through Get_COM or Get_COM2, which copy a packet into TextString and pass
' it to Send_Com or send_tcp according to Podkl, set by the COM connect button or the ping check.
' Macro buttons set the fields, then the text, then click Button2, so each packet is complete
' before it is sent. Settings persist in config.ini and the registry between Form1_Load and
' FormClosing.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Net.Sockets
Public Class Form1

    ''' <summary>
    ''' Runs seconds·100 + 1 iterations of a 1 ms sleep, pumping messages after each, so the form
    ''' keeps painting and handling input while a macro waits; 2 gives 201 iterations.
    ''' </summary>
    Sub Snooze(ByVal seconds As Integer)
        For i As Integer = 0 To seconds * 100
            System.Threading.Thread.Sleep(1)
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Settings file in the application folder; read in Form1_Load and the X/Y list handlers,
    ''' written in FormClosing and when the COM port connects or disconnects.
    ''' </summary>
    ReadOnly objIniFile As New clsIni(Application.StartupPath + "\config.ini")

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Here + binds before &, so the hex digit gets 1 added and is then prefixed with "0":
        ' index 0 gives "01", index 4 gives "05".
        mf_font = "0" & Hex(ComboBox1.SelectedIndex) + 1
        chisla()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The list text is the decimal coordinate; a one-digit hex result is zero-padded to a full
        ' byte, so 5 gives "05" and 29 gives "1D".
        If Len(Hex(ComboBox2.Text)) = 1 Then
            mf_pozX = "0" & Hex(ComboBox2.Text)
        Else
            mf_pozX = Hex(ComboBox2.Text)
        End If
        chisla()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If Len(Hex(ComboBox3.Text)) = 1 Then
            mf_pozY = "0" & Hex(ComboBox3.Text)
        Else
            mf_pozY = Hex(ComboBox3.Text)
        End If
        chisla()
    End Sub

    Private Sub cmb_stat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_stat.SelectedIndexChanged
        ' The status index goes to hex without the +1 used for font and colour: index 1 gives
        ' "01".
        mf_stat = "0" & Hex(cmb_stat.SelectedIndex)
        chisla()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' One-shot: the transmit indicator that a send turns green goes white on the first tick.
        Timer1.Enabled = 0
        Me.b_tx.BackColor = Color.White
    End Sub

    Private Sub cmb_color_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_color.SelectedIndexChanged
        mf_color = "0" & Hex(cmb_color.SelectedIndex) + 1
        chisla()
    End Sub

    ''' <summary>
    ''' Plays a fixed sequence of seven messages, pausing Ch_s seconds between them. Each step sets
    ''' the fields first, whose handlers rebuild txt, then the text, whose change handler re-encodes
    ''' it, and only then clicks Button2, so each packet carries that step's values.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim mTimer As Long = 300

        ComboBox1.SelectedIndex = 4
        ComboBox2.SelectedIndex = 4
        ComboBox3.SelectedIndex = 0
        cmb_color.SelectedIndex = 2
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "ВПЕРЕД"
        Button2.PerformClick()

        Call Snooze(Ch_s.Text)
        ComboBox1.SelectedIndex = 4
        ComboBox2.SelectedIndex = 10
        ComboBox3.SelectedIndex = 0
        cmb_color.SelectedIndex = 3
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "НАЗАД"
        Button2.PerformClick()

        Call Snooze(Ch_s.Text)
        ComboBox1.SelectedIndex = 3
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 2
        cmb_color.SelectedIndex = 1
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "СЪЕЗЖАЙ!"
        Button2.PerformClick()

        Call Snooze(Ch_s.Text)
        ComboBox1.SelectedIndex = 2
        ComboBox2.SelectedIndex = 4
        ComboBox3.SelectedIndex = 2
        cmb_color.SelectedIndex = 5
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "ОСТАНОВКА"
        Button2.PerformClick()

        Call Snooze(Ch_s.Text)
        ComboBox1.SelectedIndex = 1
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 4
        cmb_color.SelectedIndex = 6
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "Проезжайте"
        Button2.PerformClick()

        Call Snooze(Ch_s.Text)
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 16
        ComboBox3.SelectedIndex = 11
        cmb_color.SelectedIndex = 4
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "КОМПАНИЯ"
        Button2.PerformClick()

        ' The last step keeps the font chosen in the previous step and switches status to index 1.
        Call Snooze(Ch_s.Text)
        ComboBox2.SelectedIndex = 7
        ComboBox3.SelectedIndex = 2
        cmb_color.SelectedIndex = 6
        cmb_stat.SelectedIndex = 1
        TextBox1.Text = "PRIVERIO"
        Button2.PerformClick()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Button4.Enabled = 0
        ' Drops any open client, so send_tcp opens a new one to the address now in the boxes.
        If Not IsNothing(tc) Then tc.Close()
        tc = Nothing
        ' Ping only checks that the host answers; no TCP connection is made until the first send.
        ' The call blocks the form, and Button4 stays disabled meanwhile. A host that can't be
        ' resolved counts as not answering.
        Dim otvet As Boolean
        Try
            otvet = My.Computer.Network.Ping(ip_adress.Text)
        Catch ex As Exception
        End Try
        If otvet Then
            Panel3.Enabled = 1
            Label14.Text = "OK"
            Podkl = "tcp"
            lbl_r.Text = "Подключён " & ip_adress.Text & ":" & ip_port.Text
            lbl_r.ForeColor = Color.Blue
        Else
            Panel3.Enabled = 0
            Label14.Text = "IP устройств не найдено"
            Podkl = ""
        End If
        Button4.Enabled = 1
        Pan_TCP.Enabled = 1
    End Sub

    ''' <summary>
    ''' Loop counter shared by the list-filling loops, Send_Com and Form1_Load.
    ''' </summary>
    Dim f As Long
    Dim s_start As Byte
    ''' <summary>
    ''' Set to 1 while Button12 has the port open; Send_Com writes only then.
    ''' </summary>
    Dim on_com As Byte

    ''' <summary>
    ''' Highest coordinate for the current panel count; ComboBox5 and ComboBox6 each overwrite it
    ''' before filling their list.
    ''' </summary>
    Dim TT As Long
    ''' <summary>
    ''' For n rows, TT = 12 + 20·(n−1), so 3 gives 52, and the Y choices run 0..TT. Each item equals
    ''' its index, so SelectedIndex is the Y value itself. Clearing the list drops the selection, so
    ''' the saved Y is applied again; a saved Y beyond TT selects TT.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ComboBox3.Items.Clear()
        Select Case ComboBox5.Text
            Case 1
                TT = 12
            Case 2
                TT = 32
            Case 3
                TT = 52
            Case 4
                TT = 72
            Case 5
                TT = 92
            Case 6
                TT = 112
            Case 7
                TT = 132
            Case 8
                TT = 152
            Case 9
                TT = 172
            Case 10
                TT = 192
        End Select
        For f = 0 To TT
            ComboBox3.Items.Add(f)
        Next f
        ComboBox3.SelectedIndex = Math.Min(CLng(objIniFile.GetString("FORM", "Y", 0)), TT)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Sends the word as the text field of an ordinary packet, with the current font, colour,
        ' position and status.
        TextBox1.Text = "reset"
        Button2.PerformClick()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        TextBox1.Text = "cleare"
        Button2.PerformClick()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        TextBox1.Text = "!#"

        Button2.PerformClick()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        cmb_stat.SelectedIndex = 0
        ' Status, X and colour are set before the text so the packet is rebuilt with them; Y and
        ' font keep their current values.
        ComboBox2.SelectedIndex = 0
        cmb_color.SelectedIndex = 0
        TextBox1.Text = "!1"

        Button2.PerformClick()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        cmb_stat.SelectedIndex = 0
        ComboBox2.SelectedIndex = 29
        cmb_color.SelectedIndex = 1
        TextBox1.Text = "!1"

        Button2.PerformClick()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        cmb_stat.SelectedIndex = 0
        ComboBox2.SelectedIndex = 29
        cmb_color.SelectedIndex = 2
        TextBox1.Text = "!2"

        Button2.PerformClick()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Application.Restart()
    End Sub

    Private Sub Btn_com_Click(sender As Object, e As EventArgs) Handles Btn_com.Click
        ' Shows the COM panel in the TCP panel's place; Panel3 stays disabled until Button12 opens
        ' the port.
        Pan_Com.Visible = 1
        Pan_TCP.Visible = 0
        Btn_com.Enabled = 0
        Btn_tcp.Enabled = 1
        lbl_podkl.Text = "Выбрано подключение по COM порту"
        Panel3.Enabled = 0
        lbl_r.Text = "-"
        Pan_Com.Left = 314
        Pan_Com.Top = 12
        lbl_r.Text = "COM порт отключен"
        lbl_r.ForeColor = Color.Red
    End Sub

    Private Sub COMPortsBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles COMPortsBox.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same for X: n gives TT = 30 + 40·(n−1), so 2 gives 70. The X choices run 0..TT and each
    ''' index equals its X value; a saved X beyond TT selects TT.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ComboBox2.Items.Clear()
        Select Case ComboBox6.Text
            Case 1
                TT = 30
            Case 2
                TT = 70
            Case 3
                TT = 110
            Case 4
                TT = 150
            Case 5
                TT = 190
            Case 6
                TT = 230
        End Select
        For f = 0 To TT
            ComboBox2.Items.Add(f)
        Next f
        ComboBox2.SelectedIndex = Math.Min(CLng(objIniFile.GetString("FORM", "X", 0)), TT)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' The button caption holds the connection state: Подключить opens the port, the other
        ' caption closes it.
        If COMPortsBox.Text = "" Then Exit Sub
        If Button12.Text = "Подключить" Then
            SerialPort1.PortName = Me.COMPortsBox.Text
            SerialPort1.BaudRate = ComboBox10.Text
            Try
                ' On failure the caption, on_com and Podkl stay as they were, so the form remains
                ' disconnected.
                SerialPort1.Open()
            Catch ex As Exception
                lbl_podkl.Text = "Проверьте COM порт!"
                Exit Sub
            End Try
            Button12.Text = "Отключить"
            on_com = 1

            Podkl = "com"
            Button2.Enabled = 1
            Button4.Enabled = 1
            COMPortsBox.Enabled = 0
            ComboBox10.Enabled = 0

            lbl_r.Text = "COM порт подключен"
            lbl_r.ForeColor = Color.Blue

            ' The saved port is offered again on the next start; disconnecting clears it.
            objIniFile.WriteString("FORM", "PORT", COMPortsBox.Text)
            Panel3.Enabled = 1
        Else
            Button12.Text = "Подключить"
            SerialPort1.Close()
            on_com = 0
            COMPortsBox.Enabled = 1
            Button2.Enabled = 0
            Button4.Enabled = 0
            ComboBox10.Enabled = 1
            lbl_r.Text = "COM порт отключен"
            lbl_r.ForeColor = Color.Red
            objIniFile.WriteString("FORM", "PORT", "")
            Panel3.Enabled = 0
            Podkl = ""

        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Frm_protokol.Show()
    End Sub

    Private Sub Btn_tcp_Click(sender As Object, e As EventArgs) Handles Btn_tcp.Click
        Pan_Com.Visible = 0
        Pan_TCP.Visible = 1
        Btn_com.Enabled = 1
        Btn_tcp.Enabled = 0
        lbl_podkl.Text = "Выбрано подключение по TCP/IP"
        Panel3.Enabled = 0
        lbl_r.Text = "-"
        Pan_TCP.Left = 314
        Pan_TCP.Top = 12

        lbl_r.Text = "-"

        lbl_r.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Builds a speed/type packet straight into txt, outside chisla; with type index 1 and speed 20
    ''' it reads "FF AA F0 01 14 FD". Get_COM then sends txt, and the next chisla call overwrites
    ''' it.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If ComboBox8.SelectedIndex = 0 Then
            mf_type = "00"
        End If
        If ComboBox8.SelectedIndex = 1 Then
            mf_type = "01"
        End If
        If Len(Hex(ComboBox7.Text)) = 1 Then
            mf_speed = "0" & Hex(ComboBox7.Text)
        Else
            mf_speed = Hex(ComboBox7.Text)
        End If
        txt.Text = "FF AA F0 " & mf_type & " " & mf_speed & " FD"

        TextString = "FF AA F0 " & mf_type & " " & mf_speed & " FD"
        Me.b_tx.BackColor = Color.Lime
        Timer1.Enabled = 1

        Get_COM()

    End Sub
    'добавление нового адреса
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        If cmb_adres2.Text = "" Then Exit Sub

        ComboBox1.SelectedIndex = 1
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        cmb_color.SelectedIndex = 2
        cmb_stat.SelectedIndex = 0
        ' cmb_adres2 holds hex digits; HexToString turns each pair into a character, and the text
        ' change handler encodes it back, so "0A" reaches the packet as byte 0A after the
        ' "new.adr" bytes.
        TextBox1.Text = "new.adr" & HexToString(cmb_adres2.Text)

        Button2.PerformClick()
        ' Set after sending, so that command still goes to the old address and later packets use
        ' the new one.
        cmb_adres.Text = cmb_adres2.Text
        Exit Sub
    End Sub

    Private Sub cmb_adres_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_adres.SelectedIndexChanged
        chisla()
    End Sub

    'сбрасывание адреса
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Sent through Get_COM2, which uses txt2 with AA in the address position instead of the
        ' selected address.
        ComboBox1.SelectedIndex = 1
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        cmb_color.SelectedIndex = 2
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "res.adr"
        'отправляем команду
        Get_COM2()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ComboBox1.SelectedIndex = 1
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        cmb_color.SelectedIndex = 2
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "see.adr"
        'отправляем команду
        Get_COM2()
    End Sub


    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click

        Try
            System.Diagnostics.Process.Start("USR-M4-V2.3.4.102.exe")

        Catch ex As Exception
            lbl_podkl.Text = "Не найден USR-M4-V2.3.4.102.exe"
        End Try
    End Sub

    Private Sub ComboBox9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox9.SelectedIndexChanged
        ' The command ends with the index as decimal digits; in Form1_Load this fires before any
        ' link exists, so Get_COM sends nothing then.
        TextBox1.Text = "new.matr" & ComboBox9.SelectedIndex

        Button2.PerformClick()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Clipboard.Clear()
        Clipboard.SetText(txt.Text)
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox11.SelectedIndexChanged

        ' Tells the device its new baud index over the current link, then copies the rate to
        ' ComboBox10 and clicks Button12 once; with the port open that click closes it, and the
        ' next Подключить opens it at the new rate.
        TextBox1.Text = "new.baud" & ComboBox11.SelectedIndex
        Button2.PerformClick()
        ComboBox10.Text = ComboBox11.Text
        Button12.PerformClick()

    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        TextBox1.Text = "new.zast" & ComboBox12.SelectedIndex
        Button2.PerformClick()
    End Sub


    Private Sub Cmb_adres2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_adres2.SelectedIndexChanged

    End Sub

    Private Sub cmb_yark_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_yark.SelectedIndexChanged
        ' The list holds 1..250, so 250 gives "FA" and 7 gives "07".
        If Len(Hex(cmb_yark.Text)) = 1 Then
            mf_yark = "0" & Hex(cmb_yark.Text)
        Else
            mf_yark = Hex(cmb_yark.Text)
        End If
        chisla()
    End Sub
    Public Sub Get_COM()
        ' Sends txt as chisla or Button13 last built it; with Podkl unset only the indicator
        ' flashes.
        TextString = txt.Text
        Me.b_tx.BackColor = Color.Lime
        Timer1.Enabled = 1
        If Podkl = "tcp" Then
            send_tcp()

        ElseIf Podkl = "com" Then
            Send_Com(TextString)
        End If
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        ComboBox1.SelectedIndex = 1
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        cmb_color.SelectedIndex = 2
        cmb_stat.SelectedIndex = 0
        TextBox1.Text = "res.def"

        Button2.PerformClick()
    End Sub
    Public Sub Get_COM2()
        TextString = txt2.Text
        Me.b_tx.BackColor = Color.Lime
        Timer1.Enabled = 1
        If Podkl = "tcp" Then

            send_tcp()

        ElseIf Podkl = "com" Then

            Send_Com(TextString)
        End If
    End Sub

    Public Sub Send_Com(ByVal Txt As String)

        If on_com = 1 Then
            Me.b_tx.BackColor = Color.SpringGreen
            Timer1.Enabled = 1
            ' A packet of n bytes has 3n − 1 characters, and storing the quotient in an Integer
            ' rounds it to n: "FF 01 FD" has 8 characters, 8/3 ≈ 2.67 becomes 3.
            L_count = Len(Txt) / 3
            ' Bytes gets L_count + 1 slots; only the first L_count go to the port.
            ReDim Bytes(L_count)

            G = 0
            ' f runs 1, 4, 7…, the start of each two-digit group.
            For f = 1 To Len(Txt) Step 3
                ' Each "XX " group becomes one byte through the "&H" literal conversion. Bytes
                ' is sized to the packet above.
                Bytes(G) = "&H" & (Mid(Txt, f, 2))
                G = G + 1
            Next f
            Try
                SerialPort1.Write(Bytes, 0, L_count)
            Catch ex As Exception
                lbl_podkl.Text = "Проверьте COM порт!"
            End Try

        End If


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call Get_COM()
    End Sub

    Public Sub send_tcp()
        Dim hexStringBytes() As String = TextString.Split(" ")
        ' The upper bound equals the token count, so the array has one spare slot, and the write
        ' of Length − 1 bytes sends just the tokens: "FF 01 FD" writes 3 bytes.
        Dim HexArray(hexStringBytes.Length) As Byte
        For i As Integer = 0 To hexStringBytes.Length - 1
            HexArray(i) = Convert.ToByte(hexStringBytes(i), 16)
        Next
        Try
            ' The client is created on the first send after Подключить and after a failed send, and
            ' reused for every other one.
            If IsNothing(tc) Then tc = New TcpClient(ip_adress.Text, ip_port.Text)

            Dim nwt As NetworkStream = tc.GetStream
            nwt.Write(HexArray, 0, HexArray.Length - 1)
            nwt.Flush()

        Catch ex As Exception
            lbl_podkl.Text = "Проверьте IP адрес и порт!"
            ' Closing and clearing the client makes the next send reconnect from scratch.
            If Not IsNothing(tc) Then tc.Close()
            tc = Nothing

            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Asc uses the system's ANSI code page, so characters such as Cyrillic become single bytes
    ''' whose values depend on that code page.
    ''' </summary>
    Public Function StringToHex(ByVal text As String) As String
        For i As Integer = 0 To text.Length - 1
            ' Each character becomes its Asc code in two upper-case hex digits followed by a space:
            ' "AB" gives "41 42 ".
            StringToHex += Asc(text.Substring(i, 1)).ToString("x2").ToUpper()
            StringToHex += " "
        Next
        Try
            ' Trims the trailing space. For empty input the result is still Nothing, the negative
            ' length makes Mid throw, and the catch leaves Nothing.
            StringToHex = Mid(StringToHex, 1, Len(StringToHex) - 1)
        Catch ex As Exception
        End Try
    End Function

''' <summary>
''' Each field holds one packet field as hex text, set by its control's handler and read by chisla
''' and chisla2; mf_counts holds all the text bytes, and only Button13 uses mf_type and mf_speed.
''' </summary>
Dim mf_color As String
Dim mf_yark As String
Dim mf_type As String
Dim mf_speed As String
Dim mf_stat As String
Dim mf_font As String
Dim mf_pozX As String
Dim mf_pozY As String
Dim mf_counts As String
Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Every text change re-encodes the whole text and rebuilds both packets.
        TextBox2.Text = StringToHex(TextBox1.Text)
        mf_counts = TextBox2.Text
        chisla()
    End Sub
    Dim ports As String
    Dim SpaceCount As Byte = 0
    Dim LookUpTable As String = "0123456789ABCDEF"
    Dim RXArray(2048) As Char
    Dim RXCnt As Integer

    ''' <summary>
    ''' Opened and closed only by Button12; its write timeout is set in Form1_Load.
    ''' </summary>
    Private WithEvents SerialPort1 As New System.IO.Ports.SerialPort
    Public TextString As String

    Dim tc As TcpClient
    ''' <summary>
    ''' Selects the transport in Get_COM and Get_COM2: "com" after Button12 connects, "tcp" after a
    ''' successful ping, empty or unset otherwise.
    ''' </summary>
    Dim Podkl As String
    ''' <summary>
    ''' Send buffer, re-dimensioned to each packet in Send_Com.
    ''' </summary>
    Dim Bytes(100) As Byte
    Dim G As Integer
    Dim L_count As Integer

    ''' <summary>
    ''' Packet layout: FF, address, font, colour, X, Y, one byte per text character, status,
    ''' brightness, FD. Empty text leaves no empty slot, so the packet has no text bytes. Fields not
    ''' yet set during startup leave empty slots between spaces until Form1_Load has set them all.
    ''' </summary>
    Public Sub chisla()
        txt.Text = Replace("FF " & cmb_adres.Text & " " & mf_font & " " & mf_color & " " & mf_pozX & " " & mf_pozY & " " & mf_counts & " " & mf_stat & " " & mf_yark & " FD", "  ", " ")
        chisla2()
    End Sub


    Public Sub chisla2()
        ' Same layout with AA in the address position, sent by Get_COM2.
        txt2.Text = Replace("FF AA " & mf_font & " " & mf_color & " " & mf_pozX & " " & mf_pozY & " " & mf_counts & " " & mf_stat & " " & mf_yark & " FD", "  ", " ")
    End Sub


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ComboBox5 and ComboBox6 fill the Y and X lists, and their handlers select the saved
        ' coordinates, before the other fields are restored.
        ComboBox4.SelectedIndex = objIniFile.GetString("FORM", "Kontroller", 1)
        ComboBox5.SelectedIndex = objIniFile.GetString("FORM", "Strok", 1)
        ComboBox6.SelectedIndex = objIniFile.GetString("FORM", "Ryad", 1)
        ComboBox10.SelectedIndex = 0
        ' Setting ComboBox12 and ComboBox9 runs their handlers, which click Button2; Podkl is
        ' still unset, so nothing is sent.
        ComboBox12.SelectedIndex = 0

        ComboBox9.SelectedIndex = 2
        Ch_s.SelectedIndex = 1
        For Each Port In My.Computer.Ports.SerialPortNames
            COMPortsBox.Items.Add(Port)
        Next Port
        ' A write that can't finish within 2 seconds throws, and Send_Com's catch reports it.
        SerialPort1.WriteTimeout = 2000

        ip_adress.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\InfoSend-TCP", "IP", "192.168.1.77")
        ip_port.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\InfoSend-TCP", "port", "23")
        ' Registry.GetValue returns Nothing when the key itself is missing, and Nothing equals ""
        ' in VB, so this fallback covers both a missing key and an empty value.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\InfoSend-TCP", "IP", "192.168.1.78") = "" Then ip_adress.Text = "192.168.1.78"
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\InfoSend-TCP", "port", "23") = "" Then ip_port.Text = "23"

        Me.Top = objIniFile.GetString("FORM", "Top", 200)
        Me.Left = objIniFile.GetString("FORM", "Left", 200)
        ' Index i shows value i + 1 in both lists.
        For f = 1 To 250
            cmb_yark.Items.Add(f)
            ComboBox7.Items.Add(f)
        Next f
        COMPortsBox.Sorted = 1
        COMPortsBox.Text = objIniFile.GetString("FORM", "PORT", "")

        TextBox1.Text = objIniFile.GetString("FORM", "TEXT", "Тест")
        ' Default index 249 selects brightness 250, which becomes "FA".
        cmb_yark.SelectedIndex = objIniFile.GetString("FORM", "Yark", 249)
        cmb_adres.SelectedIndex = objIniFile.GetString("FORM", "Adres", 0)
        cmb_color.SelectedIndex = objIniFile.GetString("FORM", "Color", 1)
        ComboBox1.SelectedIndex = objIniFile.GetString("FORM", "Font", 0)
        cmb_stat.SelectedIndex = objIniFile.GetString("FORM", "Stat", 0)


        ' TextChanged fires only when the value changes, so these lines cover a saved text equal
        ' to the text already in the box.
        TextBox2.Text = StringToHex(TextBox1.Text)
        mf_counts = TextBox2.Text

        ComboBox8.SelectedIndex = 1
        ' Index 19 is speed 20, sent as "14".
        ComboBox7.SelectedIndex = 19

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Form1_Load reads these back, with fallbacks for missing or empty values.
        My.Computer.Registry.CurrentUser.CreateSubKey("Software\InfoSend-TCP").SetValue("IP", ip_adress.Text)
        My.Computer.Registry.CurrentUser.CreateSubKey("Software\InfoSend-TCP").SetValue("port", ip_port.Text)

        objIniFile.WriteString("FORM", "TEXT", TextBox1.Text)
        ' Indices, not values, are saved; Form1_Load restores them by index, and X and Y through
        ' the list handlers, clamped to TT.
        objIniFile.WriteString("FORM", "Yark", cmb_yark.SelectedIndex)
        objIniFile.WriteString("FORM", "Adres", cmb_adres.SelectedIndex)
        objIniFile.WriteString("FORM", "Color", cmb_color.SelectedIndex)
        objIniFile.WriteString("FORM", "Font", ComboBox1.SelectedIndex)
        objIniFile.WriteString("FORM", "X", ComboBox2.SelectedIndex)
        objIniFile.WriteString("FORM", "Y", ComboBox3.SelectedIndex)
        objIniFile.WriteString("FORM", "Stat", cmb_stat.SelectedIndex)
        objIniFile.WriteString("FORM", "Left", Me.Left)
        objIniFile.WriteString("FORM", "Top", Me.Top)
        objIniFile.WriteString("FORM", "Kontroller", ComboBox4.SelectedIndex)
        objIniFile.WriteString("FORM", "Strok", ComboBox5.SelectedIndex)
        objIniFile.WriteString("FORM", "Ryad", ComboBox6.SelectedIndex)
        Frm_protokol.Close()

    End Sub

    ''' <summary>
    ''' Reads two hex digits at a time into one character through Chr; a trailing odd digit is
    ''' ignored, so "0A1" gives Chr(10) only, and empty input gives an empty string.
    ''' </summary>
    Public Function HexToString(ByVal hex As String) As String
        Dim text = New StringBuilder(hex.Length \ 2)
        For i = 0 To hex.Length - 2 Step 2
            text.Append(Chr(Convert.ToByte(hex.Substring(i, 2), 16)))
        Next
        Return text.ToString()
    End Function

    Public Delegate Sub SetTextCallback(ByVal [text] As String)
    Public Delegate Sub myDelegate()
End Class
