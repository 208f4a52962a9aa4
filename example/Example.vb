Imports UGPlus

Module Example
	Sub Main(args As String())
		' Needs at least one argument, because args(0) goes to Ginit and to every Gquery call.
		Ginit(args(0))
		For i = 1 To args.Length - 1
			Console.WriteLine(Gquery(args(0), args(i)))
		Next
	End Sub
End Module
