' Stand-in for the VB6 compatibility library: twips and pixels at the screen's resolution,
' 1440 twips an inch.
Public Module Support
	Private Const TwipsPerInch As Double = 1440

	Private Function ScreenDpi(ByVal horizontal As Boolean) As Single
		Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
			Return If(horizontal, g.DpiX, g.DpiY)
		End Using
	End Function

	Public Function TwipsToPixelsX(ByVal X As Double) As Double
		Return X * ScreenDpi(True) / TwipsPerInch
	End Function

	Public Function TwipsToPixelsY(ByVal Y As Double) As Double
		Return Y * ScreenDpi(False) / TwipsPerInch
	End Function

	Public Function PixelsToTwipsX(ByVal X As Double) As Double
		Return X * TwipsPerInch / ScreenDpi(True)
	End Function

	Public Function PixelsToTwipsY(ByVal Y As Double) As Double
		Return Y * TwipsPerInch / ScreenDpi(False)
	End Function
End Module
