''' <summary>
''' The jobs that send: over TCP to a listener on 127.0.0.1, over COM to a socat pty.
''' </summary>
Public Class SendTests

    <Fact>
    Public Sub Tcp_ConnectsAndSendsThePacket()
        ' Both are disposed at the end, which closes the client and stops the listener.
        Using form = Start(), board As New TcpBoard()
            ConnectTcp(form, board)
            Assert.Equal("OK", form.Label14.Text)
            Assert.Equal("Подключён 127.0.0.1:" & board.Port, form.lbl_r.Text)
            Assert.True(form.Panel3.Enabled)

            form.Button2.PerformClick()
            Assert.Equal(Drawing.Color.Lime, form.b_tx.BackColor)
            ' Receive reads as many bytes as the expected text holds: 38 characters give (38 + 1)
            ' \ 3 = 13 bytes.
            Assert.Equal(form.txt.Text, board.Receive(form.txt.Text))
            form.TextBox1.Text = "Да"
            form.Button2.PerformClick()
            ' Two characters give two text bytes. The bytes on either side are unchanged.
            Assert.Equal("FF A0 01 02 00 00 C4 E0 00 FA FD", board.Receive(form.txt.Text))
            form.TextBox1.Text = ""
            form.Button2.PerformClick()
            ' Empty text adds no bytes, so a 9-byte packet follows.
            Assert.Equal("FF A0 01 02 00 00 00 FA FD", board.Receive("FF A0 01 02 00 00 00 FA FD"))

            ' The board drops the link: once a send fails, the next one connects again.
            board.Drop()
            ' A write can still succeed after the board closes its side, so Button2 is clicked
            ' again until the form reports the error.
            Assert.True(WaitUntil(Function()
                                      form.Button2.PerformClick()
                                      Return form.lbl_podkl.Text = "Проверьте IP адрес и порт!"
                                  End Function, 5))
            form.TextBox1.Text = "Да"
            ' Drop set client to Nothing, so Received accepts the connection this send makes
            ' again.
            form.Button2.PerformClick()
            Assert.Equal(form.txt.Text, board.Receive(form.txt.Text))

            ' Connecting to another IP and port sends there.
            Using other As New TcpBoard()
                ' A new connect points the sends at the second board's port.
                ConnectTcp(form, other)
                form.Button2.PerformClick()
                Assert.Equal(form.txt.Text, other.Receive(form.txt.Text))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Tcp_UnreachablePortIsReported()
        Using form = Start()
            Dim closed As New TcpListener(IPAddress.Loopback, 0)
            closed.Start()
            form.ip_adress.Text = "127.0.0.1"
            ' The listener only reserved a free port. Once it is stopped, nothing listens there,
            ' so the connect and send must fail.
            form.ip_port.Text = CType(closed.LocalEndpoint, IPEndPoint).Port
            closed.Stop()
            form.Button4.PerformClick()
            form.Button2.PerformClick()
            Assert.Equal("Проверьте IP адрес и порт!", form.lbl_podkl.Text)

            ' A malformed address is refused at connect time. Panel3 stays disabled and Button4 is
            ' usable again.
            form.ip_adress.Text = "127.0.0..1"
            form.Button4.PerformClick()
            Assert.Equal("IP устройств не найдено", form.Label14.Text)
            Assert.False(form.Panel3.Enabled)
            Assert.True(form.Button4.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Com_ConnectsSendsAndDisconnects()
        ' The board comes first, so the /dev/ttyUSB9 link exists before the form starts.
        Using board As New ComBoard(), form = Start()
            form.Btn_com.PerformClick()
            ' With no port chosen, Button12 leaves the port closed.
            form.Button12.PerformClick()
            Assert.Equal("Подключить", form.Button12.Text)
            Assert.False(form.Panel3.Enabled)

            form.COMPortsBox.Text = ComBoard.Port
            form.ComboBox10.SelectedIndex = 1
            form.Button12.PerformClick()
            Assert.Equal("Отключить", form.Button12.Text)
            Assert.Equal("COM порт подключен", form.lbl_r.Text)
            ' A successful connect stores the port name in config.ini.
            Assert.Contains("PORT=" & ComBoard.Port, IO.File.ReadAllText(IniPath))

            form.Button2.PerformClick()
            Assert.Equal("FF A0 01 02 00 00 D2 E5 F1 F2 00 FA FD", board.Receive(form.txt.Text))
            form.TextBox1.Text = ""
            form.Button2.PerformClick()
            Assert.Equal("FF A0 01 02 00 00 00 FA FD", board.Receive("FF A0 01 02 00 00 00 FA FD"))
            form.TextBox1.Text = StrDup(300, "Ж")
            form.Button2.PerformClick()
            ' A 300-character text is compared against txt's full length, so the whole packet has
            ' to arrive.
            Assert.Equal(form.txt.Text, board.Receive(form.txt.Text))

            ' The adapter is pulled out: a send and a new connect report it.
            board.Dispose()
            form.Button2.PerformClick()
            Assert.Equal("Проверьте COM порт!", form.lbl_podkl.Text)
            form.Button12.PerformClick()
            Assert.Equal("Подключить", form.Button12.Text)
            ' Line ends are normalised, so the empty PORT= line is found whichever newline the
            ' file uses.
            Assert.Contains("PORT=" & vbLf, IO.File.ReadAllText(IniPath).Replace(vbCr, ""))
            ' The label is reset so that the message checked next can only come from this connect
            ' attempt.
            form.lbl_podkl.Text = "-"
            form.Button12.PerformClick()
            Assert.Equal("Подключить", form.Button12.Text)
            Assert.Equal("Проверьте COM порт!", form.lbl_podkl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Button3_SendsTheSevenTestPackets()
        Using form = Start(), board As New TcpBoard()
            ConnectTcp(form, board)
            form.Ch_s.SelectedIndex = 0
            ' The seven packets must arrive in this order. Each Receive takes exactly its packet's
            ' length from the stream.
            form.Button3.PerformClick()
            For Each packet In {"FF A0 05 03 04 00 C2 CF C5 D0 C5 C4 00 FA FD",
                                "FF A0 05 04 0A 00 CD C0 C7 C0 C4 00 FA FD",
                                "FF A0 04 02 00 02 D1 DA C5 C7 C6 C0 C9 21 00 FA FD",
                                "FF A0 03 06 04 02 CE D1 D2 C0 CD CE C2 CA C0 00 FA FD",
                                "FF A0 02 07 00 04 CF F0 EE E5 E7 E6 E0 E9 F2 E5 00 FA FD",
                                "FF A0 01 05 10 0B CA CE CC CF C0 CD C8 DF 00 FA FD",
                                "FF A0 01 07 07 02 50 52 49 56 45 52 49 4F 01 FA FD"}
                Assert.Equal(packet, board.Receive(packet))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ScreenCommands_SendOnePacketEach()
        Using form = Start(), board As New TcpBoard()
            ConnectTcp(form, board)
            ' These text bytes are fixed per button and do not come from TextBox1.
            For Each screen In {New With {.Button = form.Button1, .Packet = "FF A0 01 02 00 00 72 65 73 65 74 00 FA FD"},
                                 New With {.Button = form.Button5, .Packet = "FF A0 01 02 00 00 63 6C 65 61 72 65 00 FA FD"},
                                 New With {.Button = form.Button7, .Packet = "FF A0 01 02 00 00 21 23 00 FA FD"},
                                 New With {.Button = form.Button8, .Packet = "FF A0 01 01 00 00 21 31 00 FA FD"},
                                 New With {.Button = form.Button9, .Packet = "FF A0 01 02 1D 00 21 31 00 FA FD"},
                                 New With {.Button = form.Button10, .Packet = "FF A0 01 03 1D 00 21 32 00 FA FD"}}
                screen.Button.PerformClick()
                Assert.Equal(screen.Packet, board.Receive(screen.Packet))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Button13_SendsBlankingAndTimer()
        Using form = Start(), board As New TcpBoard()
            ConnectTcp(form, board)
            form.Button13.PerformClick()
            ' Button13's packet is read by txt's length, so Button13 puts the packet in txt as
            ' well. Index 249 of ComboBox7 gives FA, one past the index.
            Assert.Equal("FF AA F0 01 14 FD", board.Receive(form.txt.Text))
            form.ComboBox8.SelectedIndex = 0
            form.ComboBox7.SelectedIndex = 249
            form.Button13.PerformClick()
            Assert.Equal("FF AA F0 00 FA FD", board.Receive(form.txt.Text))
        End Using
    End Sub

    <Fact>
    Public Sub BoardSettings_SendAndNewBaudClosesThePort()
        Using board As New ComBoard(), form = Start()
            form.Btn_com.PerformClick()
            form.COMPortsBox.Text = ComBoard.Port
            form.Button12.PerformClick()
            ' Changing one of these choices sends at once, with no Button2. The text's last byte
            ' is the index as an ASCII digit: 0, 1 and 2 give 30, 31 and 32.
            form.ComboBox9.SelectedIndex = 0
            Assert.Equal("FF A0 01 02 00 00 6E 65 77 2E 6D 61 74 72 30 00 FA FD", board.Receive(form.txt.Text))
            form.ComboBox12.SelectedIndex = 1
            Assert.Equal("FF A0 01 02 00 00 6E 65 77 2E 7A 61 73 74 31 00 FA FD", board.Receive(form.txt.Text))
            form.ComboBox11.SelectedIndex = 2
            Assert.Equal("FF A0 01 02 00 00 6E 65 77 2E 62 61 75 64 32 00 FA FD", board.Receive(form.txt.Text))
            ' The new rate is selected in ComboBox10, and the port is left closed.
            Assert.Equal("38400", form.ComboBox10.Text)
            Assert.Equal("Подключить", form.Button12.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddressCommands_SendAndSelectTheNewAddress()
        Using form = Start(), board As New TcpBoard()
            ConnectTcp(form, board)
            ' With cmb_adres2 empty Button16 sends nothing. Otherwise its bytes would come first,
            ' ahead of Button2's packet read next.
            form.Button16.PerformClick()
            form.Button2.PerformClick()
            Assert.Equal("FF A0 01 02 00 00 D2 E5 F1 F2 00 FA FD", board.Receive(form.txt.Text))

            form.cmb_adres2.Text = "A5"
            form.Button16.PerformClick()
            ' A5 is sent as the single byte A5, and cmb_adres then takes the new address.
            Assert.Equal("FF A0 02 03 00 00 6E 65 77 2E 61 64 72 A5 00 FA FD", board.Receive(form.txt.Text))
            Assert.Equal("A5", form.cmb_adres.Text)
            form.Button15.PerformClick()
            Assert.Equal("FF AA 02 03 00 00 72 65 73 2E 61 64 72 00 FA FD", board.Receive(form.txt2.Text))
            form.Button14.PerformClick()
            Assert.Equal("FF AA 02 03 00 00 73 65 65 2E 61 64 72 00 FA FD", board.Receive(form.txt2.Text))
            form.Button19.PerformClick()
            ' txt now starts FF A5 because its second byte follows cmb_adres.
            Assert.Equal("FF A5 02 03 00 00 72 65 73 2E 64 65 66 00 FA FD", board.Receive(form.txt.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Button18_CopiesThePacket()
        Using form = Start(), board As New TcpBoard()
            ConnectTcp(form, board)
            ' Button18 puts txt's text on the clipboard.
            form.Button18.PerformClick()
            Assert.Equal("FF A0 01 02 00 00 D2 E5 F1 F2 00 FA FD", Clipboard.GetText())
        End Using
    End Sub
End Class
