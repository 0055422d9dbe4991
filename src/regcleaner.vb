Public Module regcleaner
	Public Sub analReg()
	End Sub
End Module
