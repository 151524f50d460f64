''' <summary>
''' Declares the winmm MIDI output functions and the capabilities structure that clsMidi uses to
''' query, open, send to and close a device. Each function returns zero on success.
''' </summary>
Module mMidi
	Public Declare Function midiOutGetNumDevs Lib "winmm.dll" Alias "midiOutGetNumDevs" () As Integer
	''' <summary>
	''' Declared Auto so the call's character set matches CharSet.Auto on MIDIOUTCAPS, keeping the
	''' Label string marshalled consistently.
	''' </summary>
	Public Declare Auto Function midiOutGetDevCaps Lib "winmm.dll" Alias "midiOutGetDevCaps" (ByVal uDeviceID As Integer, ByRef lpMidiOutCaps As MIDIOUTCAPS, ByVal cbMidiOutCaps As Integer) As Integer
	Public Declare Function midiOutOpen Lib "winmm.dll" Alias "midiOutOpen" (ByRef lphmo As IntPtr, ByVal uDeviceID As Integer, ByVal dwCallback As Integer, ByVal dwCallbackInstance As Integer, ByVal dwFlags As Integer) As Integer
	Public Declare Function midiOutClose Lib "winmm.dll" Alias "midiOutClose" (ByVal hmo As IntPtr) As Integer
	''' <summary>
	''' dwMsg holds the status in its low byte, followed by two data bytes, as packed by Note_On.
	''' </summary>
	Public Declare Function midiOutShortMsg Lib "winmm.dll" Alias "midiOutShortMsg" (ByVal hmo As IntPtr, ByVal dwMsg As Integer) As Integer

	<System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
	Public Structure MIDIOUTCAPS
		Public ManufacturerID As Short
		Public ProductID As Short
		Public DriverVersion As Integer
		''' <summary>
		''' The device name is marshalled as a fixed 32-character inline buffer.
		''' </summary>
		<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)> Public Label As String
		Public Technology As Short
		Public Voices As Short
		Public Notes As Short
		Public ChannelMask As Short
		Public Support As Integer
	End Structure
End Module
