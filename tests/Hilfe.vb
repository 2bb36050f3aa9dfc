''' <summary>
''' Starts frmStern as the program does and reaches its private fields and the controls' events.
''' </summary>
Module Hilfe

	Function Starten() As frmStern
		Dim f As New frmStern
		f.Show()
		Warten(Function() CBool(Feld(f, "AufstartFertig")))
		Return f
	End Function

	Sub Warten(Bedingung As Func(Of Boolean))
		Dim Ende As Date = Now.AddSeconds(10)
		Do Until Bedingung() OrElse Now > Ende
			Application.DoEvents()
			Threading.Thread.Sleep(10)
		Loop
	End Sub

	Function Feld(f As frmStern, Name As String) As Object
		Return GetType(frmStern).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
	End Function

End Module
