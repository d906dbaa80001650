<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class serialComm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents ExitButton As System.Windows.Forms.Button
	Public WithEvents timeOutBox As System.Windows.Forms.TextBox
	Public WithEvents responseBox As System.Windows.Forms.TextBox
	Public WithEvents clearButton As System.Windows.Forms.Button
	Public WithEvents closePort As System.Windows.Forms.Button
	Public WithEvents openPort As System.Windows.Forms.Button
	Public WithEvents stopBitChoice As System.Windows.Forms.ComboBox
	Public WithEvents baudChoice As System.Windows.Forms.ComboBox
	Public WithEvents parityChoice As System.Windows.Forms.ComboBox
	Public WithEvents dataBitChoice As System.Windows.Forms.ComboBox
	Public WithEvents portChoice As System.Windows.Forms.ComboBox
	Public WithEvents commandString As System.Windows.Forms.TextBox
	Public WithEvents lblTimeOut As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblStopBit As System.Windows.Forms.Label
	Public WithEvents lblBaudRate As System.Windows.Forms.Label
	Public WithEvents lblParity As System.Windows.Forms.Label
	Public WithEvents lblDataBits As System.Windows.Forms.Label
	Public WithEvents lblPortName As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.ExitButton = New System.Windows.Forms.Button
Me.timeOutBox = New System.Windows.Forms.TextBox
Me.responseBox = New System.Windows.Forms.TextBox
Me.clearButton = New System.Windows.Forms.Button
Me.closePort = New System.Windows.Forms.Button
Me.openPort = New System.Windows.Forms.Button
Me.stopBitChoice = New System.Windows.Forms.ComboBox
Me.baudChoice = New System.Windows.Forms.ComboBox
Me.parityChoice = New System.Windows.Forms.ComboBox
Me.dataBitChoice = New System.Windows.Forms.ComboBox
Me.portChoice = New System.Windows.Forms.ComboBox
Me.commandString = New System.Windows.Forms.TextBox
Me.lblTimeOut = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.lblStopBit = New System.Windows.Forms.Label
Me.lblBaudRate = New System.Windows.Forms.Label
Me.lblParity = New System.Windows.Forms.Label
Me.lblDataBits = New System.Windows.Forms.Label
Me.lblPortName = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
Me.SuspendLayout()
'
'ExitButton
'
Me.ExitButton.BackColor = System.Drawing.SystemColors.Control
Me.ExitButton.Cursor = System.Windows.Forms.Cursors.Default
Me.ExitButton.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ExitButton.ForeColor = System.Drawing.SystemColors.ControlText
Me.ExitButton.Location = New System.Drawing.Point(331, 102)
Me.ExitButton.Name = "ExitButton"
Me.ExitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ExitButton.Size = New System.Drawing.Size(89, 25)
Me.ExitButton.TabIndex = 2
Me.ExitButton.Text = "Done"
Me.ExitButton.UseVisualStyleBackColor = False
'
'timeOutBox
'
Me.timeOutBox.AcceptsReturn = True
Me.timeOutBox.BackColor = System.Drawing.SystemColors.Window
Me.timeOutBox.Cursor = System.Windows.Forms.Cursors.IBeam
Me.timeOutBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.timeOutBox.ForeColor = System.Drawing.SystemColors.WindowText
Me.timeOutBox.Location = New System.Drawing.Point(363, 64)
Me.timeOutBox.MaxLength = 0
Me.timeOutBox.Name = "timeOutBox"
Me.timeOutBox.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.timeOutBox.Size = New System.Drawing.Size(73, 20)
Me.timeOutBox.TabIndex = 19
Me.timeOutBox.Text = "500 "
'
'responseBox
'
Me.responseBox.AcceptsReturn = True
Me.responseBox.BackColor = System.Drawing.SystemColors.Window
Me.responseBox.Cursor = System.Windows.Forms.Cursors.IBeam
Me.responseBox.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.responseBox.ForeColor = System.Drawing.SystemColors.WindowText
Me.responseBox.Location = New System.Drawing.Point(8, 199)
Me.responseBox.MaxLength = 0
Me.responseBox.Multiline = True
Me.responseBox.Name = "responseBox"
Me.responseBox.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.responseBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.responseBox.Size = New System.Drawing.Size(428, 116)
Me.responseBox.TabIndex = 17
'
'clearButton
'
Me.clearButton.BackColor = System.Drawing.SystemColors.Control
Me.clearButton.Cursor = System.Windows.Forms.Cursors.Default
Me.clearButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.clearButton.ForeColor = System.Drawing.SystemColors.ControlText
Me.clearButton.Location = New System.Drawing.Point(379, 177)
Me.clearButton.Name = "clearButton"
Me.clearButton.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.clearButton.Size = New System.Drawing.Size(57, 20)
Me.clearButton.TabIndex = 16
Me.clearButton.Text = "Clear"
Me.clearButton.UseVisualStyleBackColor = False
'
'closePort
'
Me.closePort.BackColor = System.Drawing.SystemColors.Control
Me.closePort.Cursor = System.Windows.Forms.Cursors.Default
Me.closePort.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.closePort.ForeColor = System.Drawing.SystemColors.ControlText
Me.closePort.Location = New System.Drawing.Point(147, 91)
Me.closePort.Name = "closePort"
Me.closePort.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.closePort.Size = New System.Drawing.Size(89, 25)
Me.closePort.TabIndex = 14
Me.closePort.Text = "Close Port"
Me.closePort.UseVisualStyleBackColor = False
'
'openPort
'
Me.openPort.BackColor = System.Drawing.SystemColors.Control
Me.openPort.Cursor = System.Windows.Forms.Cursors.Default
Me.openPort.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.openPort.ForeColor = System.Drawing.SystemColors.ControlText
Me.openPort.Location = New System.Drawing.Point(27, 91)
Me.openPort.Name = "openPort"
Me.openPort.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.openPort.Size = New System.Drawing.Size(89, 25)
Me.openPort.TabIndex = 13
Me.openPort.Text = "Open Port"
Me.openPort.UseVisualStyleBackColor = False
'
'stopBitChoice
'
Me.stopBitChoice.BackColor = System.Drawing.SystemColors.Window
Me.stopBitChoice.Cursor = System.Windows.Forms.Cursors.Default
Me.stopBitChoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.stopBitChoice.ForeColor = System.Drawing.SystemColors.WindowText
Me.stopBitChoice.Items.AddRange(New Object(){"1", "2"})
Me.stopBitChoice.Location = New System.Drawing.Point(331, 36)
Me.stopBitChoice.Name = "stopBitChoice"
Me.stopBitChoice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.stopBitChoice.Size = New System.Drawing.Size(105, 24)
Me.stopBitChoice.TabIndex = 11
'
'baudChoice
'
Me.baudChoice.BackColor = System.Drawing.SystemColors.Window
Me.baudChoice.Cursor = System.Windows.Forms.Cursors.Default
Me.baudChoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.baudChoice.ForeColor = System.Drawing.SystemColors.WindowText
Me.baudChoice.Items.AddRange(New Object(){"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
Me.baudChoice.Location = New System.Drawing.Point(331, 8)
Me.baudChoice.Name = "baudChoice"
Me.baudChoice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.baudChoice.Size = New System.Drawing.Size(105, 24)
Me.baudChoice.TabIndex = 9
'
'parityChoice
'
Me.parityChoice.BackColor = System.Drawing.SystemColors.Window
Me.parityChoice.Cursor = System.Windows.Forms.Cursors.Default
Me.parityChoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.parityChoice.ForeColor = System.Drawing.SystemColors.WindowText
Me.parityChoice.Items.AddRange(New Object(){"None", "Even", "Odd"})
Me.parityChoice.Location = New System.Drawing.Point(111, 61)
Me.parityChoice.Name = "parityChoice"
Me.parityChoice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.parityChoice.Size = New System.Drawing.Size(105, 24)
Me.parityChoice.TabIndex = 7
'
'dataBitChoice
'
Me.dataBitChoice.BackColor = System.Drawing.SystemColors.Window
Me.dataBitChoice.Cursor = System.Windows.Forms.Cursors.Default
Me.dataBitChoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.dataBitChoice.ForeColor = System.Drawing.SystemColors.WindowText
Me.dataBitChoice.Items.AddRange(New Object(){"7", "8"})
Me.dataBitChoice.Location = New System.Drawing.Point(111, 33)
Me.dataBitChoice.Name = "dataBitChoice"
Me.dataBitChoice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.dataBitChoice.Size = New System.Drawing.Size(105, 24)
Me.dataBitChoice.TabIndex = 5
'
'portChoice
'
Me.portChoice.BackColor = System.Drawing.SystemColors.Window
Me.portChoice.Cursor = System.Windows.Forms.Cursors.Default
Me.portChoice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.portChoice.ForeColor = System.Drawing.SystemColors.WindowText
Me.portChoice.Items.AddRange(New Object(){"COM1", "COM2", "COM3", "COM4", "COM5", "COM6"})
Me.portChoice.Location = New System.Drawing.Point(111, 5)
Me.portChoice.Name = "portChoice"
Me.portChoice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.portChoice.Size = New System.Drawing.Size(105, 24)
Me.portChoice.TabIndex = 0
'
'commandString
'
Me.commandString.AcceptsReturn = True
Me.commandString.BackColor = System.Drawing.SystemColors.Window
Me.commandString.CausesValidation = False
Me.commandString.Cursor = System.Windows.Forms.Cursors.IBeam
Me.commandString.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.commandString.ForeColor = System.Drawing.SystemColors.WindowText
Me.commandString.Location = New System.Drawing.Point(8, 149)
Me.commandString.MaxLength = 0
Me.commandString.Name = "commandString"
Me.commandString.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.commandString.Size = New System.Drawing.Size(428, 22)
Me.commandString.TabIndex = 0
'
'lblTimeOut
'
Me.lblTimeOut.BackColor = System.Drawing.SystemColors.Control
Me.lblTimeOut.Cursor = System.Windows.Forms.Cursors.Default
Me.lblTimeOut.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTimeOut.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblTimeOut.Location = New System.Drawing.Point(259, 68)
Me.lblTimeOut.Name = "lblTimeOut"
Me.lblTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblTimeOut.Size = New System.Drawing.Size(89, 17)
Me.lblTimeOut.TabIndex = 18
Me.lblTimeOut.Text = "Timeout (ms) :"
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(12, 180)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(193, 22)
Me.Label2.TabIndex = 15
Me.Label2.Text = "Response Strings"
'
'lblStopBit
'
Me.lblStopBit.BackColor = System.Drawing.SystemColors.Control
Me.lblStopBit.Cursor = System.Windows.Forms.Cursors.Default
Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblStopBit.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblStopBit.Location = New System.Drawing.Point(259, 40)
Me.lblStopBit.Name = "lblStopBit"
Me.lblStopBit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblStopBit.Size = New System.Drawing.Size(73, 17)
Me.lblStopBit.TabIndex = 12
Me.lblStopBit.Text = "Stop Bits :"
'
'lblBaudRate
'
Me.lblBaudRate.BackColor = System.Drawing.SystemColors.Control
Me.lblBaudRate.Cursor = System.Windows.Forms.Cursors.Default
Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblBaudRate.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblBaudRate.Location = New System.Drawing.Point(259, 12)
Me.lblBaudRate.Name = "lblBaudRate"
Me.lblBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblBaudRate.Size = New System.Drawing.Size(73, 17)
Me.lblBaudRate.TabIndex = 10
Me.lblBaudRate.Text = "Baud Rate:"
'
'lblParity
'
Me.lblParity.BackColor = System.Drawing.SystemColors.Control
Me.lblParity.Cursor = System.Windows.Forms.Cursors.Default
Me.lblParity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblParity.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblParity.Location = New System.Drawing.Point(24, 68)
Me.lblParity.Name = "lblParity"
Me.lblParity.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblParity.Size = New System.Drawing.Size(92, 17)
Me.lblParity.TabIndex = 8
Me.lblParity.Text = "Parity :"
'
'lblDataBits
'
Me.lblDataBits.BackColor = System.Drawing.SystemColors.Control
Me.lblDataBits.Cursor = System.Windows.Forms.Cursors.Default
Me.lblDataBits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDataBits.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblDataBits.Location = New System.Drawing.Point(24, 40)
Me.lblDataBits.Name = "lblDataBits"
Me.lblDataBits.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblDataBits.Size = New System.Drawing.Size(92, 17)
Me.lblDataBits.TabIndex = 6
Me.lblDataBits.Text = "Data Bits:"
'
'lblPortName
'
Me.lblPortName.BackColor = System.Drawing.SystemColors.Control
Me.lblPortName.Cursor = System.Windows.Forms.Cursors.Default
Me.lblPortName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblPortName.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblPortName.Location = New System.Drawing.Point(24, 12)
Me.lblPortName.Name = "lblPortName"
Me.lblPortName.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblPortName.Size = New System.Drawing.Size(82, 17)
Me.lblPortName.TabIndex = 3
Me.lblPortName.Text = "Port Name :"
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(12, 130)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(353, 16)
Me.Label1.TabIndex = 1
Me.Label1.Text = "Command String (Press <Enter> to send"
'
'serialComm
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(448, 327)
Me.Controls.Add(ExitButton)
Me.Controls.Add(timeOutBox)
Me.Controls.Add(responseBox)
Me.Controls.Add(clearButton)
Me.Controls.Add(closePort)
Me.Controls.Add(openPort)
Me.Controls.Add(stopBitChoice)
Me.Controls.Add(baudChoice)
Me.Controls.Add(parityChoice)
Me.Controls.Add(dataBitChoice)
Me.Controls.Add(portChoice)
Me.Controls.Add(commandString)
Me.Controls.Add(lblTimeOut)
Me.Controls.Add(Label2)
Me.Controls.Add(lblStopBit)
Me.Controls.Add(lblBaudRate)
Me.Controls.Add(lblParity)
Me.Controls.Add(lblDataBits)
Me.Controls.Add(lblPortName)
Me.Controls.Add(Label1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(3, 26)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "serialComm"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.Text = "Serial Port Setup"
Me.ResumeLayout(False)
Me.PerformLayout
End Sub
	Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
#End Region 
End Class
