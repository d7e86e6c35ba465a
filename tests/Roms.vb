''' <summary>
''' ROM images and cassette files made by the tests: a LoROM or HiROM header with its title, map,
''' sizes, maker &amp;H33 with a game code, and a right checksum.
''' </summary>
Friend Module Roms

    Public Function Rom(title As String, size As Integer, Optional map As Byte = &H20, Optional sram As Byte = 0, Optional seed As Integer = 1) As Byte()
        Dim data(size - 1) As Byte
        For i As Integer = 0 To size - 1
            data(i) = CByte((i * seed + i \ 4096) And &HFF)
        Next
        Dim h As Integer = Header(map)
        Text.Encoding.ASCII.GetBytes(title.PadRight(21)).CopyTo(data, h)
        data(h + &H15) = map
        data(h + &H16) = If(sram > 0, CByte(2), CByte(0))
        data(h + &H17) = CByte(7 + Math.Log(size / &H20000, 2))
        data(h + &H18) = sram
        data(h + &H19) = 0
        data(h + &H1A) = &H33
        Text.Encoding.ASCII.GetBytes("T" & title.Substring(0, 3)).CopyTo(data, h - &HE)
        Return Checksum(data, map)
    End Function

    Public Function Header(map As Byte) As Integer
        Return If((map And &HF) = 1, &HFFC0, &H7FC0)
    End Function

    ''' <summary>Sets the header's checksum and its complement to fit the bytes.</summary>
    Public Function Checksum(data() As Byte, map As Byte) As Byte()
        Dim h As Integer = Header(map)
        data(h + &H1C) = &HFF : data(h + &H1D) = &HFF : data(h + &H1E) = 0 : data(h + &H1F) = 0
        Dim sum As Integer = data.Sum(Function(b) CInt(b)) And &HFFFF
        data(h + &H1C) = CByte((sum Xor &HFFFF) And &HFF) : data(h + &H1D) = CByte((sum Xor &HFFFF) >> 8)
        data(h + &H1E) = CByte(sum And &HFF) : data(h + &H1F) = CByte(sum >> 8)
        Return data
    End Function

    ''' <summary>A 512 KiB MENU PROGRAM image whose entry area (&amp;H60000-) is blank.</summary>
    Public Function Menu() As Byte()
        Dim data = Rom("MENU PROGRAM", &H80000)
        For i As Integer = &H60000 To &H7FFFF
            data(i) = &HFF
        Next
        Return Checksum(data, &H20)
    End Function

    Public ReadOnly Game1 As Byte() = Rom("GAME ONE", &H100000, sram:=1, seed:=3)
    Public ReadOnly Game2 As Byte() = Rom("GAME TWO", &H80000, &H21, 3, seed:=5)

    ''' <summary>
    ''' Connects and writes the MENU PROGRAM and the two games (titles ゲーム１ and GAME 2) through
    ''' the program's own write.
    ''' </summary>
    Public Sub WriteThree()
        Connect()
        Drop(0, Save("menu.sfc", Menu()))
        Drop(1, Save("one.sfc", Game1))
        Drop(2, Save("two.sfc", Game2))
        Main.TextBox_bitmap1.Text = "ゲーム１"
        Main.TextBox_bitmap2.Text = "GAME 2"
        Answer(AddressOf Main.Button_書換.PerformClick, Yes)
    End Sub

    ''' <summary>Bytes of the cassette file (bus addresses, then the hidden sectors at 16 MiB).</summary>
    Public Function CassetteBytes(offset As Integer, count As Integer) As Byte()
        Return IO.File.ReadAllBytes(Cassette).Skip(offset).Take(count).ToArray()
    End Function

    ''' <summary>Puts a cassette of another kind in: 16 MiB with the given bytes at their bus addresses.</summary>
    Public Sub OtherKind(ParamArray parts() As KeyValuePair(Of Integer, Byte()))
        Dim bus(&HFFFFFF) As Byte
        For Each p In parts
            p.Value.CopyTo(bus, p.Key)
        Next
        IO.File.WriteAllBytes(Cassette, bus)
    End Sub

    ''' <summary>Writes bytes into the cassette file at an offset.</summary>
    Public Sub Poke(offset As Integer, data() As Byte)
        Using f As New IO.FileStream(Cassette, IO.FileMode.Open)
            f.Position = offset
            f.Write(data, 0, data.Length)
        End Using
    End Sub

    Public Function At(address As Integer, data() As Byte) As KeyValuePair(Of Integer, Byte())
        Return New KeyValuePair(Of Integer, Byte())(address, data)
    End Function

    Public Function Save(name As String, data() As Byte) As String
        Dim path = IO.Path.Combine(Folder, name)
        IO.File.WriteAllBytes(path, data)
        Return path
    End Function

End Module
