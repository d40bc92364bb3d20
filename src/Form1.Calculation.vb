' Computes radial velocities for a batch of spectrum files by cross-correlating each observed
' spectrum with a template, and also handles observer deletion and input enabling.
' cmdStartCC_Click starts calculation on the Aufgabe thread, which hands each file's work to the
' UI thread. That work reads date and object from the file name, loads the file into xs and ys,
' and calls Berechnung. Berechnung computes the velocity corrections for spectrum and template,
' checks the chosen range, and resamples both spectra on a common ln-wavelength grid. It then
' calls CrossCorrelation, which returns the peak velocity and the correlation curve. Results turns
' each file's outputs into one line of txtResults, and Sort orders those lines after the last
' file; shared values such as points, resolution, yscc, ytcc, splinex, spliney and Dateiname carry
' data between these steps, so their order matters.
Imports System.Threading
Imports ZalroRen.NET40
Imports ZalroRen.Math
Imports ZalroRen.Astro
Imports ZalroRen.File

Imports HRV_CC_3.Variables
Imports HRV_CC_3.Procedure
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Deletes every Beobachtungsort row whose Ort equals the selected observer text;
    ''' ExecuteNonQuery returns zero when nothing matched, and then no confirmation appears.
    ''' Clearing the parameters, closing the connection and reloading the list with
    ''' DBAnzeigenObserver sit after the Try, so they also run after a failed delete.
    ''' </summary>
    Private Sub DBcmdDeleteObserver_Click(sender As Object, e As EventArgs) Handles cmdSpekDeleteObserver.Click
        If MessageBox.Show("Wollen Sie den ausgewählten Datensatz wirklich löschen?", "Löschen", MessageBoxButtons.YesNo) = DialogResult.No Then : Return : End If
        Dim n As Integer
        Try
            con.Open()
            cmd1.CommandText = "delete from Beobachtungsort where Ort = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Ort", cbxSpekObserver.Text)
            n = cmd1.ExecuteNonQuery
            If n > 0 Then
                MessageBox.Show("Datensatz gelöscht")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message) 'Fehler Connection

        End Try
        cmd1.Parameters.Clear()
        con.Close()
        DBAnzeigenObserver()
    End Sub

    ''' <summary>
    ''' Same delete as the spectrum handler but keyed on the template observer box; both boxes name
    ''' rows of the same Beobachtungsort table, so the same list reload follows.
    ''' </summary>
    Private Sub DBcmdDeleteObserverTemp_Click(sender As Object, e As EventArgs) Handles cmdTempDeleteObserver.Click
        If MessageBox.Show("Wollen Sie den ausgewählten Datensatz wirklich löschen?", "Löschen", MessageBoxButtons.YesNo) = DialogResult.No Then : Return : End If
        Dim n As Integer
        Try
            con.Open()
            cmd1.CommandText = "delete from Beobachtungsort where Ort = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Ort", cbxTempObserver.Text)
            n = cmd1.ExecuteNonQuery
            If n > 0 Then
                MessageBox.Show("Datensatz gelöscht")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message) 'Fehler Connection

        End Try
        cmd1.Parameters.Clear()
        con.Close()
        DBAnzeigenObserver()
    End Sub

    ''' <summary>
    ''' Runs when RadioButton1 changes but tests RadioButton2: when RadioButton2 is the checked one,
    ''' every template date, coordinate and observer control is enabled, matching Berechnung, which
    ''' computes a template correction only in that case.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton2.Checked = True Then
            EingabeTempDatum.Enabled = True
            EingabeTempZeit.Enabled = True
            cbxTempObject.Enabled = True
            cbxTempObserver.Enabled = True
            txtTempDekGrad.Enabled = True
            txtTempDekMinute.Enabled = True
            txtTempDekSekunde.Enabled = True
            txtTempRekMinute.Enabled = True
            txtTempRekSekunde.Enabled = True
            txtTempRekStunde.Enabled = True
            txtTempLatGrad.Enabled = True
            txtTempLatMinute.Enabled = True
            txtTempLatSekunde.Enabled = True
            txtTempLongGrad.Enabled = True
            txtTempLongMinute.Enabled = True
            txtTempLongSekunde.Enabled = True
            cmdTempAddObject.Enabled = True
            cmdTempDeleteObject.Enabled = True
            cmdTempEditObject.Enabled = True
            cmdTempAddObserver.Enabled = True
            cmdTempDeleteObserver.Enabled = True
            cmdTempEditObserver.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of the handler above: when RadioButton1 ends up checked, the same controls are
    ''' disabled, and Berechnung then uses a template correction of 0.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton1.Checked = True Then
            EingabeTempDatum.Enabled = False
            EingabeTempZeit.Enabled = False
            cbxTempObject.Enabled = False
            cbxTempObserver.Enabled = False
            txtTempDekGrad.Enabled = False
            txtTempDekMinute.Enabled = False
            txtTempDekSekunde.Enabled = False
            txtTempRekMinute.Enabled = False
            txtTempRekSekunde.Enabled = False
            txtTempRekStunde.Enabled = False
            txtTempLatGrad.Enabled = False
            txtTempLatMinute.Enabled = False
            txtTempLatSekunde.Enabled = False
            txtTempLongGrad.Enabled = False
            txtTempLongMinute.Enabled = False
            txtTempLongSekunde.Enabled = False
            cmdTempAddObject.Enabled = False
            cmdTempDeleteObject.Enabled = False
            cmdTempEditObject.Enabled = False
            cmdTempAddObserver.Enabled = False
            cmdTempDeleteObserver.Enabled = False
            cmdTempEditObserver.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen radio button into the shared resolution value; with none of the four
    ''' checked, the previous value stays. The rounding blocks compare against exactly these four
    ''' literals, so any other value leaves results unrounded.
    ''' </summary>
    Private Sub Auflösung()
        If rbResolution1.Checked = True Then
            resolution = 1
        ElseIf rbResolution01.Checked = True Then
            resolution = 0.1
        ElseIf rbResolution001.Checked = True Then
            resolution = 0.01
        ElseIf rbResolution0001.Checked = True Then
            resolution = 0.001
        End If
    End Sub
    ''' <summary>
    ''' Index 2 of TabControl1 is also the page Berechnung opens when it rejects the spectral range.
    ''' </summary>
    Private Sub cmdParameters_Click(sender As Object, e As EventArgs) Handles cmdParameters.Click
        TabControl1.SelectedIndex = 2
    End Sub

#Region "Cross-Correlation"
    ''' <summary>
    ''' Correlates a spectrum with a template on a common grid and returns the best-matching shift
    ''' as a velocity. Signal and Template hold x in row 0 and y in row 1; both are interpolated
    ''' onto stützstelle, the template window stays fixed in the middle and the spectrum window
    ''' slides by 0 to 2*bereichry grid steps, giving one normalized correlation per shift in cc and
    ''' its velocity in RV. The curve is resampled at the chosen resolution and its highest positive
    ''' point becomes RVmax. flag is only ever set to False here, so the caller must start it True.
    ''' </summary>
    Public Sub CrossCorrelation(Signal(,) As Double, Template(,) As Double, range As Double,
                                proPixel As Integer, resolution As Double, stützstelle() As Double, ByRef RVmax As Double,
                                ByRef RV() As Double, ByRef cc() As Double, ByRef flag As Boolean)
        Dim localmax As Double
        Dim localmaxpos As Integer

        Dim xSpek() As Double
        Dim xTemp() As Double
        Dim delta As Double

        Dim maxVerschiebung As Integer
        Dim Fensterende As Integer

        Dim bereichry As Integer
        Dim xryscc() As Double
        Dim xrytcc() As Double

        Dim bereichryscc2() As Double
        Dim bereichryscc3() As Double
        Dim bereichrytcc2() As Double
        Dim bereichrytcc3() As Double

        Dim jkorrMW As Double
        Dim kreuzcorr() As Double

        Dim MittelwertSpek() As Double
        Dim sigmasumSpek() As Double
        Dim sigmasum As Double

        Dim RVGitter() As Double

        Dim halbeSpanne As Double

        Dim maxAnzahlstellen As Integer


        'Signal = Spektrum (Beobachtung)
        Dim Bereichx As Integer = Signal.GetUpperBound(1)

        'Template = Vergleichsspektrum (Labormessung)
        Dim Bereichy As Integer = Template.GetUpperBound(1)

        ReDim xSpek(Bereichx)
        ReDim xTemp(Bereichy)

        For j As Integer = 0 To Bereichx

            xSpek(j) = Signal(0, j)
            ' yscc and ytcc are shared arrays, not locals; each must already hold at least as many
            ' entries as its matrix has columns.
            yscc(j) = Signal(1, j)
        Next

        For j As Integer = 0 To Bereichy
            xTemp(j) = Template(0, j)
            ytcc(j) = Template(1, j)

        Next

        ' points is the shared value Berechnung sets before this call; stützstelle is built from
        ' the same span and count, so delta equals its step, and RV below turns one step of shift
        ' into delta times Lichtgeschwindigkeit.
        delta = (xSpek(xSpek.GetUpperBound(0)) - xSpek(0)) / points

        ' Number of grid steps on each side of zero shift; with range 3 and proPixel 10 this is
        ' 30.
        bereichry = range * proPixel

        ' If either text fails to convert, the message is shown and the clamping below still runs
        ' with whatever LowLevel and HighLevel held before.
        If CheckBox1.Checked = True Then
            Try
                LowLevel = txtLowLevel.Text
                HighLevel = txtHighLevel.Text
            Catch ex As Exception
                MessageBox.Show("no range fixed")
            End Try
        End If

        ReDim xryscc(stützstelle.GetUpperBound(0))
        ReDim xrytcc(stützstelle.GetUpperBound(0))

        ' SplineInterpolation mit Interpoationssstützstellen "stützstelle"
        Mat.cspline(xSpek, yscc, stützstelle, splinex, xryscc)
        ' Clamping happens after interpolation, so the LowLevel..HighLevel band applies to the
        ' resampled points, not to the raw file values.
        If CheckBox1.Checked = True Then
            For i As Integer = 0 To stützstelle.GetUpperBound(0)
                If xryscc(i) < LowLevel Then
                    xryscc(i) = LowLevel
                End If
                If xryscc(i) > HighLevel Then
                    xryscc(i) = HighLevel
                End If
            Next
        End If
        Mat.cspline(xTemp, ytcc, stützstelle, splinex, xrytcc)
        If CheckBox1.Checked = True Then
            For i As Integer = 0 To stützstelle.GetUpperBound(0)
                If xrytcc(i) < LowLevel Then
                    xrytcc(i) = LowLevel
                End If
                If xrytcc(i) > HighLevel Then
                    xrytcc(i) = HighLevel
                End If
            Next
        End If
        '######## Mittelwert Template ###################################################################

        maxVerschiebung = 2 * bereichry
        ' With bereichry 30, maxVerschiebung is 60 and the window is the grid's upper bound less
        ' 60, so the template window (from index 30) and every spectrum window (from index 0 up to
        ' 60) end exactly at the grid's last point. The grid needs more than 2*bereichry steps for
        ' Fensterende to stay non-negative.
        Fensterende = stützstelle.GetUpperBound(0) - maxVerschiebung
        ReDim bereichrytcc2(Fensterende)
        ReDim bereichryscc2(Fensterende)
        ReDim sigmasumSpek(maxVerschiebung)
        ' kreuzcorr and sigmasumSpek start at zero here, which the accumulating loop below relies
        ' on.
        ReDim kreuzcorr(maxVerschiebung)
        ReDim MittelwertSpek(maxVerschiebung)
        ReDim bereichrytcc3(Fensterende)
        ReDim bereichryscc3(Fensterende)

        ' Only the template's middle, index bereichry to bereichry+Fensterende, is used, so its
        ' mean and spread are computed once for all shifts.
        For j As Integer = bereichry To bereichry + Fensterende
            bereichrytcc2(j - bereichry) = xrytcc(j)
        Next

        jkorrMW = Mat.Mittelwert(bereichrytcc2)
        ' Korrelationsnenner rechts

        For k As Integer = 0 To Fensterende
            bereichrytcc3(k) = bereichrytcc2(k) - jkorrMW


            ' bereichryscc3 serves as scratch for squared deviations; their root sum below is the
            ' template factor shared by every shift.
            bereichryscc3(k) = bereichrytcc3(k) ^ 2
        Next

        ' Summe bilden

        sigmasum = Mat.Summe(bereichryscc3)

        ' Wurzel ziehen

        sigmasum = Math.Sqrt(sigmasum)

        ' Shift jScc starts the spectrum window at index jScc, so shift 0 and shift 2*bereichry
        ' lie bereichry steps to either side of the template's window; each window gets its own
        ' mean.
        For jScc As Integer = 0 To maxVerschiebung

            ' Bereichsbildung des unteren Arms

            For var As Integer = 0 To Fensterende
                bereichryscc2(var) = xryscc(var + jScc)
            Next

            ' Mittelwert

            MittelwertSpek(jScc) = Mat.Mittelwert(bereichryscc2)

        Next

        ' Umrechnung der Pixel in m/s-Werte
        cc = New Double(maxVerschiebung) {}
        RV = New Double(maxVerschiebung) {}

        ' Bilden der Kreuzkorrelation

        For jScc As Integer = 0 To maxVerschiebung

            For Tcc As Integer = 0 To Fensterende
                kreuzcorr(jScc) = kreuzcorr(jScc) + (bereichrytcc2(Tcc) - jkorrMW) * (xryscc(Tcc + jScc) - MittelwertSpek(jScc))
                sigmasumSpek(jScc) = sigmasumSpek(jScc) + (xryscc(Tcc + jScc) - MittelwertSpek(jScc)) ^ 2
            Next

            sigmasumSpek(jScc) = Math.Sqrt(sigmasumSpek(jScc))
            ' Pearson correlation per shift: the sum of products of deviations over the product of
            ' both root sums of squares, so cc lies between -1 and 1; a constant window makes the
            ' denominator zero, and Double division then yields NaN or infinity rather than an
            ' error.
            cc(jScc) = kreuzcorr(jScc) / (sigmasum * sigmasumSpek(jScc))

        Next

        For i As Integer = 0 To maxVerschiebung
            ' Index bereichry is zero velocity; with bereichry 30, index 0 maps to -30 steps and
            ' index 60 to +30 steps, each worth delta times Lichtgeschwindigkeit.
            RV(i) = (i - bereichry) * delta * Lichtgeschwindigkeit
        Next

        ' bei Bedarf hier Auflösung auswählen

        Auflösung()

        ' Auflösung above sets the shared resolution, not this method's resolution parameter,
        ' which the grid and rounding below keep using; the caller's later rounding sees the new
        ' shared value.
        Dim RVAchse() As Double
        ReDim RVAchse(maxVerschiebung)

        For i As Integer = 0 To maxVerschiebung
            ' RV is symmetric, so adding RV(maxVerschiebung) makes the axis start at zero and end
            ' at twice the one-sided range.
            RVAchse(i) = RV(i) + RV(maxVerschiebung)

        Next

        ' The grid size follows the velocity span: RV from -30 to +30 at resolution 0.1 gives 600
        ' steps, so RVGitter holds 601 points from 0 to 60.
        maxAnzahlstellen = Math.Truncate((RV(RV.GetUpperBound(0)) - RV(0)) / resolution)
        ReDim RVGitter(maxAnzahlstellen)

        For i As Integer = 0 To maxAnzahlstellen
            RVGitter(i) = RVAchse(0) + i * resolution
        Next

        ' The correlation curve is interpolated onto RVGitter; splinex and spliney are read below
        ' as the positions and values of that result.
        Mat.cspline(RVAchse, cc, RVGitter, splinex, spliney)

        ' Subtracting half the last position centres the axis on zero again: if splinex ends at
        ' 60, every position drops by 30 and the axis runs from -30 to +30.
        halbeSpanne = splinex(maxAnzahlstellen) / 2


        For j As Integer = 0 To maxAnzahlstellen
            splinex(j) = splinex(j) - halbeSpanne
        Next

        ' localmax starts at 0, so only a positive correlation can be chosen; if none is positive,
        ' the position stays 0, which the edge test flags whenever maxAnzahlstellen is at least 1.
        ' On equal values, the first is kept.
        localmaxpos = 0
        localmax = 0
        For j As Integer = 0 To maxAnzahlstellen
            If spliney(j) > localmax Then
                localmax = spliney(j)
                localmaxpos = j
            End If
        Next

        ' With 600 steps, the peak must lie between positions 90 and 510 inclusive; outside that
        ' band flag is cleared, which the caller answers by asking for a larger velocity range.
        If (localmaxpos < (maxAnzahlstellen * 15 / 100)) Or (localmaxpos > (maxAnzahlstellen * 85 / 100)) Then
            flag = False
        End If

        RVmax = splinex(localmaxpos)

        ' Exact comparison works because the values compared are the same literals Auflösung
        ' assigns; any other resolution leaves RVmax unrounded.
        If resolution = 1 Then
            RVmax = Math.Round(RVmax, 0)
        ElseIf resolution = 0.1 Then
            RVmax = Math.Round(RVmax, 1)
        ElseIf resolution = 0.01 Then
            RVmax = Math.Round(RVmax, 2)
        ElseIf resolution = 0.001 Then
            RVmax = Math.Round(RVmax, 3)
        End If

    End Sub
#End Region

#Region "Calculations"

    'LOG

    Public Sub Berechnung()
        ' Computes one file's velocity from the form inputs and the loaded spectrum. It first
        ' derives the corrections for spectrum and template, then checks the range and resamples
        ' both spectra in ln x. Last, it runs CrossCorrelation and writes the combined result to
        ' txtAusgabeRV. Failures in the corrections show as error text and leave that correction
        ' at 0; later failures are shown in message boxes.
        Dim Ber_datum As Double
        Dim Ber_RA As Double
        Dim Ber_Dek As Double
        Dim Ber_Lat As Double
        Dim Ber_Long As Double

        Dim Ber_corr_spec As Double
        Dim Ber_corr_template As Double
        Dim Ber_rv_template As Double

        Dim Ber_lunar As Double

        Dim Ber_orbit As Double
        Dim Ber_rot As Double

        Dim pc_RA As Double
        Dim pc_Dek As Double

        Dim ausgabeCC As Double

        Dim Matrix_orbit(2, 2) As Double

        GC.Collect()

        Me.Cursor = Cursors.WaitCursor ' verhindert interaktivität (vorübergehend)

        'Spekrum
        Try
            ' Any failure in this block leaves Ber_corr_spec at 0, so the final velocity below is
            ' still formed, just without this correction.
            Ber_datum = Astro.DateJD(EingabeSpekDatum.Value, EingabeSpekZeit.Value)
            Ber_Long = Mat.GradRad(txtSpekLongGrad.Text, txtSpekLongMinute.Text, txtSpekLongSekunde.Text)
            Ber_Lat = Mat.GradRad(txtSpekLatGrad.Text, txtSpekLatMinute.Text, txtSpekLatSekunde.Text)
            Ber_Dek = Mat.GradRad(txtSpekDekGrad.Text, txtSpekDekMinute.Text, txtSpekDekSekunde.Text)
            Ber_RA = Mat.StundeRad(txtSpekRekStunde.Text, txtSpekRekMinute.Text, txtSpekRekSekunde.Text)
            ' The coordinates are precessed from 2000 to the observation's epoch; all three
            ' velocity terms below use the precessed pc_RA and pc_Dek.
            Astro.PreCorr(2000, Astro.Epoch(Ber_datum), Ber_RA, Ber_Dek, pc_RA, pc_Dek)       ' Präzessionskorektur; RA, Dek,
            Ber_lunar = Astro.Lunar(Ber_datum, pc_RA, pc_Dek)                            ' Lunar Berichtigung
            Ber_orbit = Astro.Orbit(Ber_datum, pc_RA, pc_Dek)                            ' Orbital
            Ber_rot = Astro.Rot(Ber_datum, Ber_Lat, Ber_Long, pc_Dek, pc_RA)          ' Rotation

            ' Rounded to three decimals, so the final velocity adds the rounded corrections.
            Ber_corr_spec = Math.Round((Ber_orbit + Ber_rot + Ber_lunar), 3)    ' Addieren der drei Geschwindigkeiten
            txtCorrSpec.Text = Ber_corr_spec
            txtAusgabeHJD.Text = Math.Round(Astro.HJD(Ber_datum, pc_RA, pc_Dek), 5)   ' Heliosentrischer Julianischer Datum
        Catch ex As Exception
            txtCorrSpec.Text = "Data input error!"
            txtAusgabeHJD.Text = "Data input error!"
        End Try

        'Template
        If RadioButton2.Checked = True Then
            ' Same steps as for the spectrum but from the template inputs; they overwrite
            ' Ber_datum and the coordinates, which the spectrum part no longer needs.
            Try
                Ber_datum = Astro.DateJD(EingabeTempDatum.Value, EingabeTempZeit.Value)
                Ber_Long = Mat.GradRad(txtTempLongGrad.Text, txtTempLongMinute.Text, txtTempLongSekunde.Text)
                Ber_Lat = Mat.GradRad(txtTempLatGrad.Text, txtTempLatMinute.Text, txtTempLatSekunde.Text)
                Ber_Dek = Mat.GradRad(txtTempDekGrad.Text, txtTempDekMinute.Text, txtTempDekSekunde.Text)
                Ber_RA = Mat.StundeRad(txtTempRekStunde.Text, txtTempRekMinute.Text, txtTempRekSekunde.Text)
                Astro.PreCorr(2000, Astro.Epoch(Ber_datum), Ber_RA, Ber_Dek, pc_RA, pc_Dek)
                Ber_lunar = Astro.Lunar(Ber_datum, pc_RA, pc_Dek)
                Ber_orbit = Astro.Orbit(Ber_datum, pc_RA, pc_Dek)
                Ber_rot = Astro.Rot(Ber_datum, Ber_Lat, Ber_Long, pc_Dek, pc_RA)
                Ber_corr_template = Math.Round((Ber_orbit + Ber_rot + Ber_lunar), 3)
                txtCorrTemplate.Text = Ber_corr_template

            Catch ex As Exception
                txtCorrTemplate.Text = "Data input error!"
            End Try
        Else
            ' Without template observation data, the box shows 0, matching Ber_corr_template,
            ' which keeps its initial 0.
            txtCorrTemplate.Text = 0
        End If

        'Template im Laborsystem
        Ber_rv_template = txtEingabeTempRV.Text
        ' The conversion of txtEingabeTempRV on the line above is outside any Try, so when
        ' calculation is the caller, a non-numeric entry reaches its handler, which reports it and
        ' ends the thread.
        txtRVTemplate.Text = Ber_rv_template

        ' Until the correlation below succeeds, no earlier result may stand for this file.
        txtAusgabeCC.Text = "Data input error!"
        txtAusgabeRV.Text = "Data input error!"
        ' Bereich runs before the checks below read minX and maxX.
        Bereich()

        ToolStripStatusLabel6.Text = (minX & " - " & maxX)

        'Cross-Correlation
        If xs(0) = "0" Then
            ' A first x value equal to "0" is read as no spectrum loaded. Each early return here
            ' still lets calculation write a result line, which then carries the error texts set
            ' above.
            MessageBox.Show("no spectrum opened!!!")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            Return
        ElseIf xt(0) = "0" Then
            MessageBox.Show("no template opened!!!")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            Return

        ElseIf minX < xs(0) Or minX > xs(xs.GetUpperBound(0) - 1) Then

            ' minX and maxX must each lie between the first and the second-to-last x value of the
            ' spectrum, then of the template, before their order is checked.
            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl1.SelectedIndex = 2
            TabControl2.SelectedIndex = 0
            Return
        ElseIf maxX < xs(0) Or maxX > xs(xs.GetUpperBound(0) - 1) Then

            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            TabControl1.SelectedIndex = 2
            Return

        ElseIf minX < xt(0) Or minX > xt(xt.GetUpperBound(0) - 1) Then

            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            TabControl1.SelectedIndex = 2
            Return
        ElseIf maxX < xt(0) Or maxX > xt(xt.GetUpperBound(0) - 1) Then

            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            TabControl1.SelectedIndex = 2
            Return
        ElseIf minX > maxX Then

            MessageBox.Show("lower value is greater than the upper value")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            TabControl1.SelectedIndex = 2
            Return

        End If

        Try

            'Matrix erzeugen
            yscc = ysrange
            ' yscc and ytcc now refer to the same arrays as ysrange and ytrange, so
            ' CrossCorrelation's writes into yscc and ytcc land in those arrays.
            ytcc = ytrange
            Dim bereichx As Integer = xscc.GetUpperBound(0)
            Dim bereichy As Integer = xtcc.GetUpperBound(0)
            Dim xnew() As Double
            ReDim xnew(bereichx)
            Dim ynew() As Double
            ReDim ynew(bereichy)

            'Logaritmisierung der xwerte für Kreuzkorrelation
            For j As Integer = 0 To bereichx
                ' Taking ln of the x values turns a Doppler shift, which scales every wavelength
                ' by the same factor, into a constant offset, so one shift fits the whole range; a
                ' zero or negative x gives -Infinity or NaN rather than an error.
                xnew(j) = Math.Log(xscc(j))
            Next

            For j As Integer = 0 To bereichy
                ynew(j) = Math.Log(xtcc(j))
            Next

            ' CrossCorrelation reads row 0 of these matrices as x and row 1 as y.
            Dim maxMatrixX(,) As Double = Mat.MatrixErweitern(xnew, yscc)
            Dim maxMatrixTX(,) As Double = Mat.MatrixErweitern(ynew, ytcc)


            '##### Für interessierende Auflösung#######
            Dim AnzahlPunkte As Integer = CInt(txtPoints.Text)
            ' points is shared and read by CrossCorrelation, so it must be set before that call;
            ' with 1000 spectrum points (bereichx 999) and AnzahlPunkte 10 it is 9991.
            points = AnzahlPunkte * bereichx + 1
            '###########################################


            Dim delta As Double = (xnew(xnew.GetUpperBound(0)) - xnew(0)) / points

            ' Spline Bereich
            Dim stützstellenbereich As Integer = points - 1

            ' With points 9991, the grid holds nodes xnew(0)+j*delta for j up to 9990, so it ends
            ' one delta before xnew's last value.
            Dim xstützstelle(stützstellenbereich) As Double

            For j As Integer = 0 To stützstellenbereich
                xstützstelle(j) = xnew(0) + j * delta

            Next

            ' The text converts implicitly; a non-numeric entry throws and is reported by the
            ' Catch at the end.
            Dim VelocityRange As Integer = txtVelocityRange.Text
            Dim kreuzcorr() As Double = {}
            Dim RV() As Double = {}
            ' Flag must start True, since CrossCorrelation only ever clears it.
            Dim Flag As Boolean = True

            CrossCorrelation(maxMatrixX, maxMatrixTX, VelocityRange, AnzahlPunkte, resolution,
                     xstützstelle, ausgabeCC, RV, kreuzcorr, Flag)

            Dim bereichry As Integer = RV.GetUpperBound(0)

            ' Both series get the same points, from the first shift up to the second-to-last.
            ChartCC.Series("Series1").Points.Clear()
            ChartCC.Series("Series2").Points.Clear()

            For j As Integer = 0 To bereichry - 1
                ChartCC.Series("Series1").Points.AddXY(RV(j), kreuzcorr(j))
                ChartCC.Series("Series2").Points.AddXY(RV(j), kreuzcorr(j))
            Next

            If Flag = False Then
                TabControl2.SelectedIndex = 2
                MessageBox.Show("increase value in 'Velocity range of the correlation' ")
                Me.Cursor = Cursors.Default
                TabControl2.SelectedIndex = 0
                ' cmdStartCC_Click resets this colour to Transparent on the next run.
                cmdStop.BackColor = Color.OrangeRed
                ' calculation hands this method to the UI thread through Invoke, so this aborts
                ' the Aufgabe thread waiting there: no result line is written for this file and
                ' the remaining files are skipped.
                Aufgabe.Abort()

            End If

            Dim ausgabeRV As Double

            ' Final velocity: correlation peak plus spectrum correction, minus template
            ' correction, plus the template's own velocity; for example, 12.3 + 4.5 - 1.2 + 0
            ' gives 15.6.
            ausgabeRV = ausgabeCC + Ber_corr_spec - Ber_corr_template + Ber_rv_template

            ' The shared resolution read here is the one Auflösung set during CrossCorrelation.
            If resolution = 1 Then
                ausgabeRV = Math.Round(ausgabeRV, 0)
            ElseIf resolution = 0.1 Then
                ausgabeRV = Math.Round(ausgabeRV, 1)
            ElseIf resolution = 0.01 Then
                ausgabeRV = Math.Round(ausgabeRV, 2)
            ElseIf resolution = 0.001 Then
                ausgabeRV = Math.Round(ausgabeRV, 3)
            End If


            txtAusgabeCC.Text = ausgabeCC
            txtAusgabeRV.Text = ausgabeRV
            ToolStripStatusLabel8.Text = resolution

        Catch ex As Exception
            ' Failures in conversion, interpolation or correlation land here; txtAusgabeCC and
            ' txtAusgabeRV then keep the error text set before the checks.
            MessageBox.Show(ex.Message)
            TabControl2.SelectedIndex = 0

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub calculation() 'läuft als Thread ab
        ' Thread body for the batch. For each file in SpekDateien, one hand-off to the UI thread
        ' parses the name, loads the file and runs Berechnung, and a second builds and appends the
        ' result line; Sort runs once at the end. Dateiname and the form controls pass between
        ' these hand-offs, and Invoke waits for each to finish, so every step sees the previous
        ' one's outputs.
        Dim Found1 As Integer
        Dim Found2 As Integer

        Dim Datumpos As Integer
        Dim Ergebniszeile As String

        Dim DatumStr As String
        Dim ZeitStr As String

        ' This is an upper bound, not a count: the loop runs from 0 to AnzahlDateien inclusive,
        ' and Anzahl and Ergebnis are sized to match.
        Dim AnzahlDateien As Integer = SpekDateien.GetUpperBound(0)
        Anzahl = AnzahlDateien
        ReDim Preserve Ergebnis(AnzahlDateien)

        Dim ObjectFull As String
        Dim ObjectSimple As String

        Ergebniszeile = ""

        Dim words As String() = New String(-1) {}

        For i As Integer = 0 To AnzahlDateien

            ' Mono's controls are not thread-safe, and Windows hands such calls to the control's own
            ' thread; so each file's work is handed there. Stop, or a peak at the window edge,
            ' aborts this thread in between, and no result line follows.
            Invoke(New MethodInvoker(Sub()
            Try

                ' Splitting on both separators leaves the bare file name as the last part for
                ' paths of either style.
                words = SpekDateien(i).Split("\"c, "/"c)
                Dateiname = words(words.Count - 1)

                'Datum aus dem Dateinamen auslesen

                Found1 = Dateiname.IndexOf("1")
                ' The date is taken to start at whichever of the first "1" or first "2" comes
                ' earlier; a name with neither leaves Datumpos at -1.
                Found2 = Dateiname.IndexOf("2")

                If Found1 = -1 Then
                    Datumpos = Found2
                ElseIf Found2 = -1 Then
                    Datumpos = Found1
                ElseIf Found1 < Found2 Then
                    Datumpos = Found1
                ElseIf Found1 > Found2 Then
                    Datumpos = Found2
                Else
                    Datumpos = -1
                End If

                If Datumpos > -1 Then

                    ' Expects four year digits, then month, day, hour, minute and second as two
                    ' digits each, with one separator character between fields; a shorter name
                    ' throws, and the empty Catch leaves the date, time and object boxes
                    ' unchanged.
                    DatumStr = Dateiname.Substring(Datumpos, 4) & "." & Dateiname.Substring(Datumpos + 5, 2) & "." & Dateiname.Substring(Datumpos + 8, 2)
                    ZeitStr = Dateiname.Substring(Datumpos + 11, 2) & ":" & Dateiname.Substring(Datumpos + 14, 2) & ":" & Dateiname.Substring(Datumpos + 17, 2)

                    ' The date text converts to the picker's value implicitly, so how it is read
                    ' follows the current culture.
                    EingabeSpekDatum.Value = DatumStr
                    EingabeSpekZeit.Text = ZeitStr

                End If

                ' There are two candidate object names: the first six characters with a space
                ' after the third, and everything before the date. With Datumpos -1, the second
                ' Substring throws and neither is applied.
                ObjectFull = Dateiname.Substring(0, 3) & " " & Dateiname.Substring(3, 3)
                ObjectSimple = Dateiname.Substring(0, Datumpos)

                ' Each ArrayName entry is tested, spaced form first; a later matching entry
                ' overwrites the box set by an earlier one.
                For j As Integer = 0 To ArrayName.Count - 1

                    If ObjectFull = ArrayName(j) Then

                        cbxSpekObject.Text = ObjectFull

                    ElseIf ObjectSimple = ArrayName(j) Then

                        cbxSpekObject.Text = ObjectSimple

                    End If

                Next

            Catch
            End Try


            ' Loading is outside the Try above; an error in loading or evaluating the file is
            ' shown and ends the thread, as Stop does.
            Try
                ' This fills xs and ys, the arrays Berechnung checks first.
                Datei.Text2Öffnen(SpekDateien(i), xs, ys, Dezimalzeichen)
                Berechnung()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Me.Cursor = Cursors.Default
                Aufgabe.Abort()
            End Try
                                     End Sub))

            Invoke(New MethodInvoker(Sub()
            ' Builds the line from the output boxes Berechnung just filled, so it describes this
            ' file.
            Results(Ergebniszeile)
            txtResults.AppendText(Ergebniszeile)

            ToolStripStatusLabel2.Text = Dateiname
                                     End Sub))
        Next

        ' Sort runs once after the last file, over every line in txtResults.
        Invoke(New MethodInvoker(AddressOf Sort))

    End Sub

    ''' <summary>
    ''' Starts the batch on a new Aufgabe thread, so the form can respond between the thread's
    ''' hand-offs, and resets the Stop button colour that a rejected peak turns orange-red.
    ''' </summary>
    Private Sub cmdStartCC_Click(sender As Object, e As EventArgs) Handles cmdStartCC.Click
        TabControl2.SelectedIndex = 2
        ChartCC.Show()

        TabControl1.SelectedIndex = 0
        TabControl2.SelectedIndex = 1

        Aufgabe = New Thread(New ThreadStart(AddressOf calculation))
        Aufgabe.Start()

        cmdStop.BackColor = Color.Transparent

    End Sub

    ''' <summary>
    ''' Builds one semicolon-separated line from whichever boxes are ticked, in a fixed order:
    ''' object, HJD, date, time, velocity, fixed band, spectral range, file name. The result returns
    ''' through Text. The file name gets no trailing separator, the line ends with a newline, and
    ''' the fixed band appears only when both CheckBox1 and ChkAdvanced are ticked.
    ''' </summary>
    Sub Results(ByRef Text As String)

        Dim [Object] As String = ""
        Dim Datum As String = ""
        Dim RangeFixed As String = ""
        Dim Time As String = ""
        Dim DateJD As String = ""
        Dim HelRV As String = ""
        Dim SpectralRange As String = ""
        Dim Filename As String = ""

        If ChkObject.Checked = True Then
            [Object] = cbxSpekObject.Text & "; "
        End If

        If ChkDate.Checked = True Then
            Datum = EingabeSpekDatum.Text & "; "
        End If

        If ChkTime.Checked = True Then
            Time = EingabeSpekZeit.Text & "; "
        End If

        If ChkHJD.Checked = True Then
            DateJD = txtAusgabeHJD.Text & "; "
        End If

        If ChkHRV.Checked = True Then
            HelRV = txtAusgabeRV.Text & "; "
        End If

        If CheckBox1.Checked = True And ChkAdvanced.Checked = True Then
            RangeFixed = txtLowLevel.Text & "-" & txtHighLevel.Text & "; "
        End If

        If ChkRange.Checked = True Then
            SpectralRange = txtFromSpectralRegion.Text & "-" & txtToSpectralRegion.Text & "; "
        End If

        If ChkFileName.Checked = True Then
            Filename = Dateiname
        End If

        Text = [Object] & DateJD & Datum & Time & HelRV & RangeFixed & SpectralRange & Filename & vbNewLine

    End Sub

    ''' <summary>
    ''' Sorts all lines of txtResults as strings and writes them back, so the first field decides
    ''' the order; with the object column on, lines group by object. The last entry of Lines is
    ''' dropped because every appended line ends with a newline, leaving an empty last line: three
    ''' results give four entries and bereich 2. Any error ends the sort silently.
    ''' </summary>
    Private Sub Sort()

        Try
            Dim bereich As Integer
            Dim temp(Anzahl) As String
            bereich = txtResults.Lines.GetUpperBound(0) - 1
            Dim lines(bereich) As String

            For n As Integer = 0 To bereich
                lines(n) = txtResults.Lines(n)
            Next

            txtResults.Clear()

            ' temp is replaced by a copy of lines, so its size follows the text box, not Anzahl.
            temp = lines.Clone

            ' Array.Sort compares these strings with the current culture's rules, not by raw
            ' character codes.
            Array.Sort(temp)

            For j As Integer = 0 To bereich
                txtResults.AppendText(temp(j) & vbNewLine)
            Next
        Catch
        End Try

    End Sub

#End Region
End Class
