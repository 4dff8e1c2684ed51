' Stand-in for the GXD-21C two-to-one converter, a device that is not here; not its firmware.
' It opens its end of a pseudo-terminal pair (the path in its one argument) and answers the
' setup tool's frames from the values it holds, starting from the factory values:
'   read   02 3F 03                    -> 02 s1 d1 s2 d2 s3 d3 03
'   write  02 3D s1 d1 s2 d2 s3 d3 03  -> stores the six values, answers 06
' s is a speed's index in the speed list, d a receive delay in ms. Anything else gets no answer.
Imports System.IO.Ports

Module Converter
	Private held As Byte() = {0, 5, 0, 5, 0, 5}

	Sub Main(args As String())
		Dim port As New SerialPort(args(0), 9600, Parity.None, 8, StopBits.One)
		port.Open()
		Dim frame As New List(Of Byte)
		Do
			frame.Add(CByte(port.ReadByte()))
			If frame(0) <> &H2 Then frame.Clear() : Continue Do
			If frame.Count < 3 Then Continue Do

			Dim answer As Byte() = Nothing
			If frame(1) = &H3F Then
				If frame(2) = &H3 Then answer = New Byte() {&H2, held(0), held(1), held(2), held(3), held(4), held(5), &H3}
			ElseIf frame(1) = &H3D Then
				If frame.Count < 9 Then Continue Do
				If frame(8) = &H3 Then held = frame.GetRange(2, 6).ToArray() : answer = New Byte() {&H6}
			End If
			frame.Clear()
			If answer IsNot Nothing Then port.Write(answer, 0, answer.Length)
		Loop
	End Sub
End Module
