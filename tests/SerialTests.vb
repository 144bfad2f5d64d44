''' <summary>
''' Runs frmMain against the Counter process that Bench links in as COM3 with its three readings.
''' Query picks the first Comm menu item as the port and then queries the counter, which the upload,
''' erase and set date jobs need first. Results are read from txtStatus, newest line first.
''' </summary>
Public Class SerialTests
	Private Shared Function Query(ByVal b As Bench) As String
		b.Form.mnuComm.MenuItems(0).PerformClick()
		b.Form.mnuQuery.PerformClick()
		Return b.Status
	End Function

	Private Shared Sub EraseAnsweredYes(ByVal b As Bench)
		Query(b)
		Bench.OnModal(Sub(f) Bench.Click(f, "Yes"))
		b.Form.mnuErase.PerformClick()
	End Sub

	<Fact> Public Sub StartListsTheCounterPortAlone()
		Using b As New Bench(True)
			' The fresh folder holds only the COM3 link, so the Comm menu lists it alone.
			Assert.Equal({"COM3"}, b.Form.mnuComm.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
			Assert.Equal("Port 3 is a Com Port.", b.Status)
		End Using
	End Sub

	<Fact> Public Sub QueryNeedsAPort()
		Using b As New Bench(True)
			Dim message As String = Nothing
			Bench.OnModal(Bench.Acknowledge(Sub(m) message = m))
			b.Form.mnuQuery.PerformClick()
			Assert.Equal("You must select a COM port first", message)
			Assert.False(b.Form.mnuUpload.Enabled)
		End Using
	End Sub

	<Fact> Public Sub QueryIdentifiesCounterAndEnablesItsJobs()
		Using b As New Bench(True)
			' The counter answers Q with the count byte 3, shown padded to three digits.
			Assert.Equal("Digital Geiger Counter with 003 datapoints identified on COM3", Query(b))
			Assert.True(b.Form.mnuUpload.Enabled AndAlso b.Form.mnuErase.Enabled AndAlso b.Form.mnuSetdate.Enabled)
		End Using
	End Sub

	<Fact> Public Sub UploadListsEachReading()
		Using b As New Bench(True)
			Query(b)
			b.Form.mnuUpload.PerformClick()
			Assert.Equal(Bench.Readings, b.Form.ListBox1.Items.Cast(Of String))
			Assert.Equal("3", b.Form.txtTotal.Text)
			Assert.Equal("Upload complete.", b.Status)
		End Using
	End Sub

	<Fact> Public Sub EraseEmptiesTheCounter()
		Using b As New Bench(True)
			EraseAnsweredYes(b)
			Assert.Equal("Digital Geiger Counter erase successful.", b.Status)
			Assert.Equal("Digital Geiger Counter with 000 datapoints identified on COM3", Query(b))
		End Using
	End Sub

	<Fact> Public Sub UploadReportsReadingsThatDoNotComeAsNotReceived()
		Using b As New Bench(True)
			EraseAnsweredYes(b)
			b.Form.mnuUpload.PerformClick()
			' The count queried before the erase was 3, so upload still asks for readings 3, 2 and
			' 1; the erased counter sends nothing, each read times out, and no item is listed.
			Assert.Equal({"Upload complete.", "Datapoint #3 not received!", "Datapoint #2 not received!", "Datapoint #1 not received!", "Uploading 3 datapoints..."}, b.Form.txtStatus.Lines.Take(5))
			Assert.Equal(0, b.Form.ListBox1.Items.Count)
		End Using
	End Sub

	<Fact> Public Sub ImportKeepsTheCounterCountForUpload()
		Using b As New Bench(True)
			Query(b)
			Dim file As String = Path.Combine(b.Folder, "in.txt")
			' Import raises txtTotal by 256, past what one byte holds, but upload still asks for
			' the counter's 3 readings, so the total ends at 259.
			IO.File.WriteAllLines(file, Enumerable.Repeat(Bench.Readings(0), 256))
			Bench.OnModal(Bench.ChooseFile(file))
			b.Form.mnuImport.PerformClick()
			b.Form.mnuUpload.PerformClick()
			Assert.Equal({"Upload complete.", "Datapoint #3 received.", "Datapoint #2 received.", "Datapoint #1 received.", "Uploading 3 datapoints..."}, b.Form.txtStatus.Lines.Take(5))
			Assert.Equal("259", b.Form.txtTotal.Text)
		End Using
	End Sub

	<Fact> Public Sub EraseAndSetDateFailWhenTheCounterIsGone()
		Using b As New Bench(True)
			Query(b)
			b.StopCounter()
			' Yes confirms the erase; OK answers the next message box.
			Bench.OnModal(Sub(f) Bench.Click(f, "Yes"), Sub(f) Bench.Click(f, "OK"))
			b.Form.mnuErase.PerformClick()
			Assert.Equal("Digital Geiger Counter erase failed!", b.Status)
			b.Form.mnuSetdate.PerformClick()
			Assert.Equal("Digital Geiger Counter set time/date failed!", b.Status)
		End Using
	End Sub

	<Fact> Public Sub SetDateSetsTheCounterClockToToday()
		Using b As New Bench(True)
			Query(b)
			Bench.OnModal(Sub(f) Bench.Click(f, "OK"))
			b.Form.mnuSetdate.PerformClick()
			Assert.Equal("Digital Geiger Counter set time/date successful.", b.Status)
			' Counter output reaches CounterOutput asynchronously, so the test waits briefly.
			Threading.Thread.Sleep(200)
			Assert.Contains("clock set to " & Format(Today, "MM/dd/yy"), b.CounterOutput)
		End Using
	End Sub
End Class
