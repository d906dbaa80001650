Imports System.Diagnostics
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Threading
Imports System.Threading.Tasks
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test drives a shown dialog and plays the PLC itself on "PLC", the far end of a
' null-modem pair whose near end is COM2, both made by socat in a fresh temporary folder.
Public Class SerialLineTests
	Implements IDisposable

	Private ReadOnly startFolder As String = Environment.CurrentDirectory
	Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Private ReadOnly socat As Process
	Private ReadOnly plc As SerialPort
	Private ReadOnly dialog As New serialComm()

	Public Sub New()
		Directory.CreateDirectory(folder)
		Environment.CurrentDirectory = folder
		socat = Process.Start(New ProcessStartInfo("socat", "pty,link=COM2,raw,echo=0 pty,link=PLC,raw,echo=0") With {.UseShellExecute = False})
		Do Until File.Exists("COM2") And File.Exists("PLC")
			Thread.Sleep(50)
		Loop
		plc = New SerialPort(Path.Combine(folder, "PLC")) With {.ReadTimeout = 2000}
		plc.Open()
		dialog.Show()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		dialog.Dispose()
		plc.Close()
		socat.Kill()
		Environment.CurrentDirectory = startFolder
		Directory.Delete(folder, True)
	End Sub

	' What the PLC reads, up to and including the given ending.
	Private Function ReadUpTo(ending As String) As String
		Dim got As New StringBuilder()
		Do Until got.ToString().EndsWith(ending)
			got.Append(ChrW(plc.ReadByte()))
		Loop
		Return got.ToString()
	End Function

	' Plays the PLC on its own thread: reads a frame up to the ending, answers, and gives the frame.
	Private Function Answer(ending As String, reply As String) As Task(Of String)
		Return Task.Run(Function()
			Dim frame = ReadUpTo(ending)
			plc.Write(reply)
			Return frame
		End Function)
	End Function

	' True when the PLC gets nothing more within the given time.
	Private Function Quiet(milliseconds As Integer) As Boolean
		Thread.Sleep(milliseconds)
		Return plc.BytesToRead = 0
	End Function

	Private Sub OpenCOM2()
		dialog.portChoice.SelectedIndex = 1
		dialog.openPort.PerformClick()
	End Sub

	' Closes the next message box, as its user would, once it shows.
	Private Sub AnswerMessageBox()
		Dim timer As New Windows.Forms.Timer() With {.Interval = 200}
		AddHandler timer.Tick, Sub()
			Dim shown = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().FirstOrDefault(Function(form) form IsNot dialog)
			If shown IsNot Nothing Then
				timer.Dispose()
				shown.Close()
			End If
		End Sub
		timer.Start()
	End Sub

	' Job 1
	<Fact>
	Public Sub StartShowsTheDefaults()
		Assert.Equal({"COM1", "38400", "8", "None", "1", "500"}, {dialog.portChoice.Text, dialog.baudChoice.Text,
			dialog.dataBitChoice.Text, dialog.parityChoice.Text, dialog.stopBitChoice.Text, dialog.timeOutBox.Text.Trim()})
		Assert.True(dialog.openPort.Enabled)
		Assert.False(dialog.closePort.Enabled)
	End Sub

	' Job 2
	<Fact>
	Public Sub OpenPortOpensTheChosenPort()
		dialog.timeOutBox.Text = "abc"
		AnswerMessageBox()
		OpenCOM2()
		Assert.False(dialog.SerialPort1.IsOpen)
		Assert.True(dialog.openPort.Enabled)

		dialog.timeOutBox.Text = "500"
		OpenCOM2()
		Assert.True(dialog.SerialPort1.IsOpen)
		Assert.Equal("COM2: Open at 38400" & vbCrLf, dialog.responseBox.Text)
		Assert.True(dialog.SerialPort1.DtrEnable)
		Assert.False(dialog.openPort.Enabled)
		Assert.True(dialog.closePort.Enabled)
	End Sub

	<Fact>
	Public Sub ChosenSettingsReachThePortAndStayLockedWhileOpen()
		dialog.portChoice.SelectedIndex = 1
		dialog.baudChoice.SelectedIndex = 3
		dialog.parityChoice.SelectedIndex = 1
		dialog.dataBitChoice.SelectedIndex = 0
		dialog.stopBitChoice.SelectedIndex = 1
		dialog.timeOutBox.Text = "200"
		Assert.True(dialog.openCommPort())
		Dim port = dialog.SerialPort1
		Assert.Equal(("COM2", 9600, Parity.Even, 7, StopBits.Two, 200),
			(port.PortName, port.BaudRate, port.Parity, port.DataBits, port.StopBits, port.ReadTimeout))
		Assert.Equal({False, False, False, False, False, False}, {dialog.portChoice.Enabled, dialog.baudChoice.Enabled,
			dialog.parityChoice.Enabled, dialog.dataBitChoice.Enabled, dialog.stopBitChoice.Enabled, dialog.timeOutBox.Enabled})
	End Sub

	' Job 3
	<Fact>
	Public Sub ClosePortClosesAndUnlocks()
		OpenCOM2()
		dialog.closePort.PerformClick()
		Assert.False(dialog.SerialPort1.IsOpen)
		Assert.True(dialog.openPort.Enabled)
		Assert.False(dialog.closePort.Enabled)
		Assert.True(dialog.portChoice.Enabled And dialog.timeOutBox.Enabled)
	End Sub

	' Job 4: Enter in the command box opens the port, sends, and shows the reply or a warning.
	<Fact>
	Public Sub EnterSendsTheCommandAndShowsTheReply()
		dialog.portChoice.SelectedIndex = 1
		dialog.commandString.Text = "RP0100"
		Dim far = Task.Run(Function()
			Dim enq = ReadUpTo(Chr(5))
			plc.Write(Chr(5))
			Dim frame = ReadUpTo(vbCr)
			plc.Write("0123" & vbCr)
			Return enq & frame
		End Function)
		PressEnter()
		Assert.Equal(Chr(5) & "RP0100" & vbCr, far.Result)
		Assert.Equal("COM2: Open at 38400" & vbCrLf & "0123" & vbCrLf, dialog.responseBox.Text)

		dialog.commandString.Text = ""
		PressEnter()
		Assert.EndsWith("0123" & vbCrLf & "(Warning: No Response from PLC)" & vbCrLf, dialog.responseBox.Text)

		' A port that can't open gets its message, then the warning.
		dialog.closePort.PerformClick()
		dialog.portChoice.SelectedIndex = 2
		dialog.commandString.Text = "RP0100"
		AnswerMessageBox()
		PressEnter()
		Assert.EndsWith("(Warning: No Response from PLC)" & vbCrLf & "(Warning: No Response from PLC)" & vbCrLf, dialog.responseBox.Text)
	End Sub

	Private Sub PressEnter()
		Dim onKeyPress = GetType(Windows.Forms.Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
		onKeyPress.Invoke(dialog.commandString, {New Windows.Forms.KeyPressEventArgs(ChrW(13))})
	End Sub

	' Job 5
	<Fact>
	Public Sub ClearEmptiesTheResponseBox()
		dialog.responseBox.Text = "reply" & vbCrLf
		dialog.clearButton.PerformClick()
		Assert.Equal("", dialog.responseBox.Text)
	End Sub

	' Job 6: Done closes the port and hides the dialog, which ends ShowDialog and so the program.
	<Fact>
	Public Sub DoneClosesThePortAndEndsTheDialog()
		Using program As New serialComm()
			AddHandler program.Shown, Sub()
				program.portChoice.SelectedIndex = 1
				program.openPort.PerformClick()
				program.ExitButton.PerformClick()
			End Sub
			program.ShowDialog()
			Assert.StartsWith("COM2: Open", program.responseBox.Text)
			Assert.False(program.SerialPort1.IsOpen)
			Assert.False(program.Visible)
		End Using
	End Sub

	' Job 8
	<Fact>
	Public Sub GetCommportGivesTheChosenPort()
		dialog.portChoice.SelectedIndex = 2
		Assert.Equal("COM3", dialog.getCommport())
	End Sub

	' A Toyopuc-style command waits for ENQ to come back before it is sent.
	<Fact>
	Public Sub ToyopucCommandIsSentOnlyAfterEnqComesBack()
		OpenCOM2()
		Dim far = Task.Run(Function()
			Dim enq = ReadUpTo(Chr(5))
			Dim heldBack = Quiet(200)
			plc.Write(Chr(5))
			Dim frame = ReadUpTo(vbCr)
			plc.Write("RP0100" & vbCr)
			Return (enq, heldBack, frame)
		End Function)
		Assert.Equal("RP0100", dialog.sendCommand("RP0100"))
		Assert.Equal((Chr(5), True, "RP0100" & vbCr), far.Result)
	End Sub

	' "@" frames skip ENQ and end with CR; ":" frames end with CR LF both ways.
	<Fact>
	Public Sub HostLinkAndFatekFramesKeepTheirEndings()
		OpenCOM2()
		Dim far = Answer(vbCr, "@00RD00" & vbCr)
		Assert.Equal("@00RD00", dialog.sendCommand("@00RD0000000157*"))
		Assert.Equal("@00RD0000000157*" & vbCr, far.Result)

		far = Answer(vbCrLf, ":0140000" & vbCrLf)
		Assert.Equal(":0140000", dialog.sendCommand(":0140000"))
		Assert.Equal(":0140000" & vbCrLf, far.Result)
		Assert.Equal(0, dialog.SerialPort1.BytesToRead)
	End Sub

	' ENQ answered with another byte, or not at all: nothing is sent and the result is empty.
	<Fact>
	Public Sub CommandIsNotSentWithoutEnq()
		OpenCOM2()
		For Each reply In {Chr(21), ""}
			Dim far = Task.Run(Function()
				ReadUpTo(Chr(5))
				plc.Write(reply)
				Return Quiet(1000)
			End Function)
			Assert.Equal("", dialog.sendCommand("RP0100"))
			Assert.True(far.Result)
		Next
	End Sub

	' A device silent after the command gives an empty result once the timeout passes.
	<Fact>
	Public Sub SilentDeviceGivesAnEmptyResult()
		OpenCOM2()
		Dim far = Answer(vbCr, "")
		Assert.Equal("", dialog.sendCommand("@00RD0000000157*"))
		Assert.Equal("@00RD0000000157*" & vbCr, far.Result)
	End Sub
End Class
