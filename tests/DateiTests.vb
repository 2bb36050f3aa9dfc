''' <summary>
''' Star data saved and read, picture, preview, print and quit, with their rules.
''' </summary>
Public Class DateiTests
	Inherits SternTest

	''' <summary>
	''' Clicks the save button and lets MitDialog answer the modal save dialog with Name from its
	''' timer, because PerformClick does not return until that dialog has closed.
	''' </summary>
	Sub Speichern(Name As String)
		MitDialog(AddressOf f.cmdDatenSpeichern.PerformClick, Datei(f.CommonDialogDateiSave, Name))
	End Sub

	''' <summary>Every setting, bar, option, radius and corner, as one text to compare.</summary>
	Function Zustand() As String
		' pMax bounds the corner loop below, so only the corners the current star uses go into the
		' text.
		Dim pMax As Integer = Feld(f, "pMax")
		Dim Werte As New List(Of Object) From {
			Feld(f, "sp"), Feld(f, "ad"), Feld(f, "id"), Feld(f, "YFaktor"), Feld(f, "SternForm"), Feld(f, "StrichDicke"),
			Feld(f, "Rückstellen"), Feld(f, "RahmenKreis"), Feld(f, "MassSchritte"), Feld(f, "AnzahlSterne"), Feld(f, "KurveEin"),
			f.hsbAnzahl.Value, f.hsbAussen.Value, f.hsbAussen.Maximum, f.vsbYFaktor.Value, f.optSternFormNormal.Checked,
			f.optStrichdickeDick.Checked, f.chkRahmenKreis.Checked, f.rbuAnzSterne2.Checked, f.cmdRückstellen.Enabled,
			f.lblAussen.Text, f.lblKurvenWerte.Text}
		' Rounding to three places keeps differences below 0.0005 in recomputed coordinates from
		' making two equal states compare as different.
		For p As Integer = 1 To pMax
			Werte.AddRange({R(p), Math.Round(X(p), 3), Math.Round(Y(p), 3)})
		Next
		Return String.Join(" ", Werte)
	End Function

	<Fact>
	Sub SpeichernSchreibtEinstellungenUndRadien()
		' Two arrow clicks raise the default 8 tips to 10, so the file should hold 20 radius
		' lines.
		Pfeil(f.hsbAnzahl, 2)
		Dim Name As String = NeueDatei(".stn")
		Speichern(Name)
		Dim Zeilen As String() = IO.File.ReadAllLines(Name)
		' The marker line is stored with its quote marks.
		Assert.Equal("""Stern-Datei""", Zeilen(0))
		Assert.Equal({"19", "8", "10"}, Zeilen.Skip(2).Take(3))
		' 25 lines of settings, then 2 radii a tip.
		Assert.Equal(25 + 20, Zeilen.Length)
		' The first two radii, 9.5 and 4, are half of the sizes 19 and 8.
		Assert.Equal({"9.5", "4"}, Zeilen.Skip(25).Take(2))
		Assert.Equal(Name, f.lblDateiName.Text)
	End Sub

	<Fact>
	Sub LesenStelltDenGespeichertenSternWiederHer()
		' Every bar, option, check box, a dragged corner and a bent handle are moved off their
		' defaults, so the restore is tested for each of them.
		Pfeil(f.hsbAnzahl, 2)
		f.optMassSchritte01cm.PerformClick()
		Pfeil(f.hsbAussen, 3)
		Pfeil(f.vsbYFaktor, 2)
		f.optSternFormNormal.PerformClick()
		f.optStrichdickeDick.PerformClick()
		Klick(f.chkRahmenKreis)
		f.rbuAnzSterne2.PerformClick()
		EckeZiehen(1, 1, 0, 6)
		GriffZiehen(2, 10)
		Dim Gespeichert As String = Zustand()
		Dim Name As String = NeueDatei(".stn")
		Speichern(Name)
		f.cmdRückstellen.PerformClick()
		' cmdKurveAus is only enabled some time after the reset, so the test waits for it before
		' clicking it.
		Warten(Function() f.cmdKurveAus.Enabled)
		f.cmdKurveAus.PerformClick()
		f.cmdSetFaktor.PerformClick()
		f.optSternformDreiD.PerformClick()
		f.optStrichdickeDünn.PerformClick()
		f.optMassSchritte05cm.PerformClick()
		Pfeil(f.hsbAnzahl, 3)
		Klick(f.chkRahmenKreis)
		f.rbuAnzSterne1.PerformClick()
		' The changed state must differ from the saved one, so that the equality after reading
		' shows that the read did the restoring.
		Assert.NotEqual(Gespeichert, Zustand())
		MitDialog(AddressOf f.cmdDatenLesen.PerformClick, Datei(f.CommonDialogDateiOpen, Name))
		Assert.Equal(Gespeichert, Zustand())
		Assert.Equal(Name, f.lblDateiName.Text)
	End Sub

	<Fact>
	Sub FremdeDateiMeldetUndÄndertNichts()
		Pfeil(f.hsbAnzahl, 2)
		Dim Vorher As String = Zustand()
		Dim Name As String = NeueDatei(".txt")
		' A foreign file, then a star file that ends early.
		For Each Inhalt As String() In {({"Einkaufsliste", "2"}), ({"""Stern-Datei""", "0", "19"})}
			IO.File.WriteAllLines(Name, Inhalt)
			Dim Meldung As String = Nothing
			' The first answer names the file in the open dialog. The second answer reads the text
			' of the message box from its private field and then closes the box.
			MitDialog(AddressOf f.cmdDatenLesen.PerformClick, Datei(f.CommonDialogDateiOpen, Name),
			          Sub(d)
				          Meldung = Feld(d, "msgbox_text")
				          d.Close()
			          End Sub)
			Assert.Contains("Das ist keine Stern-Datei", Meldung)
			' Neither the foreign file nor the short file may change anything in the star.
			Assert.Equal(Vorher, Zustand())
		Next
		' The read closed the file, so it can be saved under its name.
		IO.File.Delete(Name)
		Speichern(Name)
		' 45 lines are the 25 setting lines plus 2 radii for each of the 10 tips set above.
		Assert.Equal(45, IO.File.ReadAllLines(Name).Length)
	End Sub

	<Fact>
	Sub LesenFülltDieFehlendenRadienImWechsel()
		Dim Name As String = NeueDatei(".stn")
		Speichern(Name)
		' The outer radius is changed before reading, so the values read must come from the file.
		Pfeil(f.hsbAussen, 2)
		MitDialog(AddressOf f.cmdDatenLesen.PerformClick, Datei(f.CommonDialogDateiOpen, Name))
		' The file holds radii 1 to 16; slot 17 closes the outline on radius 1.
		Assert.Equal({4.0!, 9.5!, 9.5!, 4.0!}, {R(18), R(19), R(99), R(100)})
		' A last inner corner dragged past the outer radius turns the alternation round.
		Dim Zeilen As String() = IO.File.ReadAllLines(Name)
		' The last line holds radius 16, an inner corner; 12 is larger than the outer radius of
		' 9.5.
		Zeilen(Zeilen.Length - 1) = "12"
		IO.File.WriteAllLines(Name, Zeilen)
		MitDialog(AddressOf f.cmdDatenLesen.PerformClick, Datei(f.CommonDialogDateiOpen, Name))
		Assert.Equal({12.0!, 9.5!, 4.0!, 9.5!}, {R(16), R(18), R(19), R(100)})
	End Sub

	<Fact>
	Sub BildEinesUndVierSterne()
		Dim P As Single = Feld(f, "PixelpCm")
		Dim b As Bitmap = Bild()
		Assert.InRange(b.Width, 22 * P - 1, 22 * P + 1)
		Assert.InRange(b.Height, 22 * P - 1, 22 * P + 1)
		' The centre of a single star, at 11 cm, must be dark.
		Assert.True(b.GetPixel(CInt(11 * P), CInt(11 * P)).GetBrightness() < 0.5)
		' The corner of the picture is plain white background.
		Assert.Equal(Color.White.ToArgb(), b.GetPixel(3, 3).ToArgb())
		f.rbuAnzSterne4.PerformClick()
		b = Bild()
		' Four stars make the picture the size of an A4 page, 21 by 29.7 cm.
		Assert.Equal({CInt(21 * P), CInt(29.7 * P)}, {b.Width, b.Height})
		' (15.2, 6) cm and (6, 24) cm are the centres of the first and fourth star in the
		' four-star layout.
		Assert.True(b.GetPixel(CInt(15.2 * P), CInt(6 * P)).GetBrightness() < 0.5)
		Assert.True(b.GetPixel(CInt(6 * P), CInt(24 * P)).GetBrightness() < 0.5)
	End Sub

	<Fact>
	Sub BildGrösseFolgtDenEckenAuchBeiAufeinander()
		Dim P As Single = Feld(f, "PixelpCm")
		' Five clicks down on the height bar squash the star, so its box should be 22 by 12.5 cm
		' with one star and also with four stacked stars.
		Pfeil(f.vsbYFaktor, 5)
		For Each Aufeinander In {False, True}
			' Stacked stars take the box of the first star, not the page of a layout.
			If Aufeinander Then
				f.rbuAnzSterne4.PerformClick()
				Klick(f.chkAufeinander)
			End If
			f.BildGrösseRechnen()
			Assert.Equal(22 * P, CSng(Feld(f, "SpBreite")), 2)
			Assert.Equal(12.5 * P, CSng(Feld(f, "SpHöhe")), 2)
		Next
	End Sub

	<Fact>
	Sub VorschauZeigtDieSeite()
		Dim Seiten As Bitmap() = Vorschau()
		Assert.Single(Seiten)
		' The page centre (105, 148.5) mm is dark, while a spot 250 mm down stays empty.
		Assert.True(Dunkel(Seiten(0), 105, 148.5))
		Assert.False(Dunkel(Seiten(0), 105, 250))
	End Sub

	<Fact>
	Sub DruckenGibtZweiBlätterAufDemDrucker()
		Klick(f.chkZweiA4)
		' A preview before must not keep the print from reaching the printer.
		Vorschau()
		Dim Ordner As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
		' Going back one second also counts a file stamped in the same second as the click.
		Dim Beginn As Date = Now.AddSeconds(-1)
		f.cmdDrucken.PerformClick()
		Dim Pdf As String = ""
		Warten(Function()
			       Dim Neu As IO.FileInfo = If(IO.Directory.Exists(Ordner), New IO.DirectoryInfo(Ordner).GetFiles("*.pdf").FirstOrDefault(Function(d) d.LastWriteTime >= Beginn), Nothing)
			       If Neu Is Nothing Then Return False
			       Try
				       Pdf = IO.File.ReadAllText(Neu.FullName, Text.Encoding.GetEncoding(28591))
			       Catch Unfertig As IO.IOException
				       ' cups-pdf is still writing it.
				       Return False
			       End Try
			       ' A file is only complete once it ends in %%EOF; until then the wait goes on.
			       Return Pdf.TrimEnd().EndsWith("%%EOF")
		       End Function)
		' "/Count 2" in the PDF page tree means two pages.
		Assert.Matches("/Count 2\b", Pdf)
	End Sub

	<Fact>
	Sub BeendenSchliesstUndEndetDasProgramm()
		Dim Uhr As New Timer With {.Interval = 100}
		' The timer clicks the quit button once Application.Run is driving the form's message
		' loop; Run returns only after the form has closed.
		AddHandler Uhr.Tick, Sub() f.cmdBeenden.PerformClick()
		Uhr.Start()
		Application.Run(f)
		Uhr.Dispose()
		Assert.True(f.IsDisposed)
	End Sub

End Class
