Imports UGPlus
Imports Xunit

Public Class Module1Tests
	<Fact>
	Sub EachCall()
		Dim saved = IO.Path.GetTempFileName()
		Assert.Equal(0, Ginit(7))
		Assert.Equal(0, Gwrite(7, "*RST"))
		' Gread is expected to echo the text from the preceding Gwrite, so these calls must stay
		' in this order.
		Assert.Equal("*RST", Gread(7))
		Assert.Equal("*IDN?", Gquery(7, "*IDN?"))
		' The saved file should hold the text of the last Gquery.
		Assert.Equal(0, Gfilesave(7, 0, saved))
		Assert.Equal("*IDN?", IO.File.ReadAllText(saved))
		Assert.Equal(" 7", GfindVB())
		Assert.Equal(1.0, GetFWVersion())
		Sleep(1)
		Assert.Equal(0US, GetAsyncKeyState(81))
	End Sub
End Class
