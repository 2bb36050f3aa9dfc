<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts frmStern as the program does, closes it after each test, and works its controls the
''' way a user does: arrow clicks on the bars, mouse moves, button clicks, dialogs answered.
''' </summary>
Public MustInherit Class SternTest
	Implements IDisposable

	Friend f As frmStern = Starten()

	Friend Shared Function Starten() As frmStern
		Dim f As New frmStern
		f.Show()
		Warten(Function() CBool(Feld(f, "AufstartFertig")))
		Return f
	End Function

	Sub Dispose() Implements IDisposable.Dispose
		If Not f.IsDisposed Then f.Close()
	End Sub

	Shared Sub Warten(Bedingung As Func(Of Boolean))
		Dim Ende As Date = Now.AddSeconds(20)
		Do Until Bedingung() OrElse Now > Ende
			Application.DoEvents()
			Threading.Thread.Sleep(10)
		Loop
	End Sub

	Const Privat As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

	Shared Function Feld(o As Object, Name As String) As Object
		Dim t As Type = o.GetType()
		Do While t.GetField(Name, Privat) Is Nothing
			t = t.BaseType
		Loop
		Return t.GetField(Name, Privat).GetValue(o)
	End Function

	Shared Sub Aufrufen(o As Object, Name As String, ParamArray Argumente() As Object)
		Dim t As Type = o.GetType()
		Do While t.GetMethod(Name, Privat) Is Nothing
			t = t.BaseType
		Loop
		t.GetMethod(Name, Privat).Invoke(o, Argumente)
	End Sub

	Function R(i As Integer) As Single
		Return CType(Feld(f, "rs"), Single())(i)
	End Function

	Function X(i As Integer) As Single
		Return CType(Feld(f, "xs"), Single())(i)
	End Function

	Function Y(i As Integer) As Single
		Return CType(Feld(f, "ys"), Single())(i)
	End Function

	''' <summary>Clicks a bar's arrow n times; a negative n clicks the left or upper arrow.</summary>
	Shared Sub Pfeil(Leiste As ScrollBar, n As Integer)
		For i As Integer = 1 To Math.Abs(n)
			Aufrufen(Leiste, If(n > 0, "SmallIncrement", "SmallDecrement"))
		Next
	End Sub

	Shared Sub Klick(Feld As CheckBox)
		Aufrufen(Feld, "OnClick", EventArgs.Empty)
	End Sub

	Shared Sub Maus(Bild As Control, Taste As MouseButtons, x As Single, y As Single)
		Aufrufen(Bild, "OnMouseMove", New MouseEventArgs(Taste, 0, CInt(x), CInt(y), 0))
	End Sub

	''' <summary>Moves onto corner p of star s on picStern, then drags it by (dx, dy) pixels.</summary>
	Sub EckeZiehen(s As Integer, p As Integer, dx As Single, dy As Single)
		Dim picStern As Control = f.Controls.Find("picStern", True)(0)
		Dim bk As Single = Feld(f, "bk")
		Dim xm As Integer = CType(Feld(f, "PosXpixel"), Integer())(s), ym As Integer = CType(Feld(f, "PosYpixel"), Integer())(s)
		Maus(picStern, MouseButtons.None, X(p) * bk + xm, Y(p) * bk + ym)
		Maus(picStern, MouseButtons.Left, X(p) * bk + xm + dx, Y(p) * bk + ym + dy)
	End Sub

	''' <summary>Moves onto bend handle i (1 to 3) in picKurvenForm, then drags it dy pixels down.</summary>
	Sub GriffZiehen(i As Integer, dy As Single)
		Dim x As Single = Feld(f, "xKf" & i), y As Single = Feld(f, "yKf" & i)
		Maus(f.picKurvenForm, MouseButtons.None, x, y)
		Maus(f.picKurvenForm, MouseButtons.Left, x, y + dy)
	End Sub

	''' <summary>
	''' Runs Schritt and answers, from a timer as a user would, each modal dialog that opens on
	''' the way, in turn with the given answers.
	''' </summary>
	Shared Sub MitDialog(Schritt As Action, ParamArray Antworten() As Action(Of Form))
		Dim Erledigt As New List(Of Form)
		Dim Uhr As New Timer With {.Interval = 100}
		AddHandler Uhr.Tick, Sub()
			                     Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Visible AndAlso Not TypeOf o Is frmStern AndAlso Not Erledigt.Contains(o))
			                     If d Is Nothing OrElse Erledigt.Count = Antworten.Length Then Return
			                     Erledigt.Add(d)
			                     Antworten(Erledigt.Count - 1)(d)
		                     End Sub
		Uhr.Start()
		Schritt()
		Uhr.Dispose()
	End Sub

	''' <summary>Enters Name in the file dialog and presses its Open or Save button.</summary>
	Shared Function Datei(Dialog As FileDialog, Name As String) As Action(Of Form)
		Return Sub(d)
			       CType(Feld(Dialog, "fileNameComboBox"), ComboBox).Text = Name
			       CType(Feld(Dialog, "openSaveButton"), Button).PerformClick()
		       End Sub
	End Function

	''' <summary>The pages that "Drucken mit Vorschau" shows, read from the open preview.</summary>
	Function Vorschau() As Bitmap()
		Dim Seiten As Bitmap() = Nothing
		MitDialog(AddressOf f.cmdDruckenVorschau.PerformClick,
		          Sub(d)
			          Dim Info = CType(Feld(f.PrintPreviewDialog1.PrintPreviewControl, "page_infos"), Printing.PreviewPageInfo())
			          Seiten = Info.Select(Function(s) New Bitmap(s.Image)).ToArray()
			          d.Close()
		          End Sub)
		Return Seiten
	End Function

	Shared Function NeueDatei(Endung As String) As String
		Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & Endung)
	End Function

	''' <summary>The picture that "Bild (bmp) speichern" writes.</summary>
	Function Bild() As Bitmap
		Dim Name As String = NeueDatei(".bmp")
		MitDialog(AddressOf f.cmdBildSpeichern.PerformClick, Datei(f.CommonDialogDateiSave, Name))
		Using b As New Bitmap(Name)
			Return New Bitmap(b)
		End Using
	End Function

	''' <summary>True if a pixel within 1 mm of (x, y) mm, as the page's graphics measures them, is dark.</summary>
	Shared Function Dunkel(Seite As Bitmap, x As Single, y As Single) As Boolean
		Return DunkelIn(Seite, x - 1, y - 1, x + 1, y + 1)
	End Function

	Shared Function DunkelIn(Seite As Bitmap, x1 As Single, y1 As Single, x2 As Single, y2 As Single) As Boolean
		Dim s As Single
		Using g As Graphics = Graphics.FromImage(Seite)
			s = g.DpiX / 25.4!
		End Using
		For px As Integer = CInt(x1 * s) To CInt(x2 * s)
			For py As Integer = CInt(y1 * s) To CInt(y2 * s)
				If Seite.GetPixel(px, py).GetBrightness() < 0.5 Then Return True
			Next
		Next
		Return False
	End Function

End Class
