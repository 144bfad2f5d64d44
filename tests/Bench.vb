' Starts frmMain in a fresh folder, with the counter's stand-in linked in as COM3 when asked,
' and answers the modal forms that its menu items open from a WinForms Timer.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Bench
	Implements IDisposable
	Public Shared ReadOnly Readings As String() = {"060 00002 12/01/26 09:00:00", "060 00004 12/01/26 09:01:00", "060 00006 12/01/26 09:02:00"}
	Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Public ReadOnly Form As frmMain
	Private ReadOnly m_Output As New Text.StringBuilder
	Private m_Counter As Process
	Private Shared s_Timers As New List(Of Timer)

	Public Sub New(Optional ByVal withCounter As Boolean = False)
		' Mono's file dialog falls back to the desktop folder when the folder that it used last
		' is gone, and stops with a warning when that is missing too.
		Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.GetTempPath())
		Directory.CreateDirectory(Folder)
		If withCounter Then
			File.WriteAllLines(Path.Combine(Folder, "readings.txt"), Readings)
			Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Counter.exe")
			m_Counter = Process.Start(New ProcessStartInfo("mono", """" & exe & """ COM3 readings.txt") With {.WorkingDirectory = Folder, .UseShellExecute = False, .RedirectStandardOutput = True})
			AddHandler m_Counter.OutputDataReceived, Sub(s, e)
				SyncLock m_Output
					m_Output.AppendLine(e.Data)
				End SyncLock
			End Sub
			m_Counter.BeginOutputReadLine()
			Dim deadline As Date = Now.AddSeconds(20)
			While Not File.Exists(Path.Combine(Folder, "COM3")) AndAlso Now < deadline
				Threading.Thread.Sleep(100)
			End While
		End If
		Directory.SetCurrentDirectory(Folder)
		Form = New frmMain
		Form.Show()
		Application.DoEvents()
	End Sub

	' What the stand-in printed so far.
	Public ReadOnly Property CounterOutput() As String
		Get
			SyncLock m_Output
				Return m_Output.ToString()
			End SyncLock
		End Get
	End Property

	' The newest status line.
	Public ReadOnly Property Status() As String
		Get
			Return Form.txtStatus.Lines.FirstOrDefault()
		End Get
	End Property

	' Stops the counter's stand-in, as when the counter is unplugged.
	Public Sub StopCounter()
		If m_Counter IsNot Nothing Then m_Counter.Kill() : m_Counter.WaitForExit()
		m_Counter = Nothing
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		' Answers that no form took end with the test.
		s_Timers.ForEach(Sub(t) t.Dispose())
		s_Timers.Clear()
		If Not Form.IsDisposed Then Form.Close()
		StopCounter()
		Directory.SetCurrentDirectory(Path.GetTempPath())
		Directory.Delete(Folder, True)
	End Sub

	' Answers the modal forms that open next, one answer each, in order.
	Public Shared Sub OnModal(ByVal ParamArray answers() As Action(Of Form))
		Dim done As New List(Of Form)
		Dim t As New Timer With {.Interval = 100}
		s_Timers.Add(t)
		AddHandler t.Tick, Sub()
			Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not done.Contains(x))
			If f Is Nothing Then Return
			t.Stop()
			done.Add(f)
			' An answer that fails closes its form, so that the test goes on to fail.
			Try
				answers(done.Count - 1)(f)
			Catch
				f.Close()
			End Try
			If done.Count < answers.Length Then t.Start() Else t.Dispose()
		End Sub
		t.Start()
	End Sub

	' The text of a message box (Mono's MessageBoxForm).
	Public Shared Function MessageBoxText(ByVal f As Form) As String
		Return f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
	End Function

	' Reads a message box's text, then answers it OK.
	Public Shared Function Acknowledge(ByVal read As Action(Of String)) As Action(Of Form)
		Return Sub(f)
			read(MessageBoxText(f))
			Click(f, "OK")
		End Sub
	End Function

	Public Shared Sub Click(ByVal f As Form, ByVal button As String)
		f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
	End Sub

	' Answers a file dialog with the path.
	Public Shared Function ChooseFile(ByVal fileName As String) As Action(Of Form)
		Return Sub(f)
			f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
			f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
		End Sub
	End Function
End Class
