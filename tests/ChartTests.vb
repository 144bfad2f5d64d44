''' <summary>
''' Fills frmMain's list directly, selects the readings and clicks mnuChartData, then checks what
''' frmGraph shows: axis labels, statistics, the mouse readout, painting when an axis has no range,
''' and printing. Values are captured inside the Bench.OnModal answers, because the graph and
''' message boxes are modal and the click returns only once they close.
''' </summary>
Public Class ChartTests
	' Lists the readings as the program does, selects them all and charts them.
	Private Shared Sub Chart(ByVal b As Bench, ByVal readings As String(), ByVal ParamArray answers() As Action(Of Form))
		b.Form.ListBox1.Items.AddRange(readings)
		For i As Integer = 0 To readings.Length - 1
			b.Form.ListBox1.SetSelected(i, True)
		Next
		Bench.OnModal(answers)
		b.Form.mnuChartData.PerformClick()
	End Sub

	' Raises a control's event through its protected On... method, as the window does.
	Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal args As EventArgs)
		' GetMethod on Control finds the protected On... methods declared there, and invoking one
		' runs the handlers the form attached to that event.
		GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {args})
	End Sub

	' Paints the chart into a bitmap.
	Private Shared Sub Paint(ByVal g As frmGraph)
		Using bmp As New Drawing.Bitmap(g.picGraph.ClientSize.Width, g.picGraph.ClientSize.Height), gr As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
			Raise(g.picGraph, "OnPaint", New PaintEventArgs(gr, g.picGraph.ClientRectangle))
		End Using
	End Sub

	<Fact> Public Sub SelectingReadingsSetsSelectedCount()
		Using b As New Bench
			b.Form.ListBox1.Items.AddRange(Bench.Readings)
			b.Form.ListBox1.SetSelected(0, True)
			b.Form.ListBox1.SetSelected(2, True)
			Assert.Equal("2", b.Form.txtSelected.Text)
		End Using
	End Sub

	<Fact> Public Sub FewerThanTwoSelectedOpensNoChart()
		Using b As New Bench
			Dim message As String = Nothing
			Dim graph As Form = Nothing
			' With one reading selected only the message box is expected, so the second answer
			' never runs and graph stays Nothing.
			Chart(b, Bench.Readings.Take(1).ToArray(), Bench.Acknowledge(Sub(m) message = m), Sub(f)
				graph = f
				f.Close()
			End Sub)
			Assert.Equal("You must select at least two data points for plotting.", message)
			Assert.Null(graph)
		End Using
	End Sub

	<Fact> Public Sub MixedPeriodsConvertToTheLargest()
		Using b As New Bench
			Dim message As String = Nothing
			Dim stats As String() = Nothing
			Chart(b, {"030 00010 12/01/26 09:00:00", "060 00030 12/01/26 09:01:00"}, Bench.Acknowledge(Sub(m) message = m), Sub(f)
				stats = DirectCast(f, frmGraph).TextBox1.Lines
				f.Close()
			End Sub)
			Assert.Equal("All data will be converted to 60 seconds.", message)
			' The 30-second count of 10, scaled to 60 seconds, becomes 20, so it is the minimum
			' and the 60-second count of 30 is the maximum.
			Assert.Equal({"Maximum counts=30", "Minimum counts=20"}, stats.Skip(1).Take(2))
			Assert.Equal("Count period in seconds=60", stats(5))
		End Using
	End Sub

	' The list's dates are month first, also under a day-first regional setting.
	<Fact> Public Sub GraphShowsAxesAndStatistics()
		Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
		Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
		Try
			Using b As New Bench
				Dim g As frmGraph = Nothing
				Dim labels As String() = Nothing
				Chart(b, Bench.Readings, Sub(f)
					g = DirectCast(f, frmGraph)
					labels = {g.YMAX.Text, g.YMIN.Text, g.XMIN.Text, g.XMAX.Text}
					f.Close()
				End Sub)
				Assert.Equal({"6", "2", "12/01/26 09:00:00", "12/01/26 09:02:00"}, labels)
				' Counts 2, 4 and 6 average 4; their squared deviations 4, 0 and 4 sum to 8, and 8
				' / (3 - 1) = 4 gives 2.000, the sample deviation.
				Assert.Equal({"Number of datapoints=3", "Maximum counts=6", "Minimum counts=2", "Standard deviation=2.000", "Average counts=4.000", "Count period in seconds=60"}, g.TextBox1.Lines)
			End Using
		Finally
			' Restoring the culture keeps later tests on this thread from running under en-GB.
			Threading.Thread.CurrentThread.CurrentCulture = culture
		End Try
	End Sub

	' Counts that are all zero, and readings listed twice, leave no range on an axis.
	<Fact> Public Sub GraphPaintsReadingsWithNoRange()
		Using b As New Bench
			Dim zero As String = Nothing
			Chart(b, {"060 00000 12/01/26 09:00:00", "060 00000 12/01/26 09:01:00"}, Sub(f)
				Paint(DirectCast(f, frmGraph))
				zero = DirectCast(f, frmGraph).YMAX.Text
				f.Close()
			End Sub)
			Assert.Equal("0", zero)
			Dim painted As Boolean = False
			b.Form.ListBox1.Items.Clear()
			' Equal times leave the time axis no range; painted is set only if Paint returns.
			Chart(b, {Bench.Readings(0), Bench.Readings(0)}, Sub(f)
				Paint(DirectCast(f, frmGraph))
				painted = True
				f.Close()
			End Sub)
			Assert.True(painted)
		End Using
	End Sub

	<Fact> Public Sub MouseOverGraphReadsOutDateAndCount()
		Using b As New Bench
			Dim readout As String = Nothing
			Chart(b, Bench.Readings, Sub(f)
				Dim g As frmGraph = DirectCast(f, frmGraph)
				' X 0 and the bottom pixel row point at the earliest time and the lowest count,
				' which is the first reading.
				Dim move As New MouseEventArgs(MouseButtons.None, 0, 0, g.picGraph.ClientSize.Height - 1, 0)
				Raise(g.picGraph, "OnMouseMove", move)
				readout = g.TextBox2.Text
				f.Close()
			End Sub)
			Assert.Equal("(12/01/26 09:00:00 , 2)", readout)
		End Using
	End Sub

	<Fact> Public Sub PrintLeavesAPdfPage()
		Using b As New Bench
			' The print is expected as a PDF under HOME, written after the click; polling allows
			' up to 30 seconds for it to appear.
			Dim pdfs As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
			Dim started As Date = Now.AddSeconds(-1)
			Chart(b, Bench.Readings, Sub(f)
				DirectCast(f, frmGraph).btnPRINT.PerformClick()
				f.Close()
			End Sub)
			Dim deadline As Date = Now.AddSeconds(30)
			While Not (Directory.Exists(pdfs) AndAlso Directory.GetFiles(pdfs, "*.pdf").Any(Function(p) File.GetLastWriteTime(p) > started)) AndAlso Now < deadline
				Threading.Thread.Sleep(500)
			End While
			Assert.True(Directory.GetFiles(pdfs, "*.pdf").Any(Function(p) File.GetLastWriteTime(p) > started))
		End Using
	End Sub
End Class
