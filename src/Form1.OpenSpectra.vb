Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub OpenSpektrum_Click(sender As Object, e As EventArgs) Handles cmdOpenSpectrum.Click


        Dim i, n, maxData, dataInterval As Integer
        ' Starts empty so that, if loading fails before the split, indexing it in the second block
        ' throws and its Catch skips date and object detection.
        Dim Pfadteile() As String = {}
        Dim FileNameFirst As String
        Dim Pos1, Pos2, i1 As Integer
        Dim Datumpos As Integer
        Dim Object_Name_full, Object_Name_cut As String


        Try
            GC.Collect()

            'Sternendatei laden, um Objektname und Datum zu entnehmen
            Datei.DateienÖffnen(SpekDateien)

            Datei.Text2Öffnen(SpekDateien(0), xs, ys, Dezimalzeichen)


            n = xs.GetUpperBound(0)
            TabControl1.SelectedIndex = 0 ' Automatische Anzeige der Observation, wenn Übersetzung geladen wurde
            TabControl2.SelectedIndex = 0 ' Setze Beobachtung als Referenz

            maxData = n
            dataInterval = 1
            ' Very large spectra are thinned to about 100,000 points by plotting every
            ' dataInterval-th sample. The interval is rounded up so the points span the whole
            ' spectrum, and truncating keeps maxData * dataInterval at or below n. For example,
            ' n = 150,000 gives an interval of 2 and samples 0, 2, … 150,000.
            If n > 100000 Then
                dataInterval = Ceiling(n / 100000)
                maxData = Truncate(n / dataInterval)
            End If

            ' Both series are cleared before plotting. Only Series1 is refilled here.
            ChartSpektrum.Series("ChartSpektrumSeries1").Points.Clear()
            ChartSpektrum.Series("ChartSpektrumSeries2").Points.Clear()

            ' The loop is inclusive, so up to maxData + 1 points are added. When n is at most
            ' 100,000, every sample is plotted.
            For i = 0 To maxData
                ChartSpektrum.Series("ChartSpektrumSeries1").Points.AddXY(xs(i * dataInterval), ys(i * dataInterval))
            Next i
            Pfadteile = SpekDateien(0).Split("\"c, "/"c)
            ' The part after the last backslash is shown in the status bar and reused below for
            ' date and object parsing.
            ToolStripStatusLabel2.Text = Pfadteile(Pfadteile.Count - 1)


        Catch ex As Exception
            ' Any load or plot error lands here, and the chart may keep only the points added so
            ' far.
            TabControl2.SelectedIndex = 0 ' Gehe zur Observationsdesignseite
        End Try


        Try

            'Beobachtungsdatum feststellen: Datum wird im sich im Dateinamen befinden
            FileNameFirst = Pfadteile(Pfadteile.Count - 1)
            ' The date is taken to start at the first '1' or '2' in the file name, which is where
            ' the year begins. If neither character occurs, Datumpos ends as -1.
            Pos1 = FileNameFirst.IndexOf("1")
            Pos2 = FileNameFirst.IndexOf("2")
            If Pos1 = -1 Then
                Datumpos = Pos2
            Else
                If Pos2 = -1 Then
                    Datumpos = Pos1
                Else
                    If Pos1 < Pos2 Then
                        Datumpos = Pos1
                    Else

                        If Pos1 > Pos2 Then
                            Datumpos = Pos2
                        Else

                            Datumpos = -1
                        End If
                    End If
                End If
            End If

            ' The layout expected from Datumpos is YYYY?MM?DD?hh?mm?ss. Any single character may
            ' sit at offsets 4, 7, 10, 13 and 16. The length test makes sure the seconds at offset
            ' 17–18 fit. A date at position 0 is not parsed.
            If FileNameFirst.Length > Datumpos + 19 And Datumpos > 0 Then
                If IsNumeric(FileNameFirst.Substring(Datumpos, 4)) And IsNumeric(FileNameFirst.Substring(Datumpos + 5, 2)) And IsNumeric(FileNameFirst.Substring(Datumpos + 8, 2)) And IsNumeric(FileNameFirst.Substring(Datumpos + 11, 2)) And IsNumeric(FileNameFirst.Substring(Datumpos + 14, 2)) And IsNumeric(FileNameFirst.Substring(Datumpos + 17, 2)) Then
                    Jahr = CInt(FileNameFirst.Substring(Datumpos, 4))
                    Monat = CInt(FileNameFirst.Substring(Datumpos + 5, 2))
                    Tage = CInt(FileNameFirst.Substring(Datumpos + 8, 2))
                    Stunde = CInt(FileNameFirst.Substring(Datumpos + 11, 2))
                    Minute = CInt(FileNameFirst.Substring(Datumpos + 14, 2))
                    Sekunde = CInt(FileNameFirst.Substring(Datumpos + 17, 2))
                    ' Date and time are built as text and parsed with CDate, so the parse follows
                    ' the current culture's date rules. An invalid month or day throws and is
                    ' caught below.
                    EingabeSpekDatum.Value = CDate(Jahr & "/" & Monat & "/" & Tage)
                    EingabeSpekZeit.Value = CDate(Jahr & "/" & Monat & "/" & Tage & "," & Stunde & ":" & Minute & ":" & Sekunde)
                End If
            End If

            ' The first six characters become "ABC 123" style, for example "ABC123…" gives "ABC
            ' 123". A name shorter than six characters, or Datumpos = -1 in the next line,
            ' throws. The empty Catch then leaves cbxSpekObject unchanged.
            Object_Name_full = FileNameFirst.Substring(0, 3) + " " + FileNameFirst.Substring(3, 3)
            Object_Name_cut = FileNameFirst.Substring(0, Datumpos)

            ' The loop never exits early, so the last matching entry in ArrayName decides the
            ' object. For each entry, the spaced six-character form is tried before the prefix up
            ' to the date.
            For i1 = 0 To ArrayName.Count - 1
                If Object_Name_full = ArrayName(i1) Then
                    cbxSpekObject.Text = Object_Name_full
                Else
                    If Object_Name_cut = ArrayName(i1) Then cbxSpekObject.Text = Object_Name_cut
                End If
            Next i1

        Catch
        End Try

    End Sub


    Private Sub cmdOpenTemplate_Click(sender As Object, e As EventArgs) Handles cmdOpenTemplate.Click

        GC.Collect()
        Datei.DateiÖffnen(FileT)
        TemplateÖffnen()

    End Sub

End Class
