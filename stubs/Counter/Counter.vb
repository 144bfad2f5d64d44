' Stand-in for the Digital Geiger Counter, a device these machines lack. It makes a
' pseudo-terminal, links it under the port name given on its command line (such as COM3 in
' the folder the program starts in), holds the readings of a text file in the program's list
' layout "PPP CCCCC MM/DD/YY HH:MM:SS", and answers the counter's commands:
'   "Q"            -> number of readings, "R"
'   "U", i         -> i, sixteen 16-bit words low byte first (period, count, month, day, year,
'                     hour, minute, second, zeros), "R"; nothing for an index it doesn't hold
'   "E"            -> drops the readings, "R"
'   "S", 7 bytes   -> sets the clock (month, day, year - 2000, hour, minute, second, 0), "R"
' Usage: mono Counter.exe COM3 readings.txt
Module Counter
	Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
	Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
	Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
	Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
	Private Declare Function symlink Lib "libc" (ByVal target As String, ByVal link As String) As Integer
	Private Declare Function c_read Lib "libc" Alias "read" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
	Private Declare Function c_write Lib "libc" Alias "write" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr

	Private m_Master As Integer
	Private m_Readings As New List(Of Integer())
	Private m_Clock As Date

	Function Main(ByVal args As String()) As Integer
		If args.Length <> 2 Then
			Console.Error.WriteLine("usage: mono Counter.exe COM3 readings.txt")
			Return 2
		End If
		For Each line As String In File.ReadAllLines(args(1))
			If line.Trim() <> "" Then m_Readings.Add(ParseReading(line))
		Next
		m_Master = posix_openpt(&H102)
		If m_Master < 0 OrElse grantpt(m_Master) <> 0 OrElse unlockpt(m_Master) <> 0 Then Throw New IOException("No pseudo-terminal")
		Dim slave As String = Marshal.PtrToStringAnsi(ptsname(m_Master))
		File.Delete(args(0))
		If symlink(slave, args(0)) <> 0 Then Throw New IOException("Cannot link " & args(0) & " to " & slave)
		Console.WriteLine("Counter with {0} readings on {1} ({2})", m_Readings.Count, args(0), slave)
		Do
			Select Case Chr(ReadByte())
				Case "Q"c
					Console.WriteLine("Q: {0} readings", m_Readings.Count)
					Send(CByte(m_Readings.Count), AscW("R"c))
				Case "U"c
					Dim i As Integer = ReadByte()
					If i >= 1 AndAlso i <= m_Readings.Count Then
						Console.WriteLine("U {0}", i)
						Dim reply(33) As Byte
						reply(0) = CByte(i)
						For k As Integer = 0 To 7
							reply(1 + 2 * k) = CByte(m_Readings(i - 1)(k) And &HFF)
							reply(2 + 2 * k) = CByte(m_Readings(i - 1)(k) >> 8)
						Next
						reply(33) = AscW("R"c)
						Send(reply)
					Else
						Console.WriteLine("U {0}: no such reading", i)
					End If
				Case "E"c
					m_Readings.Clear()
					Console.WriteLine("E: erased")
					Send(AscW("R"c))
				Case "S"c
					Dim b(6) As Integer
					For k As Integer = 0 To 6
						b(k) = ReadByte()
					Next
					m_Clock = New Date(2000 + b(2), b(0), b(1), b(3), b(4), b(5))
					Console.WriteLine("S: clock set to " & Format(m_Clock, "MM/dd/yy HH:mm:ss"))
					Send(AscW("R"c))
			End Select
		Loop
	End Function

	' Period, count, month, day, two-digit year, hour, minute, second.
	Private Function ParseReading(ByVal line As String) As Integer()
		Dim columns() As Integer = {1, 5, 11, 14, 17, 20, 23, 26}
		Dim widths() As Integer = {3, 5, 2, 2, 2, 2, 2, 2}
		Dim words(7) As Integer
		For k As Integer = 0 To 7
			words(k) = CInt(Mid(line, columns(k), widths(k)))
		Next
		Return words
	End Function

	' Waits quietly while no program holds the port open: reads on the master fail then.
	Private Function ReadByte() As Integer
		Dim buffer(0) As Byte
		Do While c_read(m_Master, buffer, New IntPtr(1)).ToInt32() <> 1
			Threading.Thread.Sleep(100)
		Loop
		Return buffer(0)
	End Function

	Private Sub Send(ByVal ParamArray bytes As Byte())
		c_write(m_Master, bytes, New IntPtr(bytes.Length))
	End Sub
End Module
