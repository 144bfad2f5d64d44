' Stand-in for the Rs232 serial-port class that frmMain uses (not this project's code, and
' no registry serves it). It holds only the members that frmMain calls and does the serial
' work itself through the C library: it opens the path "COM" & port, sets raw mode and the
' baud rate through termios, reads, writes, flushes and closes.

Public Class Rs232
	Public Enum DataParity
		Parity_None = 0
	End Enum

	Public Enum DataStopBit
		StopBit_1 = 1
	End Enum

	Private Declare Function c_open Lib "libc" Alias "open" (ByVal path As String, ByVal flags As Integer) As Integer
	Private Declare Function c_close Lib "libc" Alias "close" (ByVal fd As Integer) As Integer
	Private Declare Function c_read Lib "libc" Alias "read" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
	Private Declare Function c_write Lib "libc" Alias "write" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
	Private Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal termios As Byte()) As Integer
	Private Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal action As Integer, ByVal termios As Byte()) As Integer
	Private Declare Sub cfmakeraw Lib "libc" (ByVal termios As Byte())
	Private Declare Function cfsetspeed Lib "libc" (ByVal termios As Byte(), ByVal speed As Integer) As Integer
	Private Declare Function tcflush Lib "libc" (ByVal fd As Integer, ByVal queue As Integer) As Integer

	' Read waits this long for all the bytes it was asked for.
	Private Const TimeoutMs As Integer = 1000
	Private m_Fd As Integer = -1
	Private m_Input As Byte() = New Byte() {}

	Public ReadOnly Property InputStream() As Byte()
		Get
			Return m_Input
		End Get
	End Property

	' Opens "COM" & port as a raw 8N1 line; the data bits, parity, stop bits and buffer size
	' that frmMain passes are those of raw mode.
	Public Sub Open(ByVal port As Integer, ByVal baudRate As Integer, ByVal dataBits As Integer, ByVal parity As DataParity, ByVal stopBit As DataStopBit, ByVal bufferSize As Integer)
		Dim speed As Integer
		Select Case baudRate
			Case 19200 : speed = 14
			Case 115200 : speed = 4098
			Case Else : Throw New ArgumentException("Unsupported baud rate " & baudRate)
		End Select
		Close()
		Dim fd As Integer = c_open("COM" & port, &H102)
		If fd < 0 Then Throw New IOException("Cannot open COM" & port)
		Dim termios(63) As Byte
		' VMIN 0 and VTIME 1: a read returns what came within a tenth of a second.
		If tcgetattr(fd, termios) = 0 Then
			cfmakeraw(termios)
			termios(17 + 5) = 1
			termios(17 + 6) = 0
			If cfsetspeed(termios, speed) = 0 AndAlso tcsetattr(fd, 0, termios) = 0 Then
				m_Fd = fd
				Return
			End If
		End If
		c_close(fd)
		Throw New IOException("COM" & port & " is not a serial port")
	End Sub

	Public Sub Close()
		If m_Fd >= 0 Then c_close(m_Fd)
		m_Fd = -1
	End Sub

	Public Sub Write(ByVal data As Byte())
		If c_write(m_Fd, data, New IntPtr(data.Length)).ToInt64() <> data.Length Then Throw New IOException("Write failed")
	End Sub

	' Each character goes as one byte, its Asc code, so Chr(i) arrives as i for every i up to
	' 255 (under Mono, Chr(128) to Chr(159) are the Windows-1252 characters, not Latin-1).
	Public Sub Write(ByVal data As String)
		Dim bytes(data.Length - 1) As Byte
		For i As Integer = 0 To data.Length - 1
			bytes(i) = CByte(Asc(data(i)))
		Next
		Write(bytes)
	End Sub

	' Waits for exactly count bytes, which InputStream then holds; throws when they don't come.
	Public Function Read(ByVal count As Integer) As Integer
		Dim buffer(count - 1) As Byte
		Dim chunk(count - 1) As Byte
		Dim got As Integer = 0
		Dim deadline As Date = Now.AddMilliseconds(TimeoutMs)
		While got < count
			Dim n As Integer = c_read(m_Fd, chunk, New IntPtr(count - got)).ToInt32()
			If n < 0 Then Throw New IOException("Read failed")
			Array.Copy(chunk, 0, buffer, got, n)
			got += n
			If got < count AndAlso Now > deadline Then Throw New TimeoutException("Read timed out")
		End While
		m_Input = buffer
		Return got
	End Function

	Public Sub ClearInputBuffer()
		If m_Fd >= 0 Then tcflush(m_Fd, 0)
	End Sub
End Class
