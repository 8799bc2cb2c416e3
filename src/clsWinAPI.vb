Option Strict Off
Option Explicit On

Public Class clsWinAPI

	''' <summary>
	''' Four Integers in left, top, right, bottom order match the Win32 RECT layout, so
	''' GetClientRect can fill it by reference.
	''' </summary>
	Public Structure RECT
		Dim left As Integer
		Dim top As Integer
		Dim right As Integer
		Dim bottom As Integer
	End Structure

	'-- make an API call, since Visual Basic doesn't pass UDT's by value
	Public Declare Function GetClientRect Lib "user32"  (ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer

	'-- we'll need the following declare for setting the window to be a child
	'-- window of the window passed as string.
	Public Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
	''' <summary>
	''' Returns the previous value. It is used with GWL_STYLE to add WS_CHILD and with
	''' GWL_HWNDPARENT to set the preview window as owner.
	''' </summary>
	Public Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
	Public Declare Function SetWindowPos Lib "user32"  (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
	Public Declare Function SetParent Lib "user32"  (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer

	Public Const SWP_NOACTIVATE As Integer = &H10
	Public Const SWP_NOZORDER As Integer = &H4
	Public Const SWP_SHOWWINDOW As Integer = &H40
	Public Const GWL_STYLE As Integer = -16
	Public Const WS_CHILD As Integer = &H40000000
	Public Const GWL_HWNDPARENT As Integer = (-8)
	Public Const HWND_TOP As Integer = 0
	'-- end of declarations for setting the window to be a child
End Class
