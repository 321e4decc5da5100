' Stand-in for the ultrasonic distance sensor (a device): it opens a pseudo-terminal, prints its name as the
' first line and answers there as the program expects (see PROJECT.md, "The sensor protocol"):
'   Sensor.exe <configuration line> <type string> [distance in mm]
' Only commands "@<address><letter><number>CR" to its address (register A) or to # are taken. The setting
' letters change its registers, "!" the hold bit; D and V make it put out its configuration line or its type
' string again and again until the next command; W keeps a copy of the registers (the EEPROM). While not on
' hold it puts out its distance, decimal when the lowest bit of mode register 1 is set, else hex. The distance
' comes from the command line and from the numbers typed on standard input, one a line.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Module Sensor
    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="open")> Private Function open_(ByVal pfad As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function read(ByVal fd As Integer, ByVal puffer As Byte(), ByVal anzahl As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Function write(ByVal fd As Integer, ByVal puffer As Byte(), ByVal anzahl As IntPtr) As IntPtr
    End Function

    Private Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100
    ' Y X M N C L U A E T R F H G, then 1 2 O S as two bytes each: the order of the configuration line.
    Private Const Registerbuchstaben As String = "YXMNCLUAETRFHG"
    Private Const Wortbuchstaben As String = "12OS"
    Private Register(21) As Byte
    Private EEPROM(21) As Byte
    Private Typ As String
    Private Entfernung As Integer
    Private Ausgabe As Char = "E"c  ' E distance, D configuration, V type
    Private ReadOnly Sperre As New Object

    Sub Main(ByVal args() As String)
        For i As Integer = 0 To 10
            Dim loc_Wert As Integer = Convert.ToInt32(args(0).Substring(i * 5 + 1, 4), 16)
            Register(i * 2) = CByte(loc_Wert >> 8)
            Register(i * 2 + 1) = CByte(loc_Wert And &HFF)
        Next
        EEPROM = CType(Register.Clone(), Byte())
        Typ = args(1)
        If args.Length > 2 Then Entfernung = CInt(args(2))
        Dim loc_Master As Integer = posix_openpt(O_RDWR Or O_NOCTTY)
        grantpt(loc_Master)
        unlockpt(loc_Master)
        Dim loc_Slave As String = Marshal.PtrToStringAnsi(ptsname(loc_Master))
        ' Kept open, so that reading the master waits instead of failing while no program has the port open.
        open_(loc_Slave, O_RDWR Or O_NOCTTY)
        Console.WriteLine(loc_Slave)
        Console.Out.Flush()
        Dim loc_Leser As New Thread(Sub() Empfangen(loc_Master)) With {.IsBackground = True}
        loc_Leser.Start()
        Dim loc_Sender As New Thread(Sub() Senden(loc_Master)) With {.IsBackground = True}
        loc_Sender.Start()
        Dim loc_Zeile As String = Console.ReadLine()
        Do Until loc_Zeile Is Nothing
            Dim loc_Zahl As Integer
            If Integer.TryParse(loc_Zeile.Trim(), loc_Zahl) Then
                Entfernung = loc_Zahl
                Console.WriteLine("Entfernung " & loc_Zahl)
            End If
            loc_Zeile = Console.ReadLine()
        Loop
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Function Konfigurationszeile() As String
        Dim loc_Zeile As New StringBuilder
        For i As Integer = 0 To 21 Step 2
            loc_Zeile.Append("$").Append(Register(i).ToString("X2")).Append(Register(i + 1).ToString("X2"))
        Next
        Return loc_Zeile.ToString()
    End Function

    Private Sub Senden(ByVal Master As Integer)
        Do
            Dim loc_Text As String = ""
            SyncLock Sperre
                Select Case Ausgabe
                    Case "D"c : loc_Text = Konfigurationszeile() & vbCrLf
                    Case "V"c : loc_Text = Typ & vbCrLf
                    Case Else
                        ' Mode register 2 (N) bit 0 is hold; mode register 1 (M) bit 0 chooses decimal.
                        If (Register(3) And 1) = 0 Then
                            Dim loc_Dezimal As Boolean = (Register(2) And 1) = 1
                            If Entfernung < 0 Or Entfernung > 9998 Then
                                loc_Text = If(loc_Dezimal, "9999", "FFFF")
                            Else
                                loc_Text = If(loc_Dezimal, Entfernung.ToString("D4"), Entfernung.ToString("X4"))
                            End If
                        End If
                End Select
            End SyncLock
            If loc_Text <> "" Then
                Dim loc_Bytes() As Byte = Encoding.ASCII.GetBytes(loc_Text)
                write(Master, loc_Bytes, New IntPtr(loc_Bytes.Length))
            End If
            Thread.Sleep(30)
        Loop
    End Sub

    Private Sub Empfangen(ByVal Master As Integer)
        Dim loc_Puffer(255) As Byte
        Dim loc_Befehl As New List(Of Byte)
        Do
            Dim loc_Anzahl As Integer = read(Master, loc_Puffer, New IntPtr(loc_Puffer.Length)).ToInt32()
            If loc_Anzahl <= 0 Then Thread.Sleep(50) : Continue Do
            For i As Integer = 0 To loc_Anzahl - 1
                Dim b As Byte = loc_Puffer(i)
                If b = Asc("@") Then
                    loc_Befehl.Clear()
                    loc_Befehl.Add(b)
                ElseIf b = 13 Then
                    If loc_Befehl.Count >= 3 Then Befehlen(loc_Befehl.ToArray())
                    loc_Befehl.Clear()
                ElseIf loc_Befehl.Count > 0 Then
                    loc_Befehl.Add(b)
                End If
            Next
        Loop
    End Sub

    Private Sub Befehlen(ByVal Befehl() As Byte)
        If Befehl(1) <> Asc("#") And Befehl(1) <> Register(7) Then Exit Sub
        Dim loc_Buchstabe As Char = Chr(Befehl(2))
        Dim loc_Zahltext As String = Encoding.ASCII.GetString(Befehl, 3, Befehl.Length - 3)
        Dim loc_Zahl As Integer
        Dim loc_HatZahl As Boolean = Integer.TryParse(loc_Zahltext, loc_Zahl)
        SyncLock Sperre
            Ausgabe = "E"c
            If Registerbuchstaben.IndexOf(loc_Buchstabe) >= 0 And loc_HatZahl Then
                Register(Registerbuchstaben.IndexOf(loc_Buchstabe)) = CByte(loc_Zahl And &HFF)
            ElseIf Wortbuchstaben.IndexOf(loc_Buchstabe) >= 0 And loc_HatZahl Then
                Dim loc_Stelle As Integer = 14 + 2 * Wortbuchstaben.IndexOf(loc_Buchstabe)
                Register(loc_Stelle) = CByte((loc_Zahl >> 8) And &HFF)
                Register(loc_Stelle + 1) = CByte(loc_Zahl And &HFF)
            ElseIf loc_Buchstabe = "!"c And loc_HatZahl Then
                Register(3) = CByte((Register(3) And &HFE) Or (loc_Zahl And 1))
            ElseIf loc_Buchstabe = "D"c Or loc_Buchstabe = "V"c Then
                Ausgabe = loc_Buchstabe
            ElseIf loc_Buchstabe = "W"c Then
                EEPROM = CType(Register.Clone(), Byte())
            End If
            Console.WriteLine(Encoding.ASCII.GetString(Befehl) & If(loc_Buchstabe = "W"c, "   EEPROM ", "   ") & Konfigurationszeile())
        End SyncLock
    End Sub
End Module
