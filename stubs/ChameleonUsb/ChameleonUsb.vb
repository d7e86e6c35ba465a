' STAND-IN, not the real thing: plays the カメレオンUSB reader's Windows USB DLL, the reader and
' the SF Memory cassette in it, for running the program where neither can be had. It gives only
' the four DLL functions that the program calls and does what ../shared/device.md says: the
' commands, a cassette file (CHAMELEON_CASSETTE, else cassette.bin in the working folder), the
' two flash chips' command cycles, the mapper register &H2400 and its ROM and SRAM windows.
Public Module ChameleonUsb

    Private Const FLASH_BASE As Integer = &HC00000
    Private Const BUS_SIZE As Integer = &H1000000
    Private Const HIDDEN_SIZE As Integer = &H100

    Private Enum ChipMode
        Normal
        Id
        Hidden
        HiddenWrite
    End Enum

    Private Class ChipState
        Public Mode As ChipMode
        Public Cycle As Integer
        Public EraseArmed As Boolean
        Public ProgramNext As Boolean
        Public Protect As Byte = 1
    End Class

    Private CassettePath As String
    Private IsOpen As Boolean
    Private Address As Integer
    Private Latch As Byte
    Private Control As Byte = &HFF
    Private LastRead As Byte() = {}
    Private Chips As ChipState()

    Public Function DLL_USB_INIT(ByRef handle As Integer, fw() As Byte, cmd() As Byte) As Integer
        Dim path As String = Environment.GetEnvironmentVariable("CHAMELEON_CASSETTE")
        If String.IsNullOrEmpty(path) Then path = "cassette.bin"
        Try
            If Not File.Exists(path) Then
                Using s As New FileStream(path, FileMode.CreateNew, FileAccess.Write)
                    s.SetLength(FLASH_BASE)
                    s.Position = FLASH_BASE
                    Dim blank(BUS_SIZE - FLASH_BASE + 2 * HIDDEN_SIZE - 1) As Byte
                    For i As Integer = 0 To blank.Length - 1
                        blank(i) = &HFF
                    Next
                    s.Write(blank, 0, blank.Length)
                End Using
            End If
            Using New FileStream(path, FileMode.Open, FileAccess.ReadWrite)
            End Using
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Return 1
        End Try
        CassettePath = path
        Chips = {New ChipState(), New ChipState()}
        Control = &HFF
        IsOpen = True
        handle = 1
        Return 0
    End Function

    Public Function DLL_USB_CLOSE(handle As Integer) As Integer
        If Not IsOpen Then Return 1
        IsOpen = False
        Return 0
    End Function

    Public Function DLL_USB_WRITE(handle As Integer, buf() As Byte, length As Integer) As Integer
        If Not IsOpen Then Return 1
        Using f As New CassetteFile(CassettePath)
            Select Case buf(0)
                Case &H20
                    If (Control And 8) <> 0 AndAlso (buf(1) And 8) = 0 Then BusWrite(f, Address, Latch)
                    Control = buf(1)
                Case &H30
                    Latch = buf(1)
                Case &H50
                    Address = buf(1) Or (CInt(buf(2)) << 8) Or (CInt(buf(3)) << 16)
                Case &H40
                    LastRead = {BusRead(f, Address)}
                Case &H60, &H70, &H71
                    Dim count As Integer = (buf(2) + buf(3) * 256) * 64 + buf(1)
                    Dim start As Integer = (CInt(buf(7)) << 16) Or (CInt(buf(4)) << 8) Or buf(5)
                    If buf(0) = &H60 Then
                        LastRead = New Byte(count - 1) {}
                        For i As Integer = 0 To count - 1
                            LastRead(i) = BusRead(f, start + i)
                        Next
                    Else
                        For i As Integer = 0 To count - 1
                            If buf(0) = &H70 Then BusWrite(f, start + i, buf(8 + i)) Else Program(f, start + i, buf(8 + i))
                        Next
                    End If
            End Select
        End Using
        Return 0
    End Function

    Public Function DLL_USB_READ(handle As Integer, buf() As Byte, length As Integer) As Integer
        If Not IsOpen Then Return 1
        Array.Copy(LastRead, buf, Math.Min(length, LastRead.Length))
        Return 0
    End Function

    ' Where a bus address lands in the file: the mapped game's ROM and SRAM windows, else itself.
    Private Function Translate(f As CassetteFile, addr As Integer) As Integer
        If f.OtherKind Then Return addr
        Dim map As Byte = f(&H2400)
        Dim game As Integer = If(map = 5, 0, If(map >= &H80 AndAlso map <= &H87, map - &H80, -1))
        If game < 0 Then Return addr
        Dim entry As Integer = BUS_SIZE + game * 8
        If f(entry + 2) = 0 OrElse f(entry + 2) = &HFF Then Return addr
        Dim hiRom As Boolean = (f(entry) >> 6) = 1
        Dim bank As Integer = addr >> 16
        Dim low As Integer = addr And &HFFFF
        If (bank And &H7F) <= &H3F AndAlso low >= &H8000 Then
            Dim romStart As Integer = FLASH_BASE + (f(entry + 6) >> 4) * &H80000
            Return romStart + If(hiRom, (bank And &H3F) * &H10000 + low, (bank And &H3F) * &H8000 + low - &H8000)
        End If
        Dim sram As Integer = (f(entry + 6) And &HF) * &H800
        If Not hiRom AndAlso bank >= &H70 AndAlso bank <= &H73 AndAlso low < &H8000 Then
            sram += (bank - &H70) * &H8000 + low
        ElseIf hiRom AndAlso bank >= &H30 AndAlso bank <= &H33 AndAlso low >= &H6000 AndAlso low < &H8000 Then
            sram += (bank - &H30) * &H2000 + low - &H6000
        Else
            Return addr
        End If
        sram = sram Mod &H8000
        Return ((&H30 + sram \ &H2000) << 16) + &H6000 + sram Mod &H2000
    End Function

    Private Function BusRead(f As CassetteFile, addr As Integer) As Byte
        Dim t As Integer = Translate(f, addr)
        If Not f.OtherKind AndAlso t >= FLASH_BASE Then
            Dim chip As Integer = (t - FLASH_BASE) \ &H200000
            Dim offset As Integer = (t - FLASH_BASE) Mod &H200000
            Dim state As ChipState = Chips(chip)
            If state.Mode = ChipMode.Id AndAlso offset <= 4 AndAlso offset Mod 2 = 0 Then
                Return {CByte(&HC2), CByte(&HF3), state.Protect}(offset \ 2)
            End If
            If state.Mode >= ChipMode.Hidden AndAlso offset >= &HFF00 AndAlso offset <= &HFFFF Then
                Return f(BUS_SIZE + chip * HIDDEN_SIZE + offset - &HFF00)
            End If
        End If
        Return f(t)
    End Function

    Private Sub BusWrite(f As CassetteFile, addr As Integer, value As Byte)
        Dim t As Integer = Translate(f, addr)
        If f.OtherKind OrElse t < FLASH_BASE Then
            f(t) = value
            Return
        End If
        Dim chip As Integer = (t - FLASH_BASE) \ &H200000
        Dim offset As Integer = (t - FLASH_BASE) Mod &H200000
        Dim state As ChipState = Chips(chip)
        If state.ProgramNext Then
            state.ProgramNext = False
            f(t) = f(t) And value
        ElseIf state.Mode = ChipMode.HiddenWrite AndAlso offset >= &HFF00 AndAlso offset <= &HFFFF Then
            f(BUS_SIZE + chip * HIDDEN_SIZE + offset - &HFF00) = value
        ElseIf value = &HF0 Then
            state.Mode = ChipMode.Normal
            state.Cycle = 0
            state.EraseArmed = False
        ElseIf state.Cycle = 0 Then
            If offset = &HAAAA AndAlso value = &HAA Then state.Cycle = 1
        ElseIf state.Cycle = 1 Then
            state.Cycle = If(offset = &H5554 AndAlso value = &H55, 2, 0)
        Else
            state.Cycle = 0
            If offset = &HAAAA Then ChipCommand(f, chip, value)
        End If
    End Sub

    Private Sub ChipCommand(f As CassetteFile, chip As Integer, command As Byte)
        Dim state As ChipState = Chips(chip)
        Dim armed As Boolean = state.EraseArmed
        state.EraseArmed = (command = &H80)
        Select Case command
            Case &H90
                state.Mode = ChipMode.Id
            Case &H10
                If armed Then
                    Dim base As Integer = FLASH_BASE + chip * &H200000
                    For i As Integer = base To base + &H1FFFFF
                        f(i) = &HFF
                    Next
                End If
            Case &HA0
                state.ProgramNext = True
            Case &H60
                state.Protect = 0
            Case &H77
                state.Mode = ChipMode.Hidden
            Case &H99
                If state.Mode = ChipMode.Hidden Then state.Mode = ChipMode.HiddenWrite
        End Select
    End Sub

    Private Sub Program(f As CassetteFile, addr As Integer, value As Byte)
        Dim t As Integer = Translate(f, addr)
        f(t) = If(f.OtherKind OrElse t < FLASH_BASE, value, f(t) And value)
    End Sub

    ' The cassette file for one command: 4 KiB pages read as they are touched, and the changed
    ' ones written back when the command ends.
    Private Class CassetteFile
        Implements IDisposable

        Private ReadOnly Stream As FileStream
        Private ReadOnly Pages As New Dictionary(Of Integer, Byte())
        Private ReadOnly Dirty As New HashSet(Of Integer)
        Public ReadOnly OtherKind As Boolean

        Public Sub New(path As String)
            Stream = New FileStream(path, FileMode.Open, FileAccess.ReadWrite)
            OtherKind = (Stream.Length = BUS_SIZE)
        End Sub

        Default Public Property Item(offset As Integer) As Byte
            Get
                Return Page(offset >> 12)(offset And &HFFF)
            End Get
            Set(value As Byte)
                Page(offset >> 12)(offset And &HFFF) = value
                Dirty.Add(offset >> 12)
            End Set
        End Property

        Private Function Page(number As Integer) As Byte()
            Dim data As Byte() = Nothing
            If Not Pages.TryGetValue(number, data) Then
                data = New Byte(&HFFF) {}
                Stream.Position = CLng(number) << 12
                Stream.Read(data, 0, data.Length)
                Pages(number) = data
            End If
            Return data
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each number As Integer In Dirty
                Dim position As Long = CLng(number) << 12
                If position < Stream.Length Then
                    Stream.Position = position
                    Stream.Write(Pages(number), 0, CInt(Math.Min(&H1000, Stream.Length - position)))
                End If
            Next
            Stream.Dispose()
        End Sub
    End Class

End Module
