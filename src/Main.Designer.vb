<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
	Inherits System.Windows.Forms.Form

	'Form 覆寫 Dispose 以清除元件清單。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'為 Windows Form 設計工具的必要項
	Private components As System.ComponentModel.IContainer

	'注意: 以下為 Windows Form 設計工具所需的程序
	'可以使用 Windows Form 設計工具進行修改。
	'請不要使用程式碼編輯器進行修改。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
		Me.lblCom = New System.Windows.Forms.Label()
		Me.cboCom = New System.Windows.Forms.ComboBox()
		Me.btnRead = New System.Windows.Forms.Button()
		Me.btnExit = New System.Windows.Forms.Button()
		Me.btnAbout = New System.Windows.Forms.Button()
		Me.cboSpeed1 = New System.Windows.Forms.ComboBox()
		Me.lblSpeed1 = New System.Windows.Forms.Label()
		Me.com1Box = New System.Windows.Forms.GroupBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.cboDelay1 = New System.Windows.Forms.ComboBox()
		Me.btnReset = New System.Windows.Forms.Button()
		Me.btnRun = New System.Windows.Forms.Button()
		Me.btnStop = New System.Windows.Forms.Button()
		Me.btnSave = New System.Windows.Forms.Button()
		Me.cboComSpeed = New System.Windows.Forms.ComboBox()
		Me.lblComSpeed = New System.Windows.Forms.Label()
		Me.com2Box = New System.Windows.Forms.GroupBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.cboDelay2 = New System.Windows.Forms.ComboBox()
		Me.cboSpeed2 = New System.Windows.Forms.ComboBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.com3Box = New System.Windows.Forms.GroupBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.cboDelay3 = New System.Windows.Forms.ComboBox()
		Me.cboSpeed3 = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.com1Box.SuspendLayout()
		Me.com2Box.SuspendLayout()
		Me.com3Box.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblCom
		'
		Me.lblCom.AutoSize = True
		Me.lblCom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCom.Location = New System.Drawing.Point(12, 21)
		Me.lblCom.Name = "lblCom"
		Me.lblCom.Size = New System.Drawing.Size(102, 21)
		Me.lblCom.TabIndex = 9
		Me.lblCom.Text = "電腦通訊埠 :"
		'
		'cboCom
		'
		Me.cboCom.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCom.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboCom.Location = New System.Drawing.Point(115, 18)
		Me.cboCom.Name = "cboCom"
		Me.cboCom.Size = New System.Drawing.Size(103, 27)
		Me.cboCom.TabIndex = 10
		'
		'btnRead
		'
		Me.btnRead.BackColor = System.Drawing.SystemColors.Control
		Me.btnRead.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnRead.Image = CType(resources.GetObject("btnRead.Image"), System.Drawing.Image)
		Me.btnRead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnRead.Location = New System.Drawing.Point(328, 113)
		Me.btnRead.Name = "btnRead"
		Me.btnRead.Size = New System.Drawing.Size(133, 46)
		Me.btnRead.TabIndex = 1
		Me.btnRead.Text = "讀取參數"
		Me.btnRead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnRead.UseVisualStyleBackColor = True
		'
		'btnExit
		'
		Me.btnExit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
		Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnExit.Location = New System.Drawing.Point(373, 462)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(88, 46)
		Me.btnExit.TabIndex = 0
		Me.btnExit.Text = "離開"
		Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnExit.UseVisualStyleBackColor = True
		'
		'btnAbout
		'
		Me.btnAbout.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
		Me.btnAbout.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnAbout.Location = New System.Drawing.Point(373, 287)
		Me.btnAbout.Name = "btnAbout"
		Me.btnAbout.Size = New System.Drawing.Size(88, 46)
		Me.btnAbout.TabIndex = 6
		Me.btnAbout.Text = "關於"
		Me.btnAbout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnAbout.UseVisualStyleBackColor = True
		'
		'cboSpeed1
		'
		Me.cboSpeed1.BackColor = System.Drawing.SystemColors.Window
		Me.cboSpeed1.Font = New System.Drawing.Font("Consolas", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSpeed1.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboSpeed1.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200", "128000", "187500", "230400"})
		Me.cboSpeed1.Location = New System.Drawing.Point(155, 31)
		Me.cboSpeed1.Name = "cboSpeed1"
		Me.cboSpeed1.Size = New System.Drawing.Size(98, 28)
		Me.cboSpeed1.TabIndex = 1
		'
		'lblSpeed1
		'
		Me.lblSpeed1.AutoSize = True
		Me.lblSpeed1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSpeed1.Location = New System.Drawing.Point(33, 35)
		Me.lblSpeed1.Name = "lblSpeed1"
		Me.lblSpeed1.Size = New System.Drawing.Size(120, 21)
		Me.lblSpeed1.TabIndex = 0
		Me.lblSpeed1.Text = "傳輸速率(bps) :"
		'
		'com1Box
		'
		Me.com1Box.Controls.Add(Me.Label4)
		Me.com1Box.Controls.Add(Me.cboDelay1)
		Me.com1Box.Controls.Add(Me.cboSpeed1)
		Me.com1Box.Controls.Add(Me.lblSpeed1)
		Me.com1Box.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.com1Box.Location = New System.Drawing.Point(19, 103)
		Me.com1Box.Name = "com1Box"
		Me.com1Box.Size = New System.Drawing.Size(277, 126)
		Me.com1Box.TabIndex = 11
		Me.com1Box.TabStop = False
		Me.com1Box.Text = "COM1"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(37, 80)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(116, 21)
		Me.Label4.TabIndex = 4
		Me.Label4.Text = "接收延遲(ms) :"
		'
		'cboDelay1
		'
		Me.cboDelay1.BackColor = System.Drawing.SystemColors.Window
		Me.cboDelay1.Font = New System.Drawing.Font("Consolas", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDelay1.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboDelay1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
		Me.cboDelay1.Location = New System.Drawing.Point(155, 76)
		Me.cboDelay1.Name = "cboDelay1"
		Me.cboDelay1.Size = New System.Drawing.Size(98, 28)
		Me.cboDelay1.TabIndex = 3
		'
		'btnReset
		'
		Me.btnReset.BackColor = System.Drawing.SystemColors.Control
		Me.btnReset.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnReset.Image = CType(resources.GetObject("btnReset.Image"), System.Drawing.Image)
		Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnReset.Location = New System.Drawing.Point(328, 229)
		Me.btnReset.Name = "btnReset"
		Me.btnReset.Size = New System.Drawing.Size(133, 46)
		Me.btnReset.TabIndex = 3
		Me.btnReset.Text = "恢復出廠值"
		Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnReset.UseVisualStyleBackColor = True
		'
		'btnRun
		'
		Me.btnRun.BackColor = System.Drawing.SystemColors.Control
		Me.btnRun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnRun.Image = CType(resources.GetObject("btnRun.Image"), System.Drawing.Image)
		Me.btnRun.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnRun.Location = New System.Drawing.Point(240, 23)
		Me.btnRun.Name = "btnRun"
		Me.btnRun.Size = New System.Drawing.Size(104, 64)
		Me.btnRun.TabIndex = 4
		Me.btnRun.Text = "開啟通訊埠"
		Me.btnRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnRun.UseVisualStyleBackColor = True
		'
		'btnStop
		'
		Me.btnStop.BackColor = System.Drawing.SystemColors.Control
		Me.btnStop.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStop.Image = CType(resources.GetObject("btnStop.Image"), System.Drawing.Image)
		Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnStop.Location = New System.Drawing.Point(357, 23)
		Me.btnStop.Name = "btnStop"
		Me.btnStop.Size = New System.Drawing.Size(104, 64)
		Me.btnStop.TabIndex = 5
		Me.btnStop.Text = "關閉通訊埠"
		Me.btnStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnStop.UseVisualStyleBackColor = True
		'
		'btnSave
		'
		Me.btnSave.BackColor = System.Drawing.SystemColors.Control
		Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
		Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnSave.Location = New System.Drawing.Point(328, 171)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(133, 46)
		Me.btnSave.TabIndex = 2
		Me.btnSave.Text = "寫入參數"
		Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnSave.UseVisualStyleBackColor = True
		'
		'cboComSpeed
		'
		Me.cboComSpeed.Font = New System.Drawing.Font("微軟正黑體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboComSpeed.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboComSpeed.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200", "128000", "187500", "230400"})
		Me.cboComSpeed.Location = New System.Drawing.Point(115, 60)
		Me.cboComSpeed.Name = "cboComSpeed"
		Me.cboComSpeed.Size = New System.Drawing.Size(103, 27)
		Me.cboComSpeed.TabIndex = 13
		'
		'lblComSpeed
		'
		Me.lblComSpeed.AutoSize = True
		Me.lblComSpeed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblComSpeed.Location = New System.Drawing.Point(29, 63)
		Me.lblComSpeed.Name = "lblComSpeed"
		Me.lblComSpeed.Size = New System.Drawing.Size(85, 21)
		Me.lblComSpeed.TabIndex = 12
		Me.lblComSpeed.Text = "通訊速度 :"
		'
		'com2Box
		'
		Me.com2Box.Controls.Add(Me.Label5)
		Me.com2Box.Controls.Add(Me.cboDelay2)
		Me.com2Box.Controls.Add(Me.cboSpeed2)
		Me.com2Box.Controls.Add(Me.Label6)
		Me.com2Box.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.com2Box.Location = New System.Drawing.Point(19, 242)
		Me.com2Box.Name = "com2Box"
		Me.com2Box.Size = New System.Drawing.Size(277, 126)
		Me.com2Box.TabIndex = 15
		Me.com2Box.TabStop = False
		Me.com2Box.Text = "COM2"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(37, 80)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(116, 21)
		Me.Label5.TabIndex = 4
		Me.Label5.Text = "接收延遲(ms) :"
		'
		'cboDelay2
		'
		Me.cboDelay2.BackColor = System.Drawing.SystemColors.Window
		Me.cboDelay2.Font = New System.Drawing.Font("Consolas", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDelay2.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboDelay2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
		Me.cboDelay2.Location = New System.Drawing.Point(155, 76)
		Me.cboDelay2.Name = "cboDelay2"
		Me.cboDelay2.Size = New System.Drawing.Size(98, 28)
		Me.cboDelay2.TabIndex = 3
		'
		'cboSpeed2
		'
		Me.cboSpeed2.BackColor = System.Drawing.SystemColors.Window
		Me.cboSpeed2.Font = New System.Drawing.Font("Consolas", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSpeed2.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboSpeed2.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200", "128000", "187500", "230400"})
		Me.cboSpeed2.Location = New System.Drawing.Point(155, 31)
		Me.cboSpeed2.Name = "cboSpeed2"
		Me.cboSpeed2.Size = New System.Drawing.Size(98, 28)
		Me.cboSpeed2.TabIndex = 1
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(33, 35)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(120, 21)
		Me.Label6.TabIndex = 0
		Me.Label6.Text = "傳輸速率(bps) :"
		'
		'com3Box
		'
		Me.com3Box.Controls.Add(Me.Label1)
		Me.com3Box.Controls.Add(Me.cboDelay3)
		Me.com3Box.Controls.Add(Me.cboSpeed3)
		Me.com3Box.Controls.Add(Me.Label2)
		Me.com3Box.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.com3Box.Location = New System.Drawing.Point(19, 382)
		Me.com3Box.Name = "com3Box"
		Me.com3Box.Size = New System.Drawing.Size(277, 126)
		Me.com3Box.TabIndex = 16
		Me.com3Box.TabStop = False
		Me.com3Box.Text = "COM3"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(37, 80)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(116, 21)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "接收延遲(ms) :"
		'
		'cboDelay3
		'
		Me.cboDelay3.BackColor = System.Drawing.SystemColors.Window
		Me.cboDelay3.Font = New System.Drawing.Font("Consolas", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDelay3.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboDelay3.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
		Me.cboDelay3.Location = New System.Drawing.Point(155, 76)
		Me.cboDelay3.Name = "cboDelay3"
		Me.cboDelay3.Size = New System.Drawing.Size(98, 28)
		Me.cboDelay3.TabIndex = 3
		'
		'cboSpeed3
		'
		Me.cboSpeed3.BackColor = System.Drawing.SystemColors.Window
		Me.cboSpeed3.Font = New System.Drawing.Font("Consolas", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSpeed3.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.cboSpeed3.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200", "128000", "187500", "230400"})
		Me.cboSpeed3.Location = New System.Drawing.Point(155, 31)
		Me.cboSpeed3.Name = "cboSpeed3"
		Me.cboSpeed3.Size = New System.Drawing.Size(98, 28)
		Me.cboSpeed3.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(33, 35)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(120, 21)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "傳輸速率(bps) :"
		'
		'Main
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(480, 525)
		Me.Controls.Add(Me.com3Box)
		Me.Controls.Add(Me.com2Box)
		Me.Controls.Add(Me.cboComSpeed)
		Me.Controls.Add(Me.lblComSpeed)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.btnRun)
		Me.Controls.Add(Me.btnStop)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.btnAbout)
		Me.Controls.Add(Me.btnReset)
		Me.Controls.Add(Me.btnRead)
		Me.Controls.Add(Me.cboCom)
		Me.Controls.Add(Me.lblCom)
		Me.Controls.Add(Me.com1Box)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "Main"
		Me.Text = "GXD-21C 二對一轉換器"
		Me.com1Box.ResumeLayout(False)
		Me.com1Box.PerformLayout()
		Me.com2Box.ResumeLayout(False)
		Me.com2Box.PerformLayout()
		Me.com3Box.ResumeLayout(False)
		Me.com3Box.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents lblCom As System.Windows.Forms.Label
	Friend WithEvents cboCom As System.Windows.Forms.ComboBox
	Friend WithEvents btnRead As System.Windows.Forms.Button
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents btnAbout As System.Windows.Forms.Button
	Friend WithEvents cboSpeed1 As System.Windows.Forms.ComboBox
	Friend WithEvents lblSpeed1 As System.Windows.Forms.Label
	Friend WithEvents com1Box As System.Windows.Forms.GroupBox
	Friend WithEvents btnReset As System.Windows.Forms.Button
	Friend WithEvents btnRun As System.Windows.Forms.Button
	Friend WithEvents btnStop As System.Windows.Forms.Button
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents cboComSpeed As System.Windows.Forms.ComboBox
	Friend WithEvents lblComSpeed As System.Windows.Forms.Label
	Friend WithEvents cboDelay1 As System.Windows.Forms.ComboBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents com2Box As System.Windows.Forms.GroupBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents cboDelay2 As System.Windows.Forms.ComboBox
	Friend WithEvents cboSpeed2 As System.Windows.Forms.ComboBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents com3Box As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cboDelay3 As System.Windows.Forms.ComboBox
	Friend WithEvents cboSpeed3 As System.Windows.Forms.ComboBox
	Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
