''' <summary>
''' Checks frmMain features that need no counter: the title in the caption and about item, the about
''' box, clearing the status, export and import through the file dialog, deleting the list and
''' exiting. File dialogs and the about box are modal, so Bench.OnModal is armed before each click
''' that opens one.
''' </summary>
Public Class MainTests
	<Fact> Public Sub WindowShowsTitleInCaptionAndAboutItem()
		Using b As New Bench
			Assert.Equal("Digital Geiger Counter", b.Form.Text)
			Assert.Equal("&About Digital Geiger Counter ...", b.Form.mnuAbout.Text)
			Assert.Equal({"&File", "&Help", "&DGC", "&Comm", "D&ata"}, b.Form.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
		End Using
	End Sub

	<Fact> Public Sub AboutShowsTitleAndClosesOnOK()
		Using b As New Bench
			Dim title As String = Nothing
			Bench.OnModal(Sub(f)
				title = DirectCast(f, frmAbout).lblTitle.Text
				Bench.Click(f, "OK")
			End Sub)
			b.Form.mnuAbout.PerformClick()
			Assert.Equal("Digital Geiger Counter", title)
		End Using
	End Sub

	<Fact> Public Sub ClearEmptiesStatus()
		Using b As New Bench
			b.Form.txtStatus.Text = "Port 3 is a Com Port."
			b.Form.btnClear.PerformClick()
			Assert.Equal("", b.Form.txtStatus.Text)
		End Using
	End Sub

	<Fact> Public Sub ExportWritesEachReadingAsALine()
		Using b As New Bench
			b.Form.ListBox1.Items.AddRange(Bench.Readings)
			Dim file As String = Path.Combine(b.Folder, "out.txt")
			Bench.OnModal(Bench.ChooseFile(file))
			b.Form.mnuExport.PerformClick()
			Assert.Equal(Bench.Readings, IO.File.ReadAllLines(file))
			' Status is txtStatus's first line, where the newest message sits.
			Assert.Equal("3 datapoints exported to textfile " & file, b.Status)
		End Using
	End Sub

	<Fact> Public Sub ImportAddsLinesAfterThoseListedAndSetsTotal()
		Using b As New Bench
			Dim file As String = Path.Combine(b.Folder, "in.txt")
			' The file holds only the last two readings and the first is already listed, so the
			' full list in order shows that import appends, and txtTotal counts all three.
			IO.File.WriteAllLines(file, Bench.Readings.Skip(1))
			b.Form.ListBox1.Items.Add(Bench.Readings(0))
			Bench.OnModal(Bench.ChooseFile(file))
			b.Form.mnuImport.PerformClick()
			Assert.Equal(Bench.Readings, b.Form.ListBox1.Items.Cast(Of String))
			Assert.Equal("3", b.Form.txtTotal.Text)
		End Using
	End Sub

	<Fact> Public Sub DeleteDataEmptiesListAndCounts()
		Using b As New Bench
			b.Form.ListBox1.Items.AddRange(Bench.Readings)
			b.Form.ListBox1.SetSelected(1, True)
			' With only one item selected, the whole list is expected to empty.
			b.Form.mnuDeleteUData.PerformClick()
			Assert.Equal(0, b.Form.ListBox1.Items.Count)
			Assert.Equal("0", b.Form.txtTotal.Text)
			Assert.Equal("0", b.Form.txtSelected.Text)
		End Using
	End Sub

	<Fact> Public Sub ExitClosesWindow()
		Using b As New Bench
			b.Form.mnuExit.PerformClick()
			Assert.True(b.Form.IsDisposed)
		End Using
	End Sub
End Class
