''' <summary>
''' Objects and observer sites in a copy of the shipped database, through the form's handlers.
''' </summary>
<Collection("Form1")>
Public Class DatenbankTests

    <Fact>
    Public Sub Objekte_hinzufuegen_auswaehlen_aendern_loeschen()
        ' Sitzung resets the settings to their defaults, so no database from an earlier test is
        ' open.
        Using S As New Sitzung()
            S.DatenbankOeffnen()
            ' The only message so far is "database not found", and opening the fresh copy adds
            ' none. From here on, Meldungen.Last() reads the message of the handler just clicked.
            Assert.Equal({"database not found"}, S.Meldungen)

            S.F.cbxSpekObject.Text = "Vega"
            S.F.txtSpekRekStunde.Text = "18" : S.F.txtSpekRekMinute.Text = "36" : S.F.txtSpekRekSekunde.Text = "56.3"
            S.F.txtSpekDekGrad.Text = "38" : S.F.txtSpekDekMinute.Text = "47" : S.F.txtSpekDekSekunde.Text = "1.3"
            ' The seconds fields take decimals such as 56.3, and the later checks expect them back
            ' exactly as typed.
            S.Klick(S.F.cmdSpekAddObject)
            Assert.Equal("Ein Datensatz eingefügt", S.Meldungen.Last())

            S.F.RadioButton2.Checked = True
            S.F.cbxTempObject.Text = "Deneb"
            S.F.txtTempRekStunde.Text = "20" : S.F.txtTempRekMinute.Text = "41" : S.F.txtTempRekSekunde.Text = "25.9"
            S.F.txtTempDekGrad.Text = "45" : S.F.txtTempDekMinute.Text = "16" : S.F.txtTempDekSekunde.Text = "49"
            S.Klick(S.F.cmdTempAddObject)
            ' Both panels read one object table, sorted by name. Deneb, added from the template
            ' panel, appears in the spectrum list at index 0, before Vega at index 1, although
            ' Vega was added first.
            Assert.Equal({"Deneb", "Vega"}, S.F.cbxSpekObject.Items.Cast(Of Object).ToArray())
            Assert.Equal(2, S.F.cbxTempObject.Items.Count)
            ' Adding from the template panel leaves the spectrum panel's own fields as they were.
            Assert.Equal("Vega", S.F.cbxSpekObject.Text)
            Assert.Equal("18", S.F.txtSpekRekStunde.Text)

            ' Choosing an entry loads its stored values into that panel's text boxes.
            S.F.cbxSpekObject.SelectedIndex = 1
            Assert.Equal("56.3", S.F.txtSpekRekSekunde.Text)
            S.F.cbxTempObject.SelectedIndex = 0
            Assert.Equal("25.9", S.F.txtTempRekSekunde.Text)

            S.F.cbxSpekObject.SelectedIndex = 1
            S.F.txtSpekDekSekunde.Text = "10.35"
            S.Klick(S.F.cmdSpekEditObject)
            Assert.Equal("Datensatz geändert", S.Meldungen.Last())
            S.F.cbxTempObject.Text = "Vega"
            S.F.txtTempDekGrad.Text = "-1"
            S.Klick(S.F.cmdTempEditObject)
            ' Index 0 and then 1 is needed because setting SelectedIndex to the value it already
            ' has raises no SelectedIndexChanged, so Vega would not be reloaded.
            S.F.cbxSpekObject.SelectedIndex = 0
            S.F.cbxSpekObject.SelectedIndex = 1
            Assert.Equal("10.35", S.F.txtSpekDekSekunde.Text)
            ' Both edits reached the same record: the spectrum panel's 10.35 and the template
            ' panel's -1 degree.
            Assert.Equal("-1", S.F.txtSpekDekGrad.Text)

            ' Under a comma locale the loaded values go back as they are shown.
            Dim Kultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            ' de-DE writes decimals with a comma, so the stored 56.3 shows as 56,3, and the edit
            ' must accept it back.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Try
                S.F.cbxSpekObject.SelectedIndex = 0
                S.F.cbxSpekObject.SelectedIndex = 1
                Assert.Equal("56,3", S.F.txtSpekRekSekunde.Text)
                S.Klick(S.F.cmdSpekEditObject)
                Assert.Equal("Datensatz geändert", S.Meldungen.Last())
            Finally
                ' Restoring the culture in Finally keeps the comma culture out of later tests on
                ' this thread, even when an assertion fails.
                Threading.Thread.CurrentThread.CurrentCulture = Kultur
            End Try

            S.F.cbxSpekObject.Text = "Vega"
            ' The queued No answers the delete confirmation, so nothing is removed. The next
            ' delete has no queued answer, so Sitzung answers Yes.
            S.Antwort(DialogResult.No)
            S.Klick(S.F.cmdSpekDeleteObject)
            Assert.Equal(2, S.F.cbxSpekObject.Items.Count)
            S.Klick(S.F.cmdSpekDeleteObject)
            Assert.Equal("Datensatz gelöscht", S.Meldungen.Last())
            ' Deleting from the spectrum panel also removes the entry from the template panel's
            ' list.
            Assert.Equal({"Deneb"}, S.F.cbxTempObject.Items.Cast(Of Object).ToArray())
            S.F.cbxTempObject.Text = "Deneb"
            S.Klick(S.F.cmdTempDeleteObject)
            Assert.Equal(0, S.F.cbxSpekObject.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Beobachtungsorte_hinzufuegen_auswaehlen_aendern_loeschen()
        Using S As New Sitzung()
            S.DatenbankOeffnen()
            S.F.cbxSpekObserver.Text = "Sonneberg"
            S.F.txtSpekLongGrad.Text = "11" : S.F.txtSpekLongMinute.Text = "11" : S.F.txtSpekLongSekunde.Text = "24"
            S.F.txtSpekLatGrad.Text = "50" : S.F.txtSpekLatMinute.Text = "22" : S.F.txtSpekLatSekunde.Text = "43.5"
            S.Klick(S.F.cmdSpekAddObserver)
            S.F.cbxTempObserver.Text = "Bamberg"
            S.F.txtTempLongGrad.Text = "10" : S.F.txtTempLongMinute.Text = "53" : S.F.txtTempLongSekunde.Text = "22"
            S.F.txtTempLatGrad.Text = "49" : S.F.txtTempLatMinute.Text = "53" : S.F.txtTempLatSekunde.Text = "6"
            S.Klick(S.F.cmdTempAddObserver)
            ' Observer sites also share one table listed by name, so Bamberg comes before
            ' Sonneberg.
            Assert.Equal({"Bamberg", "Sonneberg"}, S.F.cbxTempObserver.Items.Cast(Of Object).ToArray())
            Assert.Equal("Sonneberg", S.F.cbxSpekObserver.Text)

            S.F.cbxSpekObserver.SelectedIndex = 1
            Assert.Equal("43.5", S.F.txtSpekLatSekunde.Text)
            S.F.cbxTempObserver.SelectedIndex = 0
            ' Index 0 is Bamberg, whose longitude minutes were entered as 53.
            Assert.Equal("53", S.F.txtTempLongMinute.Text)

            S.F.txtSpekLatSekunde.Text = "44"
            S.Klick(S.F.cmdSpekEditObserver)
            Assert.Equal("Datensatz geändert", S.Meldungen.Last())
            S.F.cbxTempObserver.Text = "Bamberg"
            S.F.txtTempLatSekunde.Text = "7"
            S.Klick(S.F.cmdTempEditObserver)
            S.F.cbxSpekObserver.SelectedIndex = 0
            ' The template panel's edit of Bamberg shows when the spectrum panel loads index 0.
            ' The switch to 1 then reloads Sonneberg with its own edit.
            Assert.Equal("7", S.F.txtSpekLatSekunde.Text)
            S.F.cbxSpekObserver.SelectedIndex = 1
            Assert.Equal("44", S.F.txtSpekLatSekunde.Text)

            S.F.cbxSpekObserver.Text = "Sonneberg"
            ' No answer is queued, so the confirmation gets Yes and the site is deleted.
            S.Klick(S.F.cmdSpekDeleteObserver)
            Assert.Equal("Datensatz gelöscht", S.Meldungen.Last())
            S.F.cbxTempObserver.Text = "Bamberg"
            S.Klick(S.F.cmdTempDeleteObserver)
            Assert.Equal(0, S.F.cbxTempObserver.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Ein_Feld_ohne_Zahl_zeigt_die_Meldung_und_schreibt_nichts()
        Using S As New Sitzung()
            S.DatenbankOeffnen()
            S.F.cbxSpekObject.Text = "Vega"
            S.F.txtSpekRekStunde.Text = ""
            S.Klick(S.F.cmdSpekAddObject)
            S.F.cbxSpekObserver.Text = "Sonneberg"
            S.F.txtSpekLatGrad.Text = "fünfzig"
            S.Klick(S.F.cmdSpekAddObserver)
            ' The empty field and the word each give one message containing "format". Neither
            ' click writes a record, so both lists stay empty.
            Assert.Equal(2, S.Meldungen.Where(Function(m) m.Contains("format")).Count())
            Assert.Equal(0, S.F.cbxSpekObject.Items.Count)
            Assert.Equal(0, S.F.cbxSpekObserver.Items.Count)
        End Using
    End Sub

End Class
