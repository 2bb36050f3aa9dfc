''' <summary>
''' The star shaped, stretched, dragged, bent, drawn, framed, repeated and split.
''' </summary>
Public Class ZeichnenTests
	Inherits SternTest

	<Fact>
	Sub FormFolgtDenLeisten()
		' Fifty clicks stop at 48 tips, and 48 tips give 96 corners.
		Pfeil(f.hsbAnzahl, 50)
		' One click is 0.5 cm, so the outer value goes from 19.0 to 20.0 and the inner value from
		' 8.0 to 7.0.
		Pfeil(f.hsbAussen, 2)
		Pfeil(f.hsbInnen, -2)
		Assert.Equal("48", f.lblAnzahl.Text)
		Assert.Equal(96S, Feld(f, "pMax"))
		Assert.Equal("20.0", f.lblAussen.Text)
		Assert.Equal("7.0", f.lblInnen.Text)
		' Each label shows a diameter: tip 1 lies at 20/2 = 10 cm and inner corner 96 at 7/2 = 3.5
		' cm.
		Assert.Equal(10, Math.Sqrt(X(1) ^ 2 + Y(1) ^ 2), 3)
		Assert.Equal(3.5, Math.Sqrt(X(96) ^ 2 + Y(96) ^ 2), 3)
	End Sub

	<Fact>
	Sub MassSchritteSetzenDieLeisten()
		f.optMassSchritte01cm.PerformClick()
		' With 0.1 cm steps all three bars reach 300 steps, which is 30.0 cm.
		Assert.Equal({300, 300, 300}, {f.hsbAussen.Maximum, f.hsbInnen.Maximum, f.hsbRahmen.Maximum})
		Pfeil(f.hsbAussen, 1)
		' One click takes 19.0 to 19.1, so the radius becomes 9.55.
		Assert.Equal("19.1", f.lblAussen.Text)
		Assert.Equal(9.55, R(1), 4)
		Pfeil(f.hsbAussen, 300)
		Assert.Equal("30.0", f.lblAussen.Text)
		f.optMassSchritte05cm.PerformClick()
		' Going back to 0.5 cm steps keeps the 30.0 cm and sets the maximum to 60 steps.
		Assert.Equal({60, 60, 60}, {f.hsbAussen.Maximum, f.hsbInnen.Maximum, f.hsbRahmen.Maximum})
		Pfeil(f.hsbAussen, -1)
		Assert.Equal("29.5", f.lblAussen.Text)
	End Sub

	<Fact>
	Sub HöheStauchtUndKnopfStelltZurück()
		Pfeil(f.vsbYFaktor, 2)
		Assert.Equal("80", f.lblYFaktor.Text)
		' Two clicks set the factor to 80, so tip 1 moves to 9.5 × 0.8 = 7.6 cm.
		Assert.Equal(9.5 * 0.8, Y(1), 4)
		Assert.True(f.cmdSetFaktor.Enabled)
		f.cmdSetFaktor.PerformClick()
		Assert.Equal("100", f.lblYFaktor.Text)
		Assert.Equal(9.5, Y(1), 4)
		Assert.False(f.cmdSetFaktor.Enabled)
	End Sub

	<Fact>
	Sub EckeFolgtDerMausAufJedemStern()
		Dim bk As Single = Feld(f, "bk")
		EckeZiehen(1, 1, 0, 6)
		' A drag of 6 pixels grows the radius by 6/bk cm, give or take one pixel.
		Assert.InRange(R(1), 9.5 + 5 / bk, 9.5 + 7 / bk)
		Assert.True(f.cmdRückstellen.Enabled)
		f.rbuAnzSterne2.PerformClick()
		EckeZiehen(2, 2, 0, 5)
		Assert.NotEqual(4.0!, R(2))
		f.cmdRückstellen.PerformClick()
		Assert.Equal({9.5!, 4.0!}, {R(1), R(2)})
		Assert.False(f.cmdRückstellen.Enabled)
		Pfeil(f.vsbYFaktor, 10)
		EckeZiehen(1, 1, 0, 6)
		' After ten clicks on the height bar, the same drag leaves R(1) at 9.5.
		Assert.Equal(9.5!, R(1))
	End Sub

	<Fact>
	Sub GriffBiegtJedeKanteUndKurveAusGlättet()
		GriffZiehen(2, 10)
		Dim Abw As Single = CType(Feld(f, "AbwKf"), Single())(2)
		' A drag of 10 pixels bends the curve by 10/bk cm.
		Assert.Equal(10 / CSng(Feld(f, "bk")), Abw, 4)
		Assert.Contains("Kp2= -0.6", f.lblKurvenWerte.Text)
		Dim xK = CType(Feld(f, "xKfDat"), Single(,)), yK = CType(Feld(f, "yKfDat"), Single(,))
		' The middle point of each of the 16 edges is moved by the same amount.
		For d As Integer = 1 To 16
			Assert.Equal(Abw, Math.Sqrt((xK(d, 2) - (X(d) + X(d + 1)) / 2) ^ 2 + (yK(d, 2) - (Y(d) + Y(d + 1)) / 2) ^ 2), 3)
		Next
		Warten(Function() f.cmdKurveAus.Enabled)
		f.cmdKurveAus.PerformClick()
		Assert.False(Feld(f, "KurveEin"))
		Assert.Equal(" Kp1= 0  Kp2= 0  Kp3= 0", f.lblKurvenWerte.Text)
	End Sub

	<Fact>
	Sub ZeichenOptionenImDruckUndBild()
		' Tip 1 lies 95 mm below the page centre (105, 148.5) mm; the 3-D line to it passes 196.
		Dim Seite As Bitmap = Vorschau()(0)
		Assert.True(Dunkel(Seite, 105, 196))
		' The strip 200 by 40 mm at the top of the page holds the data caption, which goes away
		' once it is switched off.
		Assert.True(DunkelIn(Seite, 0, 0, 200, 40))
		f.optSternFormNormal.PerformClick()
		Seite = Vorschau()(0)
		Assert.False(Dunkel(Seite, 105, 196))
		Assert.True(Dunkel(Seite, 105, 148.5))
		Klick(f.chkPunktMitteAus)
		Klick(f.chkDatenBeschriftungAus)
		Seite = Vorschau()(0)
		Assert.False(Dunkel(Seite, 105, 148.5))
		Assert.False(DunkelIn(Seite, 0, 0, 200, 40))
		' Thick lines must give more than 1.5 times the dark pixels of thin ones.
		Dim Dünn As Integer = DunklePunkte(Bild())
		f.optStrichdickeDick.PerformClick()
		Assert.True(DunklePunkte(Bild()) > Dünn * 3 / 2)
	End Sub

	''' <summary>
	''' Counts the pixels with a brightness under 0.5 across the whole picture.
	''' </summary>
	Shared Function DunklePunkte(b As Bitmap) As Integer
		Dim n As Integer
		For px As Integer = 0 To b.Width - 1
			For py As Integer = 0 To b.Height - 1
				If b.GetPixel(px, py).GetBrightness() < 0.5 Then n += 1
			Next
		Next
		Return n
	End Function

	<Fact>
	Sub RahmenKreisUndQuadrat()
		' Four clicks down take 20.0 to 18.0, a circle 90 mm in radius.
		Pfeil(f.hsbRahmen, -4)
		Assert.Equal("18.0", f.lblRahmen.Text)
		Klick(f.chkRahmenKreis)
		' On the 9 cm circle between two tips, and on the square's left edge at x = 15 mm.
		Dim Seite As Bitmap = Vorschau()(0)
		' The point is 83.15 mm across and 34.44 mm up from (105, 148.5); √(83.15² + 34.44²) = 90
		' mm.
		Assert.True(Dunkel(Seite, 188.15, 114.06))
		' 15 mm is the page centre at 105 mm less the 90 mm radius.
		Assert.False(Dunkel(Seite, 15, 230))
		Klick(f.chkRahmenQuadrat)
		Assert.True(Dunkel(Vorschau()(0), 15, 230))
	End Sub

	<Fact>
	Sub MehrereSterneAufDerSeite()
		Pfeil(f.hsbAussen, -30)
		Pfeil(f.hsbInnen, -12)
		f.optSternFormNormal.PerformClick()
		f.rbuAnzSterne4.PerformClick()
		Dim Seite As Bitmap = Vorschau()(0)
		' These are the centres of the four-star layout.
		For Each m In {({152, 60}), ({60, 120}), ({152, 180}), ({60, 240})}
			Assert.True(Dunkel(Seite, m(0), m(1)))
		Next
		Assert.False(Dunkel(Seite, 105, 148.5))
		' Stacked: tip 1 of the first star (2 cm) and of the fourth (3/6 of it) under the centre.
		Klick(f.chkAufeinander)
		Seite = Vorschau()(0)
		Assert.True(Dunkel(Seite, 105, 168.5))
		Assert.True(Dunkel(Seite, 105, 158.5))
		' Once stacked, the place of the first layout star is empty.
		Assert.False(Dunkel(Seite, 152, 60))
	End Sub

	<Fact>
	Sub ZweiBlätterTeilenDenStern()
		Dim Faktor As Single = Feld(f, "BildFaktor")
		Klick(f.chkZweiA4)
		' Splitting the star over two sheets divides the picture factor by √2.
		Assert.Equal(Faktor / Math.Sqrt(2), CSng(Feld(f, "BildFaktor")), 4)
		Assert.False(f.cmdBildSpeichern.Enabled)
		Warten(Function() Not f.gbxAnzahlSterne.Enabled)
		Assert.False(f.gbxAnzahlSterne.Enabled)
		' Sheet 1 ends in the split line at 200 mm, sheet 2 starts with it at 10 mm.
		Dim Seiten As Bitmap() = Vorschau()
		Assert.Equal(2, Seiten.Length)
		Assert.True(Dunkel(Seiten(0), 200, 250))
		Assert.False(Dunkel(Seiten(0), 10, 250))
		Assert.True(Dunkel(Seiten(1), 10, 250))
	End Sub

End Class
