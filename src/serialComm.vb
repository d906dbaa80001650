' Drives a serial link to a PLC from a settings form: the user picks port parameters, opens the
' port and types commands whose replies are appended to a text box. sendCommand opens the port on
' demand through openCommPort, which reads success from the Open button's state as left by
' openPort_Click. Commands not starting with "@" or ":" first send an ENQ byte (5) and go out only
' if the device answers with the same byte. Replies are gathered byte by byte in responseBuffer
' and handed back through responseText; a read timeout clears both. appendFCS frames "@" commands
' with a two-digit hex XOR check value.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Friend Class serialComm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Last complete reply set by getResponse, or empty after a timeout or failed handshake;
	''' sendCommand returns it.
	''' </summary>
	Private responseText As String
	Private responseBuffer As String
	
	Private Declare Function GetTickCount Lib "kernel32" () As Integer
	
	Private Sub clearButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles clearButton.Click
		responseBox.Text = ""
	End Sub
	
	Private Sub closePort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles closePort.Click
		If SerialPort1.IsOpen = True Then
			SerialPort1.Close()
			closePort.Enabled = False
			openPort.Enabled = True
			enableChoice(True)
		End If
	End Sub
	
	''' <summary>
	''' Settings controls are locked while the port is open and unlocked when it closes.
	''' </summary>
	Private Sub enableChoice(ByRef state As Boolean)
		portChoice.Enabled = state
		baudChoice.Enabled = state
		dataBitChoice.Enabled = state
		stopBitChoice.Enabled = state
		parityChoice.Enabled = state
		timeOutBox.Enabled = state
	End Sub
	
	Private Sub commandString_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles commandString.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Enter (13) sends the typed text; zeroing the key marks the event handled so no character
		' reaches the box.
		If KeyAscii = 13 Then
			KeyAscii = 0
			Dim responseString As String
			responseString = sendCommand((commandString.Text))
			If responseString = "" Then
				Beep()
				appendlnResponse("(Warning: No Response from PLC)")
			Else
				appendlnResponse(responseString)
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub exitButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitButton.Click
		' Reuses the close handler, which does nothing if the port is already closed.
		closePort_Click(closePort, New System.EventArgs())
		Me.Hide()
	End Sub
	
	Private Sub serialComm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		serialCommInit()
	End Sub
	
	Public Sub serialCommInit()
		portChoice.SelectedIndex = 0
		baudChoice.SelectedIndex = 5
		dataBitChoice.SelectedIndex = 1
		stopBitChoice.SelectedIndex = 0
		parityChoice.SelectedIndex = 0
		If SerialPort1.IsOpen Then
			closePort.Enabled = True
			openPort.Enabled = False
		Else
			closePort.Enabled = False
			openPort.Enabled = True
		End If
		
	End Sub
	
	Public Function getCommport() As String
		
		getCommport = portChoice.SelectedItem
		
	End Function
	
	Private Sub openPort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles openPort.Click
		If SerialPort1.IsOpen = True Then
			Exit Sub
		End If
		
		' Any error while applying settings or opening, such as non-numeric timeout text, jumps to
		' openError with the buttons unchanged, so openCommPort reports failure.
		On Error GoTo openError
		SerialPort1.BaudRate = baudChoice.SelectedItem
		' Parity index 0 is none, 1 even, any other odd; stop bits index 0 is one, any other two.
		If parityChoice.SelectedIndex = 0 Then
			SerialPort1.Parity = Parity.None
		ElseIf parityChoice.SelectedIndex = 1 Then 
			SerialPort1.Parity = Parity.Even
		Else
			SerialPort1.Parity = Parity.Odd
		End If
		If stopBitChoice.SelectedIndex = 0 Then
			SerialPort1.StopBits = StopBits.One
		Else
			SerialPort1.StopBits = StopBits.Two
		End If
		SerialPort1.PortName = portChoice.SelectedItem
		SerialPort1.DataBits = dataBitChoice.SelectedItem
		SerialPort1.ReadTimeout = timeOutBox.Text
		SerialPort1.Open()
		appendlnResponse(portChoice.SelectedItem & ": Open at " & baudChoice.SelectedItem)
		SerialPort1.DtrEnable = True
		
		openPort.Enabled = False
		closePort.Enabled = True
		
		enableChoice(False)
		Exit Sub
openError: 
		MsgBox(SerialPort1.PortName & " is Unavailable")
	End Sub
	
	Private Sub appendlnResponse(ByRef s As String)
		responseBox.Text = responseBox.Text & s & vbCrLf
	End Sub
	
	Public Function openCommPort() As Boolean
		
		openPort_Click(openPort, New System.EventArgs())
		' openPort_Click disables Open only after a successful open, so its Enabled state is the
		' result.
		If openPort.Enabled Then
			openCommPort = False
			openPort.Enabled = True
			closePort.Enabled = False
		Else
			openCommPort = True
			openPort.Enabled = False
			closePort.Enabled = True
		End If
		
	End Function
	
	Public Function sendCommand(ByRef cmd As String) As String
		If SerialPort1.IsOpen = False Then
			If openCommPort() = False Then Return ""
		End If
		
		' Only commands without "@" or ":" prefixes use the ENQ handshake.
		If (Mid(cmd, 1, 1) <> "@") And (Mid(cmd, 1, 1) <> ":") Then
			SerialPort1.Write(Chr(5))
			
			If (getCtrlE() = False) Then
				responseText = ""
				Return ""
			End If
		End If
		
		' Replies to ":" commands end in CR LF, so getResponse keys on the first character of the
		' reply too.
		If Mid(cmd, 1, 1) = ":" Then 'FATEK style
			SerialPort1.Write(cmd & vbCrLf)
		Else 'Toyopuc style
			SerialPort1.Write(cmd & vbCr)
		End If
		
		On Error GoTo ErrorHandler
		getResponse()
		sendCommand = responseText
		Exit Function
		
ErrorHandler: 
		responseText = ""
		sendCommand = ""
	End Function
	
	Public Function appendFCS(ByRef ID As Short, ByRef cmd As String) As String
		Dim fcsString As String
		Dim ID_String As String
		
		ID_String = Hex(ID)
		' Pads the ID to two hex digits: ID 5 gives "05", so "RD" becomes "@05RD".
		If Len(ID_String) = 1 Then ID_String = "0" & ID_String
		cmd = "@" & ID_String & cmd
		
		' The check value covers the whole framed string, including "@" and the ID, before "*" is
		' appended.
		fcsString = Hex(computeFCS(cmd))
		If Len(fcsString) = 1 Then fcsString = "0" & fcsString
		
		cmd = cmd & fcsString & "*"
		appendFCS = cmd
	End Function
	
	Public Function computeFCS(ByRef cmd As String) As Integer
		Dim fcs As Short
		Dim i As Short
		
		' XOR of every character code, e.g. "@0" gives 64 Xor 48 = 112, written as "70".
		fcs = Asc(Mid(cmd, 1, 1))
		For i = 2 To Len(cmd)
			fcs = fcs Xor Asc(Mid(cmd, i, 1))
		Next i
		computeFCS = fcs
	End Function
	
	Private Function getCtrlE() As Boolean
        On Error GoTo getByteError
        ' Blocks until a byte arrives or ReadTimeout expires; a timeout jumps to getByteError.
        If SerialPort1.ReadByte = 5 Then
            Return True
        Else
            Return False
        End If

getByteError:
        Return False
    End Function
    '-----------------------------------------------------------------------------
    Public Sub getResponse()
        Dim responseByte As Byte

        responseBuffer = ""
        Do
            On Error GoTo timeoutError
            responseByte = SerialPort1.ReadByte
            ' CR ends a reply; for a reply starting with ":" the next byte must be LF, otherwise
            ' the CR is dropped and that byte is kept.
            If (responseByte = 13) Then 'CR has come
                If Mid(responseBuffer, 1, 1) = ":" Then 'ignore CR and wait for LF
                    responseByte = SerialPort1.ReadByte
                    If (responseByte = 10) Then 'LF has come
                        responseText = responseBuffer
                        Exit Sub
                    End If
                Else
                    responseText = responseBuffer
                    Exit Sub
                End If
            End If
            responseBuffer = responseBuffer & Chr(responseByte)
        Loop

' A read timeout ends the reply with empty text.
timeoutError:
        responseText = ""
        responseBuffer = ""
    End Sub

    Private Sub portChoice_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles portChoice.TextChanged

    End Sub
End Class
