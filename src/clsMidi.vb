' Wraps one Windows MIDI output device. The constructor reads its capabilities and opens it.
' Note_On packs three bytes into one short message and sends it, and Close releases the handle.
' Callers should check Opened before sending.
Imports System.Runtime.InteropServices
Imports iontomidi.mMidi

Public Class clsMidi
	Private hDev As IntPtr = IntPtr.Zero
	Private Info As MIDIOUTCAPS
	Public Opened As Boolean = False
	Public Sub New(Optional ByVal DevID As Integer = -1)
		midiOutGetDevCaps(DevID, Info, Marshal.SizeOf(Info))
		' Passing zero for the callback and flags opens the device with no notifications; Opened
		' is true only when the call returns zero.
		Opened = (midiOutOpen(hDev, DevID, 0, 0, 0) = 0)
	End Sub

	Public Sub Note_On(ByVal Status As Byte, ByVal Note As Byte, ByVal Volume As Byte)
		Dim dwMsg As Integer = Volume
		dwMsg = (dwMsg << 8) + Note
		' The low byte is sent as the status byte: Status &H90, Note 60, Volume 100 gives
		' &H643C90.
		dwMsg = (dwMsg << 8) + Status
		Dim Result As Integer = midiOutShortMsg(hDev, dwMsg)
		If Result <> 0 Then
			MsgBox("Note_On error " & Result.ToString)
		End If
	End Sub

	Public Sub Close()
		midiOutClose(hDev)
	End Sub
End Class
