Imports System.IO.Ports

Public Class Main
	''' <summary>
	''' Created anew by btnRun_Click and checked for Nothing and IsOpen by btnStop_Click,
	''' btnRead_Click, btnSave_Click and btnReset_Click before use; SendData uses it without its own
	''' check.
	''' </summary>
	Public WithEvents RS232 As SerialPort
	''' <summary>
	''' outByte holds the request frame that a button handler builds; inByte holds whatever reply
	''' SendData last collected, and handlers read it right after the call.
	''' </summary>
	Private inByte(), outByte() As Byte

#Region "Form events"
	Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Text = "GXD-21C 二對一轉換器 " & String.Format("v{0}", My.Application.Info.Version.ToString)

		' Restores the saved position while keeping the designer's width and height.
		Me.SetBounds(My.Settings.FormX, My.Settings.FormY, Me.Width, Me.Height)

		Dim ser As String() = SerialPort.GetPortNames
		For Each sp As String In ser
			cboCom.Items.Add(sp)
		Next
		' Setting Sorted after filling the list orders the port names already added.
		cboCom.Sorted = True

		' The saved port and speed are restored as plain text, even if that port is not among the
		' ports now present.
		cboCom.Text = My.Settings.ComPort
		cboComSpeed.Text = My.Settings.ComSpeed

		' Starts in the closed layout, so no read, write or reset is possible until a port is
		' opened.
		closeStatus()
	End Sub

	''' <summary>
	''' These values feed Main_Load on the next start.
	''' </summary>
	Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		My.Settings.FormX = Me.Location.X
		My.Settings.FormY = Me.Location.Y
		My.Settings.ComPort = cboCom.Text
		My.Settings.ComSpeed = cboComSpeed.Text
		My.Settings.Save()
	End Sub
#End Region

	Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
		Try
			' Opens at 8 data bits, no parity and one stop bit; a non-numeric speed makes CInt
			' throw, and any failure skips openStatus, so the form stays in the closed layout.
			RS232 = New SerialPort(cboCom.Text, CInt(cboComSpeed.Text), Parity.None, 8, StopBits.One)
			RS232.Open()
			openStatus()

			' Clears the fields so values from an earlier port are not taken for this one.
			cboSpeed1.Text = ""
			cboDelay1.Text = ""
			cboSpeed2.Text = ""
			cboDelay2.Text = ""
			cboSpeed3.Text = ""
			cboDelay3.Text = ""
		Catch ex As Exception
			MessageBox.Show(ex.Message, "開啟通訊埠", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
		Try
			If RS232 IsNot Nothing Then
				If RS232.IsOpen Then
					RS232.Dispose()
					RS232.Close()
				End If
			End If
			' Runs even when no port was open, so the form always returns to the closed layout.
			closeStatus()
		Catch ex As Exception
			MessageBox.Show(ex.Message, "關閉通訊埠", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
		If RS232 Is Nothing OrElse Not RS232.IsOpen Then
			MessageBox.Show("通訊埠尚未開啟 !!", "傳送", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		Try
			cboSpeed1.Text = ""
			cboDelay1.Text = ""
			cboSpeed2.Text = ""
			cboDelay2.Text = ""
			cboSpeed3.Text = ""
			cboDelay3.Text = ""

			' Read request is three bytes: 02, 3F, 03; the expected reply is eight bytes, 02, then
			' a speed code and a delay for each of the three channels, then 03.
			ReDim outByte(2)
			outByte(0) = &H2 : outByte(1) = &H3F : outByte(2) = &H3
			' Waits up to 500 ms and treats the reply as complete once no new byte arrives for 100
			' ms.
			SendData(outByte, 500, 100)

			' Any other length, including the empty array SendData leaves after an error, is
			' reported as a timeout.
			If inByte.Length = 8 Then
				If inByte(0) = &H2 And inByte(7) = &H3 Then
					' The speed code is compared as its decimal text; for example a reply byte of
					' 4 gives "115200", and a code above 7 leaves the field empty.
					Select Case inByte(1).ToString
						Case "0" : cboSpeed1.Text = "9600"
						Case "1" : cboSpeed1.Text = "19200"
						Case "2" : cboSpeed1.Text = "38400"
						Case "3" : cboSpeed1.Text = "57600"
						Case "4" : cboSpeed1.Text = "115200"
						Case "5" : cboSpeed1.Text = "128000"
						Case "6" : cboSpeed1.Text = "187500"
						Case "7" : cboSpeed1.Text = "230400"
						Case Else : cboSpeed1.Text = ""
					End Select
					Select Case inByte(3).ToString
						Case "0" : cboSpeed2.Text = "9600"
						Case "1" : cboSpeed2.Text = "19200"
						Case "2" : cboSpeed2.Text = "38400"
						Case "3" : cboSpeed2.Text = "57600"
						Case "4" : cboSpeed2.Text = "115200"
						Case "5" : cboSpeed2.Text = "128000"
						Case "6" : cboSpeed2.Text = "187500"
						Case "7" : cboSpeed2.Text = "230400"
						Case Else : cboSpeed2.Text = ""
					End Select
					Select Case inByte(5).ToString
						Case "0" : cboSpeed3.Text = "9600"
						Case "1" : cboSpeed3.Text = "19200"
						Case "2" : cboSpeed3.Text = "38400"
						Case "3" : cboSpeed3.Text = "57600"
						Case "4" : cboSpeed3.Text = "115200"
						Case "5" : cboSpeed3.Text = "128000"
						Case "6" : cboSpeed3.Text = "187500"
						Case "7" : cboSpeed3.Text = "230400"
						Case Else : cboSpeed3.Text = ""
					End Select
					' Delays are shown as the raw byte value, 0 to 255.
					cboDelay1.Text = inByte(2).ToString
					cboDelay2.Text = inByte(4).ToString
					cboDelay3.Text = inByte(6).ToString

					MessageBox.Show("參數讀取完畢 !!", "讀取參數", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Else
					MessageBox.Show("【讀取參數】通訊回應字串不正確 !!", "讀取參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End If
			Else
				MessageBox.Show("【讀取參數】通訊愈時 !!", "讀取參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, "讀取參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
		' Checks run in order, and the first empty field stops the write before anything is sent.
		If cboSpeed1.Text = "" Then
			MessageBox.Show("【COM1 傳輸速率】沒有資料 !!", "COM1 傳輸速率", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If
		If cboDelay1.Text = "" Then
			MessageBox.Show("【COM1 接收延遲】沒有資料 !!", "COM1 接收延遲", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		If cboSpeed2.Text = "" Then
			MessageBox.Show("【COM2 傳輸速率】沒有資料 !!", "COM2 傳輸速率", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If
		If cboDelay2.Text = "" Then
			MessageBox.Show("【COM2 接收延遲】沒有資料 !!", "COM2 接收延遲", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		If cboSpeed3.Text = "" Then
			MessageBox.Show("【COM3 傳輸速率】沒有資料 !!", "COM3 傳輸速率", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If
		If cboDelay3.Text = "" Then
			MessageBox.Show("【COM3 接收延遲】沒有資料 !!", "COM3 接收延遲", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		' The confirmation comes before the port check, so a closed port is only reported after
		' the user answers Yes.
		If MsgBox("寫入參數 !!", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "寫入參數") = MsgBoxResult.No Then Exit Sub

		If RS232 Is Nothing OrElse Not RS232.IsOpen Then
			MessageBox.Show("通訊埠尚未開啟 !!", "傳送", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		Try
			' Write frame is nine bytes: 02, 3D, then a speed code and a delay per channel, then
			' 03.
			ReDim outByte(8)
			outByte(0) = &H2 : outByte(1) = &H3D
			' The speed code is the item position, so the list order must follow the codes 0–7
			' decoded in btnRead_Click; with no selection CByte(-1) throws, and a delay outside
			' 0–255 throws too, both ending in the Catch below.
			outByte(2) = CByte(cboSpeed1.SelectedIndex) : outByte(3) = CByte(cboDelay1.Text)
			outByte(4) = CByte(cboSpeed2.SelectedIndex) : outByte(5) = CByte(cboDelay2.Text)
			outByte(6) = CByte(cboSpeed3.SelectedIndex) : outByte(7) = CByte(cboDelay3.Text)
			outByte(8) = &H3
			SendData(outByte, 500, 100)

			' Success is a single 06 byte; anything longer or shorter counts as a timeout.
			If inByte.Length = 1 Then
				If inByte(0) = &H6 Then
					MessageBox.Show("參數寫入完成 !!", "寫入參數", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Else
					MessageBox.Show("【寫入參數】通訊回應字串不正確 !!", "寫入參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End If
			Else
				MessageBox.Show("【寫入參數】通訊愈時 !!", "寫入參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, "寫入參數，", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
		If MsgBox("恢復出廠預設值 !!", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "恢復出廠值") = MsgBoxResult.No Then Exit Sub

		If RS232 Is Nothing OrElse Not RS232.IsOpen Then
			MessageBox.Show("通訊埠尚未開啟 !!", "傳送", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		Try
			ReDim outByte(8)
			outByte(0) = &H2 : outByte(1) = &H3D
			' Default for each channel is speed code 0, which btnRead_Click shows as 9600, and
			' delay 5.
			outByte(2) = 0 : outByte(3) = 5
			outByte(4) = 0 : outByte(5) = 5
			outByte(6) = 0 : outByte(7) = 5
			outByte(8) = &H3
			SendData(outByte, 500, 100)

			If inByte.Length = 1 Then
				If inByte(0) = &H6 Then
					' Fields are cleared rather than filled with the defaults, so the user must
					' Read to see the device's values.
					cboSpeed1.Text = ""
					cboDelay1.Text = ""
					cboSpeed2.Text = ""
					cboDelay2.Text = ""
					cboSpeed3.Text = ""
					cboDelay3.Text = ""

					MessageBox.Show("出廠預設值寫入完成 !!", "恢復出廠值", MessageBoxButtons.OK, MessageBoxIcon.Information)
				Else
					MessageBox.Show("寫入出廠預設值，通訊回應字串不正確 !!", "恢復出廠值", MessageBoxButtons.OK, MessageBoxIcon.Error)
				End If
			Else
				MessageBox.Show("寫入出廠預設值，通訊愈時 !!", "恢復出廠值", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, "恢復出廠值", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
		Dim ab As New About
		ab.ShowDialog()
	End Sub

	Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
		Me.Close()
	End Sub

	Private Sub closeStatus()
		com1Box.Enabled = False
		com2Box.Enabled = False
		com3Box.Enabled = False
		btnRead.Enabled = False
		btnSave.Enabled = False
		btnReset.Enabled = False
		btnAbout.Enabled = True
		cboCom.Enabled = True
		cboComSpeed.Enabled = True
		btnRun.Enabled = True
		btnStop.Enabled = False
		' Moves focus to the Exit button when the form switches layout.
		btnExit.Focus()
	End Sub

	Private Sub openStatus()
		com1Box.Enabled = True
		com2Box.Enabled = True
		com3Box.Enabled = True
		btnRead.Enabled = True
		btnSave.Enabled = True
		btnReset.Enabled = True
		btnAbout.Enabled = True
		cboCom.Enabled = False
		cboComSpeed.Enabled = False
		btnRun.Enabled = False
		btnStop.Enabled = True
		btnExit.Focus()
	End Sub

#Region "Combo box"
	''' <summary>
	''' Rebuilds the list on every click so ports plugged in after start appear; Sorted stays True,
	''' so the new items are ordered too.
	''' </summary>
	Private Sub cboCom_Click(sender As Object, e As EventArgs) Handles cboCom.Click
		cboCom.Items.Clear()
		Dim ser As String() = SerialPort.GetPortNames
		For Each sp As String In ser
			cboCom.Items.Add(sp)
		Next
	End Sub
	Private Sub cboSpeed1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSpeed1.KeyPress
		' Replacing the key with Chr(0) discards typing, so these fields change only by choosing a
		' list item or through Read.
		e.KeyChar = Chr(0)
	End Sub
	Private Sub cboDelay1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboDelay1.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub cboSpeed2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSpeed2.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub cboDelay2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboDelay2.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub cboSpeed3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboSpeed3.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	Private Sub cboDelay3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboDelay3.KeyPress
		e.KeyChar = Chr(0)
	End Sub
#End Region

#Region "RS-232 function"
	''' <summary>
	''' Clears stale input, writes the frame, then polls every 10 ms; a reply counts as complete
	''' when its byte count stays unchanged across Delay ms, or when TimeOut ms pass. For example,
	''' with 500/100 an 8-byte reply arriving at 30 ms is still 8 bytes after the 100 ms sleep, so
	''' the loop ends near 130 ms.
	''' </summary>
	Public Sub SendData(ByVal sBuf As Byte(), ByVal TimeOut As Integer, ByVal Delay As Integer)
		Dim start As Integer = Environment.TickCount

		Try
			RS232.DiscardInBuffer()
			RS232.Write(sBuf, 0, sBuf.Length)

			Do
				If RS232.BytesToRead > 0 Then
					Dim nCount As Integer = RS232.BytesToRead
					Threading.Thread.Sleep(Delay)
					' If more bytes came in during the wait, polling goes on until the count
					' settles or time runs out.
					If nCount = RS232.BytesToRead Then Exit Do
				End If

				' Keeps the form painting during the wait, since this runs on the UI thread.
				Application.DoEvents()
				Threading.Thread.Sleep(10)
			Loop While (Environment.TickCount - start) <= TimeOut

			' With zero bytes waiting this becomes ReDim inByte(-1), an empty array, which callers
			' take as a timeout.
			ReDim inByte(RS232.BytesToRead - 1)
			If inByte.Length > 0 Then RS232.Read(inByte, 0, inByte.Length)
		Catch ex As Exception
			' An empty reply on any error makes the callers' length checks fail instead of reading
			' an old reply.
			ReDim inByte(-1)
			MessageBox.Show(ex.Message, "通訊異常", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
#End Region

	''' <summary>
	''' Waits DT milliseconds while pumping window messages, with no sleep between checks.
	''' </summary>
	Public Sub TimeDelay(ByVal DT As Integer)
		Dim start As Integer = Environment.TickCount
		Do
			If (Environment.TickCount - start) >= DT Then Exit Do
			Application.DoEvents()
		Loop
	End Sub
End Class
