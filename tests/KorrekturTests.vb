''' <summary>
''' The observer's correction and the angles it is computed from.
''' </summary>
<Collection("Form1")>
Public Class KorrekturTests

    ''' <summary>
    ''' Half a year apart, the orbital motion toward the star changes sign: about +29.3 km/s on 21
    ''' June and -30.3 km/s on 21 December, each within ±1.
    ''' </summary>
    <Theory>
    <InlineData(6, 29.3)>
    <InlineData(12, -30.3)>
    Public Sub Korrektur_des_Spektrums_zeigt_die_Bahnbewegung_zum_Stern_hin(Monat As Integer, Bahn As Double)
        Using S As New Sitzung()
            S.F.EingabeSpekDatum.Value = New Date(2023, Monat, 21)
            S.F.EingabeSpekZeit.Value = New Date(2023, Monat, 21, 0, 0, 0)
            S.F.Berechnung()
            Assert.InRange(CDbl(S.F.txtCorrSpec.Text), Bahn - 1, Bahn + 1)
            ' The correction is filled in although Berechnung then reports that no spectrum is
            ' open.
            Assert.Equal("no spectrum opened!!!", S.Meldungen.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Negativer_Grad_macht_den_ganzen_Winkel_negativ()
        Dim Mat As New MathClass
        ' A minus on the degrees negates the whole angle, even for "-0": -0° 30′ gives -0.5°.
        Assert.Equal(-5.5 * Math.PI / 180, Mat.GradRad("-5", "30", "0"), 12)
        Assert.Equal(-0.5 * Math.PI / 180, Mat.GradRad("-0", "30", "0"), 12)
        Assert.Equal(Math.PI / 2, Mat.StundeRad("6", "0", "0"), 12)
    End Sub

End Class
