' Main window of a Windows Forms tool that talks to a Geiger counter over a serial port and
' manages the records it uploads. On load it probes COM1 to COM9 and adds each port that opens as
' a menu item; picking one sets the port. The Query command then opens that port and, only when
' the device answers, enables Upload, Erase and Set date, which all reuse the connection Query
' left open. Each command writes a short request, sleeps, then reads a fixed-length reply whose
' last byte must be "R". Uploaded records become fixed-width text rows in ListBox1, which can be
' exported to or imported from text files and charted in frmGraph.
Imports System.IO
Imports System.Threading
Imports System.Drawing.Drawing2D

Public Class frmMain
	''' <summary>
	''' Record count the device reports in the first byte of its Query reply, so it ranges from 0 to
	''' 255; Query sets it and Upload loops over it.
	''' </summary>
	Public NUM_DATAPOINTS As Byte
	''' <summary>
	''' One port object is shared by every command: Query opens it, and the other device commands
	''' write and read on it without opening it themselves.
	''' </summary>
	Private m_CommPort As New Rs232
	Private m_IsDGCFound As Boolean = False
	''' <summary>
	''' Zero means no port has been chosen yet, and Query refuses to run in that state.
	''' </summary>
	Private m_DGCPort As Integer = 0

	Public Sub New()
		MyBase.New()
		'
		' Required for Windows Form Designer support
		'
		InitializeComponent()

           ' The window caption and the About menu text both come from the assembly title.
           Dim ver As New AssemblyInfo
           Me.Text = ver.Title
           mnuAbout.Text = String.Format("&About {0} ...", ver.Title)
	End Sub

       '
	' The main entry point for the application
	'
	<STAThread()> Public Shared Sub Main()
		' STAThread is required for the Windows Forms message loop and the common dialogs.
		Application.Run(New frmMain)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAbout.Click
		Dim dlg As New frmAbout()
		dlg.ShowDialog(Me)
		dlg.Dispose()
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
		m_CommPort.Close()
		Me.Close()
	End Sub

	''' <summary>
	''' Joins a high byte and a low byte into one value: B1 = 1 and B2 = 44 give 1 * 256 + 44 = 300.
	''' The constant 256 is an Integer, so the product is not limited to the Byte range.
	''' </summary>
	Public Function Convertbytes2int(ByRef B1 As Byte, ByRef B2 As Byte) As Integer

		Convertbytes2int = B1 * (256)
		Convertbytes2int = Convertbytes2int + B2

	End Function
	
	Private Sub mnuQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuery.Click

		If m_DGCPort = 0 Then
			MsgBox("You must select a COM port first")
			Exit Sub
		End If

		Try
			' Opens at 19200 baud, 8 data bits, no parity and one stop bit. On success the port
			' stays open for the other device commands.
			m_CommPort.Open(m_DGCPort, 19200, 8, Rs232.DataParity.Parity_None,Rs232.DataStopBit.StopBit_1, 4096)
			Try
				m_CommPort.Write(System.Text.Encoding.ASCII.GetBytes("Q"))
				' Sleep blocks the UI thread long enough for the device to answer before the fixed
				' two-byte read, and DoEvents then handles the window messages that queued up
				' meanwhile.
				Thread.Sleep(200)
				Application.DoEvents()
				m_CommPort.Read(2)

				' The reply is the record count followed by "R". For example, the bytes 42 and "R"
				' give 42 datapoints, shown as "042".
				If Chr(m_CommPort.InputStream(1)) = "R" Then
					NUM_DATAPOINTS = m_CommPort.InputStream(0)
					m_CommPort.ClearInputBuffer()
					WriteMessage("Digital Geiger Counter with " & Format$(NUM_DATAPOINTS, "000") & " datapoints identified on COM" & m_DGCPort.ToString())
					' Upload, Erase and Set date only become usable after a successful
					' identification, because they depend on the port this method opened.
					mnuUpload.Enabled = True
					mnuErase.Enabled = True
					mnuSetdate.Enabled = True

				Else
					' The port is closed on a wrong reply, so the other commands stay disabled and
					' the port can be opened again.
					m_CommPort.Close()
					WriteMessage("Digital Geiger Counter not identified on COM" & m_DGCPort.ToString())
				End If

			Catch ex As Exception
				m_CommPort.Close()
				Call WriteMessage("Digital Geiger Query failed on COM" & m_DGCPort.ToString())
			End Try
		Catch ex As Exception
			MsgBox("Could not open port.", , Me.Text)
		End Try

	End Sub

	Private Function IsPortAvailable (ByVal ComPort As Integer) As Boolean
		Try
			' A port counts as available if it can be opened at all; any exception from Open means
			' it is not. It is closed again at once so Query can open it later.
			m_CommPort.Open(ComPort, 115200, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 4096)
			m_CommPort.Close()
			Return True
		Catch
			Return False
		End Try
	End Function

	Private Sub WriteMessage(ByVal message As String)
		' Messages are prepended, so the newest line is always at the top of txtStatus.
		txtStatus.Text = message & ControlChars.CrLf & txtStatus.Text
	End Sub
	Private Sub WriteMessage(ByVal message As String, ByVal linefeed As Boolean)
		If linefeed Then
			txtStatus.Text = message & ControlChars.CrLf & txtStatus.Text
		Else
			' Without the line break, the message runs straight into the start of the previous
			' text.
			txtStatus.Text = message & txtStatus.Text
		End If

	End Sub

       Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
           Dim PortIndex As Integer

           ' Probes COM1 to COM9. Each port that opens gets a menu item wired to Com_Click.
           For PortIndex = 0 To 8
               If IsPortAvailable(PortIndex + 1) Then
                   WriteMessage("Port " & (PortIndex + 1).ToString() & " is a Com Port.")
                   mnuComm.MenuItems.Add("COM" & (PortIndex + 1).ToString(), AddressOf Com_Click)
               End If
           Next
           ListBox1.Items.Clear()
           txtTotal.Text = ListBox1.Items.Count.ToString
       End Sub

       ''' <summary>
       ''' Sender is late-bound, so Checked and Text are looked up at run time on whichever menu
       ''' item raised the click.
       ''' </summary>
       Private Sub Com_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuComm.Click

           ' toggle menu item state
           If sender.CHECKED = True Then
               sender.checked = False
           Else
               sender.checked = True
           End If

           ' set COM port for communications
           m_DGCPort = Mid(sender.text, 4, 1)

       End Sub

       Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
           txtStatus.Text = ""
       End Sub

       Private Sub mnuUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpload.Click
           Dim i As Integer
           Dim datapoint As Integer
           Dim data(16) As Integer
           Dim index As Integer

           ' Upload relies on Query having opened the port and set NUM_DATAPOINTS.
           Call WriteMessage("Uploading " & Format$(NUM_DATAPOINTS, "##0") & " datapoints...")

           Try
               For i = 1 To NUM_DATAPOINTS

                   ' Asks for record i by sending "U" followed by the index as one character.
                   m_CommPort.Write("U" & Chr(i))
                   Thread.Sleep(200)
                   Application.DoEvents()

                   Try
                       ' A reply is 34 bytes: the echoed index, 16 values of two bytes each in
                       ' low-then-high order, and "R" as the last byte.
                       m_CommPort.Read(34)
                       datapoint = m_CommPort.InputStream(0)
                       ' If the echoed index differs from the requested one, the whole upload
                       ' stops without writing a message.
                       If i <> datapoint Then Exit Sub
                       If Chr(m_CommPort.InputStream(33)) = "R" Then
                           For index = 0 To 15
                               ' Byte index*2+2 is the high byte and index*2+1 is the low byte.
                               ' For example, bytes 44 and 1 at positions 1 and 2 give data(0) =
                               ' 300.
                               data(index) = Convertbytes2int(m_CommPort.InputStream(index * 2 + 2), m_CommPort.InputStream(index * 2 + 1))
                           Next
                           m_CommPort.ClearInputBuffer()

                           Call WriteMessage("Datapoint #" & Format$(i, "###") & " received.")
                           ' Only the first eight values are kept. The row layout is a 3-digit
                           ' period, a space, a 5-digit count, a space, then a 17-character
                           ' "MM/dd/yy HH:mm:ss" stamp at column 11. Import and charting depend on
                           ' these columns.
                           ListBox1.Items.Add(Format$(data(0), "000 ") & Format$(data(1), "00000 ") & Format$(data(2), "00/") & _
                               Format$(data(3), "00/") & Format$(data(4), "00 ") & Format$(data(5), "00:") & Format$(data(6), "00:") & _
                               Format$(data(7), "00"))
                           txtTotal.Text = CStr(ListBox1.Items.Count)
                           m_CommPort.ClearInputBuffer()
                       Else
                           m_CommPort.ClearInputBuffer()
                           Call WriteMessage("Datapoint #" & Format$(i, "###") & " not received!")
                       End If
                   Catch ex As Exception
                       m_CommPort.ClearInputBuffer()
                       Call WriteMessage("Datapoint #" & Format$(i, "###") & " not received!")
                   End Try
               Next i
               Call WriteMessage("Upload complete.")
           Catch ex As Exception
               Call WriteMessage("Unable to communicate with DGC")
           End Try

       End Sub

       Private Sub mnuErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuErase.Click

           Dim reply As Integer

           ' get confirmation for the erase
           reply = MsgBox("Are you sure you want to erase data in Digital Geiger Counter?", MsgBoxStyle.YesNo, "ERASE")

           If reply = MsgBoxResult.Yes Then
               Try
                   ' send erase command
                   m_CommPort.Write(System.Text.Encoding.ASCII.GetBytes("E"))
                   ' Erase waits a full second for its one-byte "R" reply, longer than Query and
                   ' Upload wait.
                   Thread.Sleep(1000)
                   Application.DoEvents()

                   m_CommPort.Read(1)
                   If Chr(m_CommPort.InputStream(0)) = "R" Then
                       m_CommPort.ClearInputBuffer()

                       Call WriteMessage("Digital Geiger Counter erase successful.")
                       
                   Else
                        Call WriteMessage("Digital Geiger Counter erase failed!")
                   End If
               Catch ex As Exception
                   m_CommPort.ClearInputBuffer()
                   Call WriteMessage("Digital Geiger Counter erase failed!")
               End Try
               
           End If

       End Sub

       Private Sub mnuSetdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetdate.Click

           Dim reply As Integer
           ' The array has eight elements (indexes 0 to 7), but only 0 to 6 are filled; index 7
           ' stays zero.
           Dim bytes(7) As Byte

           reply = MsgBox("Set DGC date/time to " & Format$(Today, "MM/dd/yy ") & Format$(TimeOfDay, "HH:mm:ss"), MsgBoxStyle.OkCancel, "SET DATE/TIME")

           If reply = MsgBoxResult.Ok Then
               bytes(0) = Asc("S")
               bytes(1) = Month(Today)
               bytes(2) = DateAndTime.Day(Today)
               ' Only two digits of the year are sent, as the number of years after 2000.
               bytes(3) = Year(Today) - 2000
               bytes(4) = Hour(TimeOfDay)
               bytes(5) = Minute(TimeOfDay)
               bytes(6) = Second(TimeOfDay)

               Try
                   m_CommPort.Write(bytes)
                   Thread.Sleep(1000)
                   Application.DoEvents()

                   m_CommPort.Read(1)
                   If Chr(m_CommPort.InputStream(0)) = "R" Then
                       m_CommPort.ClearInputBuffer()
                       Call WriteMessage("Digital Geiger Counter set time/date successful.")
                   Else
                       m_CommPort.ClearInputBuffer()
                       Call WriteMessage("Digital Geiger Counter set time/date failed!")
                   End If
               Catch ex As Exception
                   Call WriteMessage("Digital Geiger Counter set time/date failed!")
               End Try
           End If
       End Sub

       Private Sub mnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport.Click
           SaveFileDialog1.Filter = "Text file|*.txt"
           If SaveFileDialog1.ShowDialog = DialogResult.OK Then
               ' File number 1 is used for sequential output, and each list row becomes one text
               ' line.
               FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Write)
               For I As Integer = 0 To ListBox1.Items.Count - 1
                   PrintLine(1, ListBox1.Items.Item(I))
               Next
               WriteMessage(ListBox1.Items.Count.ToString & " datapoints exported to textfile " & SaveFileDialog1.FileName)
               FileClose(1)
           End If
       End Sub

       Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
           ' Releases the serial port whenever the form closes, including after mnuExit.
           m_CommPort.Close()
       End Sub

       Private Sub mnuDeleteUData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteUData.Click
           ListBox1.Items.Clear()
           txtTotal.Text = ListBox1.Items.Count.ToString
           ' Both counters are refreshed because clearing the list also clears the selection.
           txtSelected.Text = ListBox1.SelectedItems.Count.ToString

       End Sub

       Private Sub mnuChartData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartData.Click
           Dim dlg As New frmGraph
           Dim I, iCount, iPeriod, iMinPeriod, iMaxPeriod As Integer
           Dim strData As String
           Dim iLimit As Integer = 0

           ' Fewer than two selected rows are refused before any data is copied.
           If ListBox1.SelectedIndices.Count < 2 Then
               MsgBox("You must select at least two data points for plotting.")
               Exit Sub
           End If

           ' copy selected data to temp list box
           ListBox2.Items.Clear()
           ' Selected rows are copied to ListBox2 in selected-index order, so rescaling never
           ' changes the rows in ListBox1.
           For I = 0 To ListBox1.SelectedIndices.Count - 1
               ListBox2.Items.Add(ListBox1.Items.Item(ListBox1.SelectedIndices.Item(I)))
           Next

           ' now let's check the count period for the data points. If different, then we need to convert all to
           ' the same countperiod. We'll use the max countperiod as the common denominator.

           iMaxPeriod = 0
           ' Period fields are read as three digits, and 600 is only the starting value for the
           ' smallest period found.
           iMinPeriod = 600
           For I = 0 To ListBox2.Items.Count - 1
               iPeriod = CInt(Mid$(ListBox2.Items(I), 1, 3))
               If iPeriod > iMaxPeriod Then iMaxPeriod = iPeriod
               If iPeriod < iMinPeriod Then iMinPeriod = iPeriod
           Next
           If iMinPeriod <> iMaxPeriod Then
               MsgBox("All data will be converted to " & Format$(iMaxPeriod, "####") & " seconds.")
               ' we have mixed count periods, need to convert them all into one
               COUNTPERIOD = iMaxPeriod
               For I = 0 To ListBox2.Items.Count - 1
                   iPeriod = CInt(Mid$(ListBox2.Items(I), 1, 3))
                   ' Counts scale by the ratio of the periods. Periods of 30 and 60 turn a count
                   ' of 100 into 200, and periods of 30 and 100 turn a count of 30 into 100.
                   iCount = CInt(Mid$(ListBox2.Items(I), 5, 5))
                   ' CInt rounds to the nearest whole number, so periods of 45 and 60 turn a count
                   ' of 10 into 13.33, stored as 13.
                   iCount = CInt(iCount * iMaxPeriod / iPeriod)
                   iLimit = Len(ListBox2.Items(I))
                   ' Using the full row length as the Mid length takes everything from column 11
                   ' to the end, which is the date and time text.
                   strData = Mid$(ListBox2.Items(I), 11, iLimit)
                   ' The row is rebuilt in the same fixed-width layout, so the count at column 5
                   ' and the date at column 11 can still be read below.
                   ListBox2.Items(I) = Format$(COUNTPERIOD, "000 ") & Format$(iCount, "00000 ") & strData
               Next
           Else
               ' All periods are equal in this branch, so the last value scanned stands for all of
               ' them.
               COUNTPERIOD = iPeriod
           End If
           ' copy the environment count and time to arrays m_Y & m_X
           For I = 0 To ListBox2.Items.Count - 1
               m_Y(I) = CInt(Mid$(ListBox2.Items(I), 5, 5))
               ' The list's dates are month first, "MM/dd/yy HH:mm:ss", whatever the regional
               ' setting, so they are read in the invariant culture.
               m_X(I) = Date.Parse(Mid$(ListBox2.Items(I), 11, 17), Globalization.CultureInfo.InvariantCulture)
           Next
           ' COUNTPERIOD, m_Y, m_X and PLOTPOINTS are all filled before frmGraph is shown modally.
           PLOTPOINTS = ListBox2.Items.Count
           dlg.ShowDialog(Me)
           dlg.Dispose()
       End Sub
       
       Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
           If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
           FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)
           ' Imported lines are appended to the rows already in the list, not put in their place.
           While Not EOF(1)
               ListBox1.Items.Add(LineInput(1))
           End While
           FileClose(1)
           txtTotal.Text = ListBox1.Items.Count
       End Sub

       Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

       End Sub

       Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
           ' Keeps the selected-row count in step with the list as the user changes the selection.
           txtSelected.Text = ListBox1.SelectedIndices.Count.ToString
       End Sub
   End Class
