Imports System.Drawing
Imports System.Globalization

''' <summary>
''' Spectra and templates from files: open, plot, cut, cross-correlate, results and projects.
''' </summary>
<Collection("Form1")>
Public Class SpektrumTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test writes into its own fresh temporary
    ''' folder.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    Public Sub New()
        Directory.CreateDirectory(Ordner)
    End Sub

    ''' <summary>
    ''' Writes Gaussian absorption lines on 6400–6700 Å in 1 Å steps, shifted by v km/s.
    ''' </summary>
    Private Function Spektrum(Name As String, v As Double) As String
        Dim Datei As String = Path.Combine(Ordner, Name)
        Dim Zeilen As New List(Of String)
        ' 6400 to 6700 inclusive gives the 301 samples that the plotting tests expect.
        For Lambda As Integer = 6400 To 6700
            Dim y As Double = 1
            For Each Linie As Double In {6452.0, 6521.0, 6562.8, 6584.0, 6643.0}
                ' Each line is a Gaussian dip of depth 0.5 with 2σ² = 4.5, so σ = 1.5 Å, centred
                ' on the Doppler-shifted wavelength. At v = 30, the 6562.8 line moves by 6562.8 ×
                ' 30 / 299792.458 ≈ 0.66 Å.
                y -= 0.5 * Math.Exp(-(Lambda - Linie * (1 + v / 299792.458)) ^ 2 / 4.5)
            Next
            ' "R" with the invariant culture always writes a dot as the decimal mark, whatever
            ' culture the test thread has.
            Zeilen.Add(Lambda & " " & y.ToString("R", CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(Datei, Zeilen)
        Return Datei
    End Function

    ''' <summary>
    ''' 150,001 samples, more than the 100,001 that a chart takes unthinned; the last is at 150000.
    ''' </summary>
    Private Function Lang(Name As String) As String
        Dim Datei As String = Path.Combine(Ordner, Name)
        ' Every value is 1, since only the x axis matters here: thinning must keep the last sample
        ' at 150000.
        File.WriteAllLines(Datei, Enumerable.Range(0, 150001).Select(Function(i) i & " 1"))
        Return Datei
    End Function

    Private Shared Function Punkte(S As Sitzung, Reihe As String) As DataVisualization.Charting.DataPoint()
        Dim Liste As DataVisualization.Charting.DataPointCollection = S.F.ChartSpektrum.Series(Reihe).Points
        ' Copying the points into an array lets the tests use LINQ such as Last, Min and Max.
        Return Enumerable.Range(0, Liste.Count).Select(Function(i) Liste(i)).ToArray()
    End Function

    Private Sub TemplateOeffnen(S As Sitzung)
        ' The template is unshifted, and its name carries Deneb with a date and time, like the
        ' spectrum names.
        S.Dateien(Spektrum("Deneb2011-09-13-21-30-00.dat", 0))
        S.Klick(S.F.cmdOpenTemplate)
    End Sub

    Private Sub StartCC(S As Sitzung)
        S.Klick(S.F.cmdStartCC)
        ' The correlation runs on the Aufgabe thread, so results are read only after that thread
        ' has ended.
        S.RechnungAbwarten()
    End Sub

    <Fact>
    Public Sub Spektrum_oeffnen_zeichnet_das_erste_und_liest_Datum_Zeit_und_Objekt_aus_dem_Namen()
        Using S As New Sitzung()
            S.DatenbankOeffnen()
            S.F.cbxSpekObject.Text = "Vega"
            S.Klick(S.F.cmdSpekAddObject)
            S.F.cbxSpekObject.Text = ""
            ' Two files are chosen. Only the first is plotted, while SpekDateien keeps both for a
            ' batch.
            S.Dateien(Spektrum("Vega2023-05-14-22-15-30.dat", 0), Spektrum("Vega2023-05-15-01-00-00.dat", 0))
            S.Klick(S.F.cmdOpenSpectrum)
            Assert.Equal(301, Punkte(S, "ChartSpektrumSeries1").Length)
            Assert.Equal("Vega2023-05-14-22-15-30.dat", S.F.ToolStripStatusLabel2.Text)
            ' The date and time come from the name's yyyy-MM-dd-HH-mm-ss part. The object is the
            ' text before it, which matches the Vega record added above.
            Assert.Equal(New Date(2023, 5, 14), S.F.EingabeSpekDatum.Value.Date)
            Assert.Equal(New TimeSpan(22, 15, 30), S.F.EingabeSpekZeit.Value.TimeOfDay)
            Assert.Equal("Vega", S.F.cbxSpekObject.Text)
            Assert.Equal(2, DirectCast(S.Feld("SpekDateien"), String()).Length)

            S.Dateien(Lang("Vega2023-05-16-00-00-00.dat"))
            S.Klick(S.F.cmdOpenSpectrum)
            ' The thinned chart still ends at the file's last sample.
            Assert.Equal(150000, Punkte(S, "ChartSpektrumSeries1").Last().XValue)
        End Using
    End Sub

    <Fact>
    Public Sub Template_oeffnen_zeichnet_es_und_findet_das_Objekt()
        Using S As New Sitzung()
            S.DatenbankOeffnen()
            S.F.cbxSpekObject.Text = "Deneb"
            S.Klick(S.F.cmdSpekAddObject)
            S.F.cbxTempObject.Text = ""
            TemplateOeffnen(S)
            Assert.Equal(301, Punkte(S, "ChartTemplateSeries1").Length)
            Assert.Equal("Deneb2011-09-13-21-30-00.dat", S.F.ToolStripStatusLabel4.Text)
            Assert.Equal("Deneb", S.F.cbxTempObject.Text)
            ' The template's date is checked in EingabeSpekDatum, the spectrum's date picker.
            Assert.Equal(New Date(2011, 9, 13), S.F.EingabeSpekDatum.Value.Date)

            S.Dateien(Lang("Deneb2011-09-14-00-00-00.dat"))
            S.Klick(S.F.cmdOpenTemplate)
            Assert.Equal(150000, Punkte(S, "ChartTemplateSeries1").Last().XValue)
        End Using
    End Sub

    <Fact>
    Public Sub Spektralbereich_zeigt_den_Template_Ausschnitt_mit_und_ohne_Pegel_und_prueft_den_Bereich()
        Using S As New Sitzung()
            TemplateOeffnen(S)
            S.Dateien(Spektrum("Vega2023-05-14-22-15-30.dat", 30))
            S.Klick(S.F.cmdOpenSpectrum)

            S.Klick(S.F.cmdActivate)
            Dim Ausschnitt() As DataVisualization.Charting.DataPoint = Punkte(S, "ChartTemplateSeries2")
            ' With the default region, the cut holds 100 points starting at 6500 Å. A minimum
            ' under 0.6 shows that it contains line cores, which dip to about 0.5.
            Assert.Equal(100, Ausschnitt.Length)
            Assert.Equal(6500, Ausschnitt.First().XValue)
            Assert.True(Ausschnitt.Min(Function(p) p.YValues(0)) < 0.6)

            S.F.CheckBox1.Checked = True
            S.F.txtLowLevel.Text = "0.8"
            S.F.txtHighLevel.Text = "0.95"
            S.Klick(S.F.cmdActivate)
            Ausschnitt = Punkte(S, "ChartTemplateSeries2")
            ' With CheckBox1 and levels of 0.8 and 0.95, the values are clipped into that band, so
            ' the extremes equal the levels exactly.
            Assert.Equal(0.8, Ausschnitt.Min(Function(p) p.YValues(0)))
            Assert.Equal(0.95, Ausschnitt.Max(Function(p) p.YValues(0)))

            S.F.txtFromSpectralRegion.Text = "6300"
            S.Klick(S.F.cmdActivate)
            ' 6300 lies below the data, which begin at 6400.
            Assert.Equal("unacceptable spectral range", S.Meldungen.Last())
            S.F.txtFromSpectralRegion.Text = "6600"
            S.F.txtToSpectralRegion.Text = "6500"
            S.Klick(S.F.cmdActivate)
            ' A reversed range gets its own message.
            Assert.Equal("lower value is greater than the upper value", S.Meldungen.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Start_CC_misst_die_Verschiebung_und_addiert_die_Korrektur_des_Beobachters()
        Using S As New Sitzung()
            S.F.RadioButton1.Checked = True
            TemplateOeffnen(S)
            For Each v As Double In {30, -30}
                S.Dateien(Spektrum("Vega2023-06-21-00-00-00.dat", v))
                S.Klick(S.F.cmdOpenSpectrum)
                StartCC(S)
                ' xUnit's precision rounds both values to one decimal, so the measured shift must
                ' match v to 0.1 km/s. The radial velocity is that shift plus the observer's
                ' correction, compared to two decimals.
                Assert.Equal(v, CDbl(S.F.txtAusgabeCC.Text), 1)
                Assert.Equal(CDbl(S.F.txtAusgabeCC.Text) + CDbl(S.F.txtCorrSpec.Text), CDbl(S.F.txtAusgabeRV.Text), 2)
                Assert.Equal("0", S.F.txtCorrTemplate.Text)
                Assert.True(S.F.ChartCC.Series("Series1").Points.Count > 100)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Stapel_gibt_jeder_Datei_ihr_Datum_und_eine_Zeile_sortiert()
        Using S As New Sitzung()
            TemplateOeffnen(S)
            S.F.ChkFileName.Checked = True
            ' The December file is chosen first, yet the asserted result lines come in date order.
            ' With ChkFileName checked, each line ends with its file's name.
            S.Dateien(Spektrum("Vega2023-12-21-00-00-00.dat", 10), Spektrum("Vega2023-06-21-00-00-00.dat", 10))
            S.Klick(S.F.cmdOpenSpectrum)
            StartCC(S)
            Dim Zeilen() As String = S.F.txtResults.Lines.Where(Function(z) z <> "").ToArray()
            Assert.Equal(2, Zeilen.Length)
            Assert.EndsWith("Vega2023-06-21-00-00-00.dat", Zeilen(0))
            Assert.EndsWith("Vega2023-12-21-00-00-00.dat", Zeilen(1))
            Dim HJD() As Double = Zeilen.Select(Function(z) CDbl(z.Split(";"c)(0))).ToArray()
            ' The first field of each line is the HJD. 21 June to 21 December is 9 + 31 + 31 + 30
            ' + 31 + 30 + 21 = 183 days, compared after rounding to whole days.
            Assert.Equal(183, HJD(1) - HJD(0), 0)
            ' Afterwards, the date field shows the June file's date.
            Assert.Equal(New Date(2023, 6, 21), S.F.EingabeSpekDatum.Value.Date)
        End Using
    End Sub

    <Fact>
    Public Sub Start_CC_Fehlerwege_leeres_Spektrum_und_Spitze_am_Fensterrand()
        Using S As New Sitzung()
            TemplateOeffnen(S)
            File.WriteAllText(Path.Combine(Ordner, "leer.dat"), "")
            S.Dateien(Path.Combine(Ordner, "leer.dat"))
            S.Klick(S.F.cmdOpenSpectrum)
            StartCC(S)
            Assert.Contains("no spectrum opened!!!", S.Meldungen)

            ' A 330 km/s shift puts the correlation peak at the edge of the velocity window. The
            ' message, the OrangeRed Stop button and the empty results show that the batch ends
            ' there, before the unshifted second file gets a line.
            S.Dateien(Spektrum("Vega2023-06-21-00-00-00.dat", 330), Spektrum("Vega2023-06-22-00-00-00.dat", 0))
            S.Klick(S.F.cmdOpenSpectrum)
            S.F.txtResults.Clear()
            StartCC(S)
            Assert.Equal("increase value in 'Velocity range of the correlation' ", S.Meldungen.Last())
            Assert.Equal(Color.OrangeRed, S.F.cmdStop.BackColor)
            Assert.Equal("", S.F.txtResults.Text)

            ' A file whose evaluation throws is shown and ends the batch, not the program.
            S.F.txtEingabeTempRV.Text = ""
            ' With no template velocity, converting the empty text to Double throws. The shown
            ' message names the type, and no result line is written.
            StartCC(S)
            Assert.Contains("Double", S.Meldungen.Last())
            Assert.Equal("", S.F.txtResults.Text)

            ' A failed correlation leaves no earlier result for the file.
            S.F.txtEingabeTempRV.Text = "0"
            ' The non-numeric txtPoints makes the Integer conversion fail. The file's line then
            ' reads "Data input error!".
            S.F.txtPoints.Text = "x"
            S.Dateien(Spektrum("Vega2023-06-21-00-00-00.dat", 10))
            S.Klick(S.F.cmdOpenSpectrum)
            StartCC(S)
            Assert.Contains("Integer", S.Meldungen.Last())
            Assert.Contains("Data input error!", S.F.txtResults.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Stop_beendet_den_Stapel()
        Using S As New Sitzung()
            TemplateOeffnen(S)
            ' There are ten files, with i from 10 to 19. The day is i Mod 20 + 10, running 20 to
            ' 29, and the seconds are i, so i = 10 gives Vega2023-06-20-00-00-10.dat.
            Dim Namen() As String = Enumerable.Range(10, 10).Select(Function(i) Spektrum("Vega2023-06-" & i Mod 20 + 10 & "-00-00-" & i & ".dat", 10)).ToArray()
            S.Dateien(Namen)
            S.Klick(S.F.cmdOpenSpectrum)
            ' Stop is clicked between two files, as a person's click lands between them.
            AddHandler S.F.txtResults.TextChanged, Sub()
                                                       ' BeginInvoke posts the click to run later on the UI
                                                       ' thread. Stop therefore lands between two files,
                                                       ' not inside the handler that just added the second
                                                       ' line.
                                                       If S.F.txtResults.Lines.Length = 2 Then S.F.BeginInvoke(New MethodInvoker(Sub() S.Klick(S.F.cmdStop)))
                                                   End Sub
            S.Klick(S.F.cmdStartCC)
            S.RechnungAbwarten()
            Dim Anzahl As Integer = S.F.txtResults.Lines.Length
            ' Pumping another 500 ms shows that no line arrives after the thread has ended.
            S.Pumpen(500)
            Assert.Equal(Anzahl, S.F.txtResults.Lines.Length)
            Assert.Equal(2, Anzahl)
            ' After Stop the button ends Tomato, unlike the OrangeRed after an edge peak.
            Assert.Equal(Color.Tomato, S.F.cmdStop.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Ergebnisse_speichern_und_wieder_oeffnen()
        Using S As New Sitzung()
            TemplateOeffnen(S)
            S.Dateien(Spektrum("Vega2023-06-21-00-00-00.dat", 10), Spektrum("Vega2023-06-22-00-00-00.dat", 10))
            S.Klick(S.F.cmdOpenSpectrum)
            StartCC(S)
            ' Only the first two lines are compared. The split drops the empty entries that CR/LF
            ' pairs and trailing line breaks leave.
            Dim Zeilen() As String = S.F.txtResults.Lines.Take(2).ToArray()
            Dim Datei As String = Path.Combine(Ordner, "results.txt")
            S.Dateien(Datei)
            S.Klick(S.F.cmdSaveResults)
            S.F.txtResults.Clear()
            S.Dateien(Datei)
            S.Klick(S.F.cmdOpenResults)
            Assert.Equal(Zeilen, S.F.txtResults.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))

            ' Cancel opens nothing; a file that can't be written is reported.
            S.F.txtResults.Clear()
            ' No names are queued, so Sitzung cancels the file dialog.
            S.Klick(S.F.cmdOpenResults)
            Assert.Equal("", S.F.txtResults.Text)
            Dim Anzahl As Integer = S.Meldungen.Count
            S.Dateien(Path.Combine(Ordner, "fehlt", "results.txt"))
            S.Klick(S.F.cmdSaveResults)
            ' A path in the missing folder fehlt can't be written, and the failure adds two
            ' messages.
            Assert.Equal(Anzahl + 2, S.Meldungen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Projekt_speichern_und_oeffnen_stellt_alle_Felder_wieder_her()
        Dim Datei As String = Path.Combine(Ordner, "test.prj")
        Dim Template As String = Spektrum("Deneb2011-09-13-21-30-00.dat", 0)
        Using S As New Sitzung()
            S.Dateien(Template)
            S.Klick(S.F.cmdOpenTemplate)
            S.F.txtEingabeTempRV.Text = "-12.5"
            S.F.RadioButton1.Checked = True
            S.F.EingabeTempDatum.Value = New Date(2020, 2, 3)
            S.F.EingabeTempZeit.Value = New Date(2020, 2, 3, 4, 5, 6)
            S.F.txtFromSpectralRegion.Text = "6510"
            S.F.txtToSpectralRegion.Text = "6590"
            S.F.CheckBox1.Checked = True
            S.F.txtHighLevel.Text = "0.9"
            S.F.txtLowLevel.Text = "0.2"
            S.F.txtVelocityRange.Text = "5"
            S.F.txtPoints.Text = "4"
            S.F.rbResolution0001.Checked = True
            ' The resolution field is set along with its radio button, and both are expected back
            ' after reopening.
            S.F.resolution = 0.001
            S.F.ChkObject.Checked = True
            S.F.ChkHRV.Checked = False
            S.Dateien(Datei)
            S.Klick(S.F.cmdSaveProject)
            Dim Anzahl As Integer = S.Meldungen.Count
            S.Dateien(Path.Combine(Ordner, "fehlt", "test.prj"))
            S.Klick(S.F.cmdSaveProject)
            Assert.Equal(Anzahl + 2, S.Meldungen.Count)
        End Using
        ' The first save is a text file of 30 lines, untouched by the failed second save.
        Assert.Equal(30, File.ReadAllLines(Datei).Length)

        ' The new Sitzung resets the settings, so the restored values can only come from the
        ' project file.
        Using S As New Sitzung()
            S.Dateien(Datei)
            S.Klick(S.F.cmdOpenProject)
            Assert.Equal("-12.5", S.F.txtEingabeTempRV.Text)
            Assert.True(S.F.RadioButton1.Checked)
            Assert.Equal(New Date(2020, 2, 3), S.F.EingabeTempDatum.Value.Date)
            Assert.Equal(New TimeSpan(4, 5, 6), S.F.EingabeTempZeit.Value.TimeOfDay)
            Assert.Equal("6510", S.F.txtFromSpectralRegion.Text)
            Assert.Equal("6590", S.F.txtToSpectralRegion.Text)
            Assert.True(S.F.CheckBox1.Checked)
            Assert.Equal("0.9", S.F.txtHighLevel.Text)
            Assert.Equal("0.2", S.F.txtLowLevel.Text)
            Assert.Equal("5", S.F.txtVelocityRange.Text)
            Assert.Equal("4", S.F.txtPoints.Text)
            Assert.True(S.F.rbResolution0001.Checked)
            Assert.Equal(0.001, S.F.resolution)
            Assert.True(S.F.ChkObject.Checked)
            Assert.False(S.F.ChkHRV.Checked)
            ' The project keeps the template's path in FileT, and reopening plots the template
            ' again with 301 points.
            Assert.Equal(Template, S.Feld("FileT"))
            Assert.Equal(301, Punkte(S, "ChartTemplateSeries1").Length)

            ' Cancel leaves the fields as they are now.
            S.F.txtPoints.Text = "7"
            ' Nothing is queued, so the dialog is cancelled and no field is reloaded.
            S.Klick(S.F.cmdOpenProject)
            Assert.Equal("7", S.F.txtPoints.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Diagramm_speichern_schreibt_das_Bild_im_Format_des_Filters()
        Using S As New Sitzung()
            TemplateOeffnen(S)
            Dim Datei As String = Path.Combine(Ordner, "chart.gif")
            ' FilterIndex 2 is expected to give GIF. The file is checked by its decoded format and
            ' must have the chart's size.
            S.Dateien(2, Datei)
            S.Klick(S.F.cmdSaveSpectrum)
            Using Bild As Image = Image.FromFile(Datei)
                Assert.Equal(Imaging.ImageFormat.Gif, Bild.RawFormat)
                Assert.Equal(S.F.ChartSpektrum.Size, Bild.Size)
            End Using
            Datei = Path.Combine(Ordner, "cc.bmp")
            ' FilterIndex 4 gives BMP for the correlation chart, saved here although no
            ' correlation has run.
            S.Dateien(4, Datei)
            S.Klick(S.F.cmdSaveFunction)
            Using Bild As Image = Image.FromFile(Datei)
                Assert.Equal(Imaging.ImageFormat.Bmp, Bild.RawFormat)
                Assert.Equal(S.F.ChartCC.Size, Bild.Size)
            End Using
        End Using
    End Sub

End Class
