' The jobs of the Main form, clicked as a user would; the serial jobs talk to the converter's
' stand-in (stubs/Converter.vb) over a socat pseudo-terminal pair, the timeout case to a pty that no one answers.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MainTests
	''' <summary>
	''' The process id in the folder name keeps the pty links of test runs in different processes
	''' apart; StopConverter deletes the folder.
	''' </summary>
	Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "gxd21c-tests-" & Process.GetCurrentProcess().Id)
	''' <summary>
	''' Holds every socat and converter process started here, so the one-time teardown can kill them
	''' all.
	''' </summary>
	Private ReadOnly started As New List(Of Process)
	''' <summary>
	''' Each Start replaces this form, and CloseForm disposes it after every test.
	''' </summary>
	Private form As GXD_21C.Main

	<OneTimeSetUp>
	Public Sub StartConverter()
		IO.Directory.CreateDirectory(dir)
		' The converter process gets one end of this pair and the form opens "port". The second
		' pair leaves "nobody" unopened, so nothing ever answers on "silent".
		PtyPair("converter", "port")
		PtyPair("nobody", "silent")
		' Converter.exe runs under mono with its pty path as its only argument.
		started.Add(Process.Start("mono", IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "Converter.exe") & " " & Pty("converter")))
		' Gives the converter process time to open its end before the first test sends to it.
		Threading.Thread.Sleep(1000)
	End Sub

	<OneTimeTearDown>
	Public Sub StopConverter()
		' The socat processes are killed along with the converter before the folder holding their
		' links is deleted.
		For Each p In started : p.Kill() : Next
		IO.Directory.Delete(dir, True)
	End Sub

	<TearDown>
	Public Sub CloseForm()
		' RS232 is Nothing when a test never opened a port. Any open port is closed before the
		' form is disposed.
		If form.RS232 IsNot Nothing Then form.RS232.Close()
		form.Dispose()
	End Sub

	Private Function Pty(name As String) As String
		Return IO.Path.Combine(dir, name)
	End Function

	Private Sub PtyPair(a As String, b As String)
		' raw and echo=0 pass bytes through unchanged and unechoed. link= names each end by a path
		' in the test folder.
		started.Add(Process.Start("socat", String.Format("pty,raw,echo=0,link={0} pty,raw,echo=0,link={1}", Pty(a), Pty(b))))
		' socat creates the links after it starts, so this polls until both paths exist.
		Do Until IO.File.Exists(Pty(a)) AndAlso IO.File.Exists(Pty(b)) : Threading.Thread.Sleep(50) : Loop
	End Sub

	Private Sub Start()
		form = New GXD_21C.Main
		form.Show()
	End Sub

	' Clicks a button and answers each box it shows with its first button (Yes for a question);
	' returns "caption: message" of each box.
	Private Function Click(button As Button) As List(Of String)
		Dim seen As New List(Of String)
		' PerformClick does not return while a modal box is up. This timer still ticks on the UI
		' thread inside that box's message loop and answers the box from there.
		Using timer As New Timer With {.Interval = 50}
			AddHandler timer.Tick, Sub()
									   ' The list is a snapshot, because answering a box closes it
									   ' and changes OpenForms.
									   For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
										   If box Is form OrElse box.AcceptButton Is Nothing Then Continue For
										   ' Boxes with a private msgbox_text field report that
										   ' text. Others, such as About, report their controls'
										   ' texts joined by spaces, as the expected string in the
										   ' About test shows.
										   Dim message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
										   seen.Add(box.Text & ": " & If(message IsNot Nothing, message.GetValue(box),
											   String.Join(" ", box.Controls.Cast(Of Control).Select(Function(c) c.Text))))
										   box.AcceptButton.PerformClick()
									   Next
								   End Sub
			timer.Start()
			' Returns only after the click's handler and every box it raised are done, so seen is
			' complete here.
			button.PerformClick()
		End Using
		Return seen
	End Function

	Private Sub OpenOn(path As String)
		Start()
		form.cboCom.Text = path
		form.cboComSpeed.Text = "9600"
		' Any box here would mean the port failed to open.
		Assert.That(Click(form.btnRun), [Is].Empty)
	End Sub

	' Puts values into the converter through the program's own SendData, as a write would.
	Private Sub Hold(ParamArray values As Byte())
		' Hold(1, 7, 4, 12, 7, 20) sends 02 3D 01 07 04 0C 07 14 03, a write frame that the
		' converter stores and answers with 06.
		form.SendData(New Byte() {&H2, &H3D}.Concat(values).Concat({CByte(&H3)}).ToArray(), 500, 100)
	End Sub

	Private Function Fields() As String()
		' The order matches the converter's s1 d1 s2 d2 s3 d3.
		Return {form.cboSpeed1.Text, form.cboDelay1.Text, form.cboSpeed2.Text, form.cboDelay2.Text, form.cboSpeed3.Text, form.cboDelay3.Text}
	End Function

	Private Sub SetFields(ParamArray values As String())
		form.cboSpeed1.Text = values(0) : form.cboDelay1.Text = values(1)
		form.cboSpeed2.Text = values(2) : form.cboDelay2.Text = values(3)
		form.cboSpeed3.Text = values(4) : form.cboDelay3.Text = values(5)
	End Sub

	' What is enabled only while the port is open.
	Private Function OpenOnly() As Control()
		Return {form.com1Box, form.com2Box, form.com3Box, form.btnRead, form.btnSave, form.btnReset, form.btnStop}
	End Function

	Private Sub AssertClosedState()
		Assert.That(OpenOnly().Any(Function(c) c.Enabled), [Is].False)
		Assert.That(form.btnRun.Enabled And form.cboCom.Enabled And form.cboComSpeed.Enabled, [Is].True)
	End Sub

	<Test>
	Public Sub Start_ShowsVersionSavedPortAndSpeed_Closed()
		' The settings are set before Start, so the form's load reads them.
		GXD_21C.My.Settings.ComPort = "/dev/ttyUSB7"
		GXD_21C.My.Settings.ComSpeed = "57600"
		Start()
		Assert.That(form.Text, Does.EndWith("v" & GetType(GXD_21C.Main).Assembly.GetName().Version.ToString()))
		Assert.That(form.cboCom.Text, [Is].EqualTo("/dev/ttyUSB7"))
		Assert.That(form.cboComSpeed.Text, [Is].EqualTo("57600"))
		AssertClosedState()
	End Sub

	<Test>
	Public Sub Exit_SavesPositionPortAndSpeed_ForTheNextStart()
		Start()
		form.Location = New Drawing.Point(123, 45)
		form.cboCom.Text = "/dev/ttyUSB3"
		form.cboComSpeed.Text = "115200"
		Click(form.btnExit)
		Assert.That(form.IsDisposed, [Is].True)

		' Reload drops the in-memory values, so the next Start sees only what Exit saved.
		GXD_21C.My.Settings.Reload()
		Start()
		Assert.That(form.Location, [Is].EqualTo(New Drawing.Point(123, 45)))
		Assert.That(form.cboCom.Text, [Is].EqualTo("/dev/ttyUSB3"))
		Assert.That(form.cboComSpeed.Text, [Is].EqualTo("115200"))
	End Sub

	<Test>
	Public Sub About_ShowsNameAndVersion_AndReturnsToMain()
		Start()
		Dim seen = Click(form.btnAbout)
		' The About box has no msgbox_text, so its entry is the caption followed by the texts of
		' its OK button and labels.
		Assert.That(seen, [Is].EqualTo({"關於: 確定 v" & GetType(GXD_21C.Main).Assembly.GetName().Version.ToString() & " GXD-21C 二對一轉換器"}))
		Assert.That(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is GXD_21C.About), [Is].False)
		Assert.That(form.Visible, [Is].True)
	End Sub

	<Test>
	Public Sub Open_GivesOpenStateAndEmptyFields()
		Start()
		' The fields are filled first, so the test shows that opening clears them.
		SetFields("9600", "5", "9600", "5", "9600", "5")
		form.cboCom.Text = Pty("port")
		form.cboComSpeed.Text = "9600"
		Assert.That(Click(form.btnRun), [Is].Empty)
		Assert.That(form.RS232.IsOpen, [Is].True)
		Assert.That(OpenOnly().All(Function(c) c.Enabled), [Is].True)
		Assert.That(form.btnRun.Enabled Or form.cboCom.Enabled Or form.cboComSpeed.Enabled, [Is].False)
		Assert.That(Fields(), [Is].All.Empty)
	End Sub

	<Test>
	Public Sub Open_OnAMissingPath_ShowsTheErrorAndStaysClosed()
		Start()
		form.cboCom.Text = Pty("no-such-port")
		form.cboComSpeed.Text = "9600"
		Dim seen = Click(form.btnRun)
		' The message comes from the failure and so is not fixed; only the caption is checked.
		Assert.That(seen, Has.Count.EqualTo(1).And.All.StartsWith("開啟通訊埠: "))
		AssertClosedState()
	End Sub

	<Test>
	Public Sub Read_ShowsTheValuesTheConverterHolds()
		OpenOn(Pty("port"))
		' Speed indexes 1, 4 and 7 show as 19200, 115200 and 230400; delays show as their numbers.
		Hold(1, 7, 4, 12, 7, 20)
		Assert.That(Click(form.btnRead), [Is].EqualTo({"讀取參數: 參數讀取完畢 !!"}))
		Assert.That(Fields(), [Is].EqualTo({"19200", "7", "115200", "12", "230400", "20"}))
	End Sub

	<Test>
	Public Sub Write_StoresTheChosenValues()
		OpenOn(Pty("port"))
		SetFields("38400", "3", "128000", "9", "187500", "1")
		' The first box is the confirmation question, answered Yes by Click; the second reports
		' completion.
		Assert.That(Click(form.btnSave), [Is].EqualTo({"寫入參數: 寫入參數 !!", "寫入參數: 參數寫入完成 !!"}))
		Click(form.btnRead)
		Assert.That(Fields(), [Is].EqualTo({"38400", "3", "128000", "9", "187500", "1"}))
	End Sub

	<Test>
	Public Sub Write_WithAnEmptyBox_IsRefusedAndSendsNothing()
		OpenOn(Pty("port"))
		Hold(2, 2, 2, 2, 2, 2)
		SetFields("57600", "4", "57600", "", "57600", "4")
		Assert.That(Click(form.btnSave), [Is].EqualTo({"COM2 接收延遲: 【COM2 接收延遲】沒有資料 !!"}))
		Click(form.btnRead)
		' Index 2 shows as 38400, so the values held before are unchanged and the refused write
		' sent nothing.
		Assert.That(Fields(), [Is].EqualTo({"38400", "2", "38400", "2", "38400", "2"}))
	End Sub

	<Test>
	Public Sub Write_OnALineThatFailsAfterAnEarlierExchange_IsNotReportedDone()
		OpenOn(Pty("port"))
		Hold(0, 5, 0, 5, 0, 5)
		Click(form.btnStop)
		PtyPair("unplugged", "line")
		' The newest socat process is the one joining "unplugged" to "line".
		Dim line = started.Last()
		form.cboCom.Text = Pty("line")
		Assert.That(Click(form.btnRun), [Is].Empty)
		' It is removed from started so the teardown does not kill it again. Killing it breaks the
		' line after the open has succeeded.
		started.Remove(line) : line.Kill() : line.WaitForExit()
		SetFields("9600", "5", "9600", "5", "9600", "5")
		Dim seen = Click(form.btnSave)
		Assert.That(seen, Has.Some.StartsWith("通訊異常: "))
		Assert.That(seen, Has.No.Member("寫入參數: 參數寫入完成 !!"))
	End Sub

	<Test>
	Public Sub Reset_StoresTheFactoryValuesAndClearsTheFields()
		OpenOn(Pty("port"))
		Hold(3, 11, 3, 11, 3, 11)
		SetFields("57600", "11", "57600", "11", "57600", "11")
		Assert.That(Click(form.btnReset), [Is].EqualTo({"恢復出廠值: 恢復出廠預設值 !!", "恢復出廠值: 出廠預設值寫入完成 !!"}))
		Assert.That(Fields(), [Is].All.Empty)
		Click(form.btnRead)
		' Factory values are speed index 0 and delay 5 in every slot, which read back as 9600 and
		' 5.
		Assert.That(Fields(), [Is].EqualTo({"9600", "5", "9600", "5", "9600", "5"}))
	End Sub

	<Test>
	Public Sub Close_ReturnsToTheClosedStateAndClosesThePort()
		OpenOn(Pty("port"))
		' Keeps the port object so its state can still be checked after Stop.
		Dim port = form.RS232
		Assert.That(Click(form.btnStop), [Is].Empty)
		Assert.That(port.IsOpen, [Is].False)
		AssertClosedState()
	End Sub

	<Test>
	Public Sub Read_OnAPortThatIsNoLongerOpen_SaysItIsNotOpen()
		OpenOn(Pty("port"))
		' Closing the port outside the form leaves Read enabled, so the click reaches the send,
		' which reports the port as not open.
		form.RS232.Close()
		Assert.That(Click(form.btnRead), [Is].EqualTo({"傳送: 通訊埠尚未開啟 !!"}))
	End Sub

	<Test>
	Public Sub Read_FromAPeerThatDoesNotAnswer_TimesOutWithEmptyFields()
		' Nothing reads or answers on "silent", so Read waits until it times out.
		OpenOn(Pty("silent"))
		SetFields("9600", "5", "9600", "5", "9600", "5")
		Assert.That(Click(form.btnRead), [Is].EqualTo({"讀取參數: 【讀取參數】通訊愈時 !!"}))
		Assert.That(Fields(), [Is].All.Empty)
	End Sub
End Class
