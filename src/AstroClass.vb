''' <summary>
''' Collects astronomical calculations for timing and velocity corrections of an observed source:
''' Julian date from calendar date and time, local sidereal time, two velocity terms toward the
''' source, a lunar term, the light-time shift to heliocentric Julian date, and precession between
''' epochs. Angles passed in are radians; the solar series work in degrees and convert through
''' Mat.Rad. The fields X, Y, Z carry results from Koordinaten to Orbit, so nothing may run between
''' a Koordinaten call and the copy of its results.
''' </summary>
Public Class AstroClass
    'Astronomische Klasse
    Dim Mat As New MathClass
    Const T0 = 2415020 'Startdatum 1900 Januar 0,5 (31. Dezember 1899 12 Uhr UTC)
    Const JUL = 36525 ' Tage in einem julianischen Jahrhundert
    ''' <summary>
    ''' Koordinaten writes all three; LMST also leaves its sidereal angle in Z.
    ''' </summary>
    Dim X, Y, Z As Double 'Geozentrische Koordinaten

#Region "Julianisches Datum JD"
    ''' <summary>
    ''' Takes only the day from Datum and only the clock time from Zeit. Example for 2000-01-01
    ''' 12:00:00: January becomes month 13 of 1999, A = 730134 + 428 + 1 + 0.5 + 1720994.5 =
    ''' 2451558, B = 19, D = 2 - 19 + 4 = -13, so JD = 2451545.
    ''' </summary>
    Public Function DateJD(Datum As System.DateTime, Zeit As System.DateTime)

        Dim A, B, C, D As Double
        Dim Tag, Monat, Jahr, Stunde, Minute, Sekunde As UInteger
        Dim Dezimaljahr, Dezimaltage, JD, M As Double

        Tag = Datum.Day
        Monat = Datum.Month
        Jahr = Datum.Year
        Stunde = Zeit.Hour
        Minute = Zeit.Minute
        Sekunde = Zeit.Second

        ' Packs the date as year.MMDD, so 1582.1015 below is 15 October 1582; earlier dates get no
        ' century correction D.
        Dezimaljahr = Jahr + Monat / 100 + Tag / 10000
        Dezimaltage = Stunde + Minute / 60 + Sekunde / 3600

        ' Hides the field Y, so the shared coordinates are not touched here.
        Dim Y As Double

        If Dezimaljahr < 1582.1015 Then
            C = 1
        Else
            C = 2
        End If

        ' January and February count as months 13 and 14 of the year before, putting the leap day
        ' at the end of the counted year.
        If Monat > 2 Then
            Y = Jahr
            M = Monat
        Else
            Y = Jahr - 1
            M = Monat + 12
        End If

        A = Int(365.25 * Y) + Int(30.6001 * (M + 1)) + Tag + Dezimaltage / 24 + 1720994.5

        B = Int(Y / 100)

        If C >= 2 Then
            D = 2 - B + Int(B / 4)
        Else
            D = 0
        End If

        JD = A + D

        Return JD

    End Function
#End Region
#Region "Lokale Mittlere Sternzeit LMST"
    ''' <summary>
    ''' Longitude is radians and is subtracted, so Rot passes it negated. JD0 is the midnight within
    ''' half a day of JD, so E lies in -π..π. The hours returned are not reduced to 0..24.
    ''' </summary>
    Public Function LMST(ByVal JD As Double, ByVal Longitude As Double) As Double
        'Lokale Mittlere Sternzeit für 0 °
        Dim JD0 As Single
        Dim S, T, E, GMST As Double
        JD0 = Int(JD) + 0.5
        E = 2 * Math.PI * (JD - JD0)
        T = (JD0 - T0) / JUL
        S = 1.739935934667999 + 628.3319509909095 * T + 0.0000067558786462613842 * T * T
        GMST = S
        S = S Mod (2 * Math.PI)
        Z = 1.00273790934 * E + S - Longitude 'Lokale Sternzeit berechnen
        Return Z * 24 / (2 * Math.PI) 'In Std.
    End Function
#End Region

#Region "Bahngeschwindigkeit"
    ''' <summary>
    ''' Puts the Sun's geocentric equatorial rectangular coordinates in AU at JD + F into X, Y, Z
    ''' instead of returning them.
    ''' </summary>
    Private Sub Koordinaten(ByVal JD, ByVal F) 'F = -0.5 bzw. +0.5 für v Bestimmung

        'Berechnung des Jahresbruches
        Dim MittlereAnomalie, e, Eps, Le, L, R As Double
        Dim T As Double
        T = ((JD + F) - T0) / JUL
        L = (279.69668 + 36000.76892 * T + 0.0003025 * (T ^ 2)) Mod 360 'geometrische mittlere Länge der Sonne
        If L < 0 Then
            L += 360
        Else
            L = L
        End If

        MittlereAnomalie = (358.47583 + 35999.04975 * T - 0.00015 * (T ^ 2) - 0.0000033 * (T ^ 3)) Mod 360 'mittlere Anomalie der Sonne
        If MittlereAnomalie < 0 Then
            MittlereAnomalie += 360
        Else
            MittlereAnomalie = MittlereAnomalie
        End If

        e = 0.01675104 - 0.0000418 * T - 0.000000126 * (T ^ 3) 'Exzentrizitätsfaktor
        Dim P As Double
        P = (1.91946 - 0.004789 * T - 0.000014 * (T ^ 2)) * Math.Sin(Mat.Rad(MittlereAnomalie)) + (0.020094 - 0.0001 * T) * Math.Sin(Mat.Rad(2 * MittlereAnomalie)) + 0.000293 * Math.Sin(Mat.Rad(3 * MittlereAnomalie)) 'Mittelpunktsgleichung in Grad
        ' Adding 360 does not change the angle, because the sums below are taken Mod 360 and used
        ' only in sine and cosine.
        If P < 0 Then
            P += 360
        Else
            P = P
        End If
        Le = (L + P) Mod 360 'Wahre Länge

        Dim An As Double
        An = (MittlereAnomalie + P) Mod 360 'wahre Anomalie

        R = (1.0000002 * (1 - (e ^ 2))) / (1 + e * Math.Cos(Mat.Rad(An))) 'Entfernung zur Erd in AE
        Eps = 23.452294 - 0.0130125 * T - 0.00000164 * (T ^ 2) + 0.000000503 * (T ^ 3) 'Schiefe der Ekliptik

        'X-Y-Z Koordinaten berechnen
        X = R * Math.Cos(Mat.Rad(Le))
        Y = R * Math.Sin(Mat.Rad(Le)) * Math.Cos(Mat.Rad(Eps))
        Z = R * Math.Sin(Mat.Rad(Le)) * Math.Sin(Mat.Rad(Eps))
    End Sub
    ''' <summary>
    ''' Evaluates half a day after and before JD, so the differences are the change over one day
    ''' centred on JD; their projection on the source direction is scaled by -1731.5. X1..Z1 must be
    ''' copied before the second call overwrites the fields.
    ''' </summary>
    Public Function Orbit(ByVal JD, ByVal Rektaszension, ByVal Deklination) As Double
        Koordinaten(JD, 0.5)
        Dim X1, Y1, Z1, X2, Y2, Z2, VX, VY, VZ As Double
        X1 = X
        Y1 = Y
        Z1 = Z
        Koordinaten(JD, -0.5)
        X2 = X
        Y2 = Y
        Z2 = Z
        VX = (X1 - X2)
        VY = (Y1 - Y2)
        VZ = (Z1 - Z2)
        Orbit = -1731.5 * (VX * Math.Cos(Rektaszension) * Math.Cos(Deklination) + VY * Math.Sin(Rektaszension) * Math.Cos(Deklination) + VZ * Math.Sin(Deklination))
    End Function
#End Region
#Region "Umlaufsgeschwindigkeit (Zeit)"
    ''' <summary>
    ''' Projects the observer's rotation speed, set by latitude through the radius and
    ''' cos(Latitude), on the source via the hour angle. Hour angle 0 gives 0; hour angle 6 h at
    ''' declination 0 gives -Wsiderisch.
    ''' </summary>
    Public Function Rot(ByVal JD, ByVal Latitude, ByVal Longitude, ByVal Deklination, ByVal Rektaszension) As Double
        'Umlaufgeschwindigkeit in Zeiteinheiten (Std = 15° )
        'JD: Julianisches Datum,
        'Latidude, Longitude: Breiten-, Längengrad (Osten positiv, Westen negativ)
        'Deklination,Rektaszension: Koordinaten der Quelle (in rad)
        Dim Radius, V, Wsiderisch, LMST, Hour As Double
        Radius = 6378.137 * (0.9983271 + 0.0016764 * Math.Cos(2 * Latitude) - 0.0000035 * Math.Cos(4 * Latitude)) 'Rotationsradius in Abhängigkeit von der geogrpahischen Breite
        V = 2 * Math.PI * Radius * Math.Cos(Latitude) 'Umlaufgeschwindigkeit
        Wsiderisch = V / 86164.09 'in km/s
        LMST = Me.LMST(JD, -Longitude) 'lokale Sternzeit in Std.
        ' +24 then Mod 24 keeps the hour angle in 0..24 when the difference exceeds -24 h; ×15
        ' turns hours into degrees.
        Hour = ((LMST - 3.8197186342054879 * Rektaszension + 24) Mod 24) * 360 / 24 'Hourangle in Grad (für Kreisfunktionen)
        Rot = -Wsiderisch * Math.Cos(Deklination) * Math.Sin(Mat.Rad(Hour))
        Return Rot
    End Function
#End Region

#Region "Lunare Korrektur"
    ''' <summary>
    ''' Rotates unit vectors of source and pole about z by ao, about y by bo, then about x until the
    ''' pole reaches the z axis, and returns Atan2 (-π..π) and Asin. That last turn keeps unit
    ''' length only if the pole's x is zero by then; both calls in Lunar pass bo = 0 and ap = ao -
    ''' π/2.
    ''' </summary>
    Private Sub Mondkoord(ByVal ao As Double, ByVal bo As Double, ByVal ap As Double, ByVal bp As Double, ByVal a1 As Double, ByVal b1 As Double, ByRef a2 As Double, ByRef b2 As Double)
        'Koordinatentransformation: Pol des Zielsystems (ao, bo, ap, bp), Quellkoordinaten (a1, b1), alles in rad
        Dim SAP, SBP, SBI, CAP, CBP, CBI, SA0, SB0, A3, A4, CA0, CB0, C2 As Double
        CBI = Math.Cos(a1) * Math.Cos(b1)
        SBI = Math.Sin(a1) * Math.Cos(b1)
        SAP = Math.Sin(b1)
        CAP = Math.Cos(ap) * Math.Cos(bp)
        CBP = Math.Sin(ap) * Math.Cos(bp)
        SBP = Math.Sin(bp)
        SB0 = Math.Sin(ao)
        CB0 = Math.Cos(ao)
        SA0 = Math.Sin(bo)
        CA0 = Math.Cos(bo)
        A4 = (-(CAP * SB0)) + (CBP * CB0)
        CAP = (CAP * CB0) + (CBP * SB0)
        CBP = A4
        A4 = (-(CBI * SB0)) + (SBI * CB0)
        CBI = (CBI * CB0) + (SBI * SB0)
        SBI = A4
        A4 = (-(CAP * SA0)) + (SBP * CA0)
        CAP = (CAP * CA0) + (SBP * SA0)
        SBP = A4
        A4 = (-(CBI * SA0)) + (SAP * CA0)
        CBI = (CBI * CA0) + (SAP * SA0)
        SAP = A4
        C2 = SBP
        A3 = CBP
        A4 = ((SBI * A3) + (SAP * C2))
        SBI = ((SBI * C2) - (SAP * A3))
        SAP = A4
        a2 = Math.Atan2(SBI, CBI)
        b2 = Math.Asin(SAP)
    End Sub
    ''' <summary>
    ''' In Julian centuries since T0: LLP and LP are counted from CAPSOM, D = LLP - LP becomes AM by
    ''' a series in E (AM = D when E = 0), and LM = AM + LP. The source is turned through OB, then
    ''' CAPSOM and SI, and the resulting PL, PB feed DISR.
    ''' </summary>
    Public Function Lunar(ByVal JD As Double, ByVal ra As Double, ByVal dec As Double) As Double
        Dim T As Double = (JD - T0) / JUL
        Dim OB As Double = 23.452294 - (T * (0.0130125 + (T * (0.00000164 - T * 0.000000503))))
        Dim CAPSOM As Double = 259.183275 - (T * (1934.142008 + T * (0.002078 + T * 0.000002)))
        Dim LLP As Double = (270.434164 + T * (481267.88315 + T * (-0.001133 + T * 0.0000019))) - CAPSOM
        Dim LP As Double = (334.329556 + T * (4069.034029 - T * (0.010325 + T * 0.000012))) - CAPSOM
        Dim E As Double = 0.054900489
        Dim SI As Double = Mat.Rad(5.1453964)
        LP = Mat.Rad(LP)
        LLP = Mat.Rad(LLP)
        OB = Mat.Rad(OB)
        CAPSOM = Mat.Rad(CAPSOM)

        Dim D As Double = LLP - LP
        Dim AM As Double = D + (2.0 * E - 0.25 * E ^ 3) * Math.Sin(D) + 1.25 * E ^ 2 * Math.Sin(2.0 * D) + 13.0 / 12.0 * E ^ 3 * Math.Sin(3.0 * D)
        Dim LM As Double = AM + LP
        Dim CFAC As Double = 1.0231656038286774 / Math.Sqrt(1.0 - E ^ 2)

        Dim ML As Double, PL As Double, MB As Double, PB As Double

        Mondkoord(0.0, 0.0, -Math.PI / 2.0, Math.PI / 2.0 - OB, ra, dec, ML, MB)
        Mondkoord(CAPSOM, 0.0, CAPSOM - Math.PI / 2.0, Math.PI / 2.0 - SI, ML, MB, PL, PB)

        Dim DISR As Double = CFAC * Math.Cos(PB) * (Math.Sin(LM - PL) - E * Math.Sin(LP - PL))

        Return DISR / 81.53
    End Function

#End Region
#Region "HJD korrektur"
    ''' <summary>
    ''' Repeats the Koordinaten solar model at JD with no offset, in locals, and subtracts the light
    ''' time a·R times the cosine between Sun and source directions; the shift is ±a·R days along
    ''' the Sun-Earth line and zero perpendicular to it.
    ''' </summary>
    Function HJD(ByVal JD, ByVal Rektaszension, ByVal Deklination) As Double

        Dim MittlereAnomalie, e, Eps, Le, L, R As Double
        Dim T As Double
        'Berechnung des Jahresbruches

        T = (JD - T0) / JUL
        L = (279.69668 + 36000.76892 * T + 0.0003025 * (T * T)) Mod 360 'geometrische mittlere Länge der Sonne
        If L < 0 Then
            L += 360
        Else
            L = L
        End If

        MittlereAnomalie = (358.47583 + 35999.04975 * T - 0.00015 * (T ^ 2) - 0.0000033 * (T ^ 3)) Mod 360 'mittlere Anomalie der Sonne
        If MittlereAnomalie < 0 Then
            MittlereAnomalie += 360
        Else
            MittlereAnomalie = MittlereAnomalie
        End If

        e = 0.01675104 - 0.0000418 * T - 0.000000126 * (T ^ 3) 'Exzentrizitätsfaktor
        Dim P As Double
        P = (1.91946 - 0.004789 * T - 0.000014 * (T ^ 2)) * Math.Sin(Mat.Rad(MittlereAnomalie)) + (0.020094 - 0.0001 * T) * Math.Sin(Mat.Rad(2 * MittlereAnomalie)) + 0.000293 * Math.Sin(Mat.Rad(3 * MittlereAnomalie)) 'Mittelpunktsgleichung in grad
        If P < 0 Then
            P += 360
        Else
            P = P
        End If
        Le = (L + P) Mod 360 'Wahre Länge

        Dim An As Double
        An = (MittlereAnomalie + P) Mod 360 'wahre Anomalie

        R = (1.0000002 * (1 - (e ^ 2))) / (1 + e * Math.Cos(Mat.Rad(An))) 'Entfernung zur Erd in AE
        Eps = 23.452294 - 0.0130125 * T - 0.00000164 * (T ^ 2) + 0.000000503 * (T ^ 3) 'Schiefe der Ekliptik

        Dim a As Double 'Lichtlaufzeit für 1 AE in Tagen
        a = 0.005775518304412128
        Return JD - (a * R * Math.Cos(Mat.Rad(Le)) * Math.Cos(Rektaszension) * Math.Cos(Deklination) + a * R * (Math.Sin(Mat.Rad(Le)) * (Math.Sin(Mat.Rad(Eps)) * Math.Sin(Deklination) + Math.Cos(Mat.Rad(Eps)) * Math.Cos(Deklination) * Math.Sin(Rektaszension))))

    End Function
#End Region

#Region "Epochumwandlung"
    ''' <summary>
    ''' JD 2451545 gives (36525 - 0.313) / 365.24219572 + 1900 ≈ 2000.0013.
    ''' </summary>
    Function Epoch(ByVal JD) As Double
        Return (((JD - T0) - 0.313) / 365.24219572) + 1900
    End Function
    ''' <summary>
    ''' T1 and T2 are decimal years as Epoch returns; M must already be dimensioned (2, 2) since
    ''' only elements are assigned. The angles are arc-second polynomials in thousands of years,
    ''' turned into radians by [AS]; T1 = T2 makes all zero and M the identity.
    ''' </summary>
    Sub Premat(ByVal T1 As Double, ByVal T2 As Double, ByRef M(,) As Double)
        'Transformation für Epochen in Rad
        Dim AM As Double = 0.017453292519943295
        Dim [AS] As Double = AM / 3600
        ' These T0 and Z hide the class constant and field.
        Dim T0, T, Zeta0, Z, Theta, A1, A2, A3, C1, C2, C3 As Double
        T0 = 0.001 * (T1 - T2)
        T = 0.001 * (T1 - 2000)
        Zeta0 = [AS] * T0 * (23062.181 + T * (139.656 + 0.0139 * T) + T0 * (30.188 - 0.344 * T + 17.998 * T0))
        Z = [AS] * T0 * T0 * (79.28 + 0.41 * T + 0.205 * T0) + Zeta0
        Theta = [AS] * T0 * (20043.109 - T * (85.33 + 0.217 * T) + T0 * (-42.665 - 0.217 * T - 41.833 * T0))
        A1 = Math.Sin(Zeta0)
        A2 = Math.Sin(Z)
        A3 = Math.Sin(Theta)
        C1 = Math.Cos(Zeta0)
        C2 = Math.Cos(Z)
        C3 = Math.Cos(Theta)
        M(0, 0) = C1 * C2 * C3 - A1 * A2
        M(0, 1) = A1 * C2 + C1 * A2 * C3
        M(0, 2) = C1 * A3
        M(1, 0) = -C1 * A2 - A1 * C2 * C3
        M(1, 1) = C1 * C2 - A1 * A2 * C3
        M(1, 2) = -A1 * A3
        M(2, 0) = -C2 * A3
        M(2, 1) = -A2 * A3
        M(2, 2) = C3
    End Sub
    Sub PreCorr(ByVal T1 As Double, ByVal T2 As Double, ByVal Ra1 As Double, ByVal Dec1 As Double, ByRef Ra2 As Double, ByRef Dec2 As Double)
        '(Ra, Dec in rad)
        '1. Quellkoordinaten in kartesische Koordinaten
        '2. Präzessionsmatrix
        '3. Matrixmultiplikation
        '4. Neue Kartesische in Polarkoordinaten

        Dim M(2, 2), XX(2), X(2) As Double
        ' The local X array hides the field X, leaving Orbit's values alone.
        Premat(T1, T2, M)
        X(0) = Math.Cos(Dec1) * Math.Cos(Ra1)
        X(1) = Math.Cos(Dec1) * Math.Sin(Ra1)
        X(2) = Math.Sin(Dec1)
        XX(0) = X(0) * M(0, 0) + X(1) * M(0, 1) + X(2) * M(0, 2)
        XX(1) = X(0) * M(1, 0) + X(1) * M(1, 1) + X(2) * M(1, 2)
        XX(2) = X(0) * M(2, 0) + X(1) * M(2, 1) + X(2) * M(2, 2)
        Dec2 = Math.Asin(XX(2))
        ' Atan covers only -π/2..π/2: adding π for XX(0) < 0, or 2π when only XX(1) < 0, gives
        ' 0..2π, e.g. (1, -1) → 7π/4.
        If XX(0) <> 0 Then
            Ra2 = Math.Atan(XX(1) / XX(0))
            If XX(0) < 0 Then
                Ra2 = Ra2 + Math.PI
            ElseIf XX(1) < 0 Then
                Ra2 = Ra2 + 2 * Math.PI
            End If
        ElseIf XX(1) > 0 Then
            Ra2 = 0.5 * Math.PI
        Else
            Ra2 = 1.5 * Math.PI
        End If
    End Sub
#End Region

End Class
