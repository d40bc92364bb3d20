' Loads a template spectrum file into a chart and reads a date, a time and a target name out of
' its file name. It also keeps two parallel sets of target and observing-site fields (Spek and
' Temp) in sync with a Jet .mdb database. All database handlers share one connection, con. Target
' queries mostly use cmd and reader, and site queries use cmd1 and reader1, though the Temp target
' insert, update and delete also use cmd1. The two reload methods build the connection string from
' FileDB and fill each pair of combo boxes together with a list, ArrayName or ArrayOrt, in the
' same row order, and the selection handlers depend on that order. Every write handler closes con
' and reloads its list afterwards, whether or not the write succeeded.
Imports System.Globalization
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '********************
    '****  TEMPLATE   ***
    Sub TemplateÖffnen()
        ' Pos1 and Pos2 are the first positions of the characters '1' and '2' in the file name,
        ' and Datumpos, the earlier of them, is taken as the start of the date.
        Dim Pos1 As Integer
        Dim Pos2 As Integer
        Dim Datumpos As Integer
        ' Starts empty, so if the first Try fails before the split, Pfadteile.Count - 1 is -1
        ' below, the indexing throws into the empty Catch, and date and target parsing are
        ' skipped.
        Dim Pfadteile() As String = {}

        ' Runs outside both Try blocks, so an exception here leaves the method before the chart,
        ' the tabs or any field is changed.
        Datei.Text2Öffnen(FileT, xt, yt, Dezimalzeichen)
        ' GetUpperBound returns the last index, not the count: 10 points give 9, which is why the
        ' plot loop runs inclusively up to this value.
        Dim NPointsT As Integer = xt.GetUpperBound(0)          ' Get # of data points
        Dim AnzahlTemp As Integer

        Try
            TabControl2.SelectedIndex = 0
            BereichTemplate()
            AnzahlTemp = NPointsT
            Dim invfaktorTemp As Integer = 1
            ' Caps the plot at about 100000 points by taking every n-th sample. Example: an upper
            ' bound of 250000 gives a step of 3 and plots indices 0, 3, ... 249999. The step is
            ' rounded up so the samples span the whole file, and the highest index, AnzahlTemp *
            ' step, never passes the upper bound because Fix rounds down.
            Dim AnzMax As Integer = 100000
            ' At exactly 100000 the step stays 1 and all 100001 points (indices 0 to 100000) are
            ' plotted.
            If NPointsT > AnzMax Then
                invfaktorTemp = Math.Ceiling(NPointsT / AnzMax)
                AnzahlTemp = Fix(NPointsT / invfaktorTemp)
            End If
            ' Both template series are emptied, and only Series1 is refilled below.
            ChartSpektrum.Series("ChartTemplateSeries1").Points.Clear()
            ChartSpektrum.Series("ChartTemplateSeries2").Points.Clear()
            ' The loop is inclusive, so with step 1 the last point, xt(NPointsT), is plotted too.
            For i = 0 To AnzahlTemp Step 1
                Me.ChartSpektrum.Series("ChartTemplateSeries1").Points.AddXY(xt(i * invfaktorTemp), yt(i * invfaktorTemp))
            Next
            TabControl1.SelectedIndex = 1
            ' Splitting on both separators reduces either kind of path to its last part, which
            ' still includes the extension.
            Pfadteile = FileT.Split("\"c, "/"c)
            ToolStripStatusLabel4.Text = (Pfadteile(Pfadteile.Count - 1))
            TabControl1.SelectedIndex = 1


        Catch ex As Exception
            ' Any failure while plotting only resets the tab, with no message, and any points
            ' already added stay in the chart.
            TabControl2.SelectedIndex = 0
        End Try

        Try
            Dim Filename As String = Pfadteile(Pfadteile.Count - 1)
            Pos1 = Filename.IndexOf("1")
            Pos2 = Filename.IndexOf("2")
            ' Takes the earlier of the two positions and ignores a missing one. Example: for
            ' "Vega_2014-05-01_22-10-30.dat", '2' is at 5 and '1' is at 7, so Datumpos is 5. A 1
            ' or 2 inside the target name moves Datumpos there instead.
            If Pos1 = -1 Then
                Datumpos = Pos2
            ElseIf Pos2 = -1 Then
                Datumpos = Pos1
            Else
                If Pos1 < Pos2 Then
                    Datumpos = Pos1
                ElseIf Pos1 > Pos2 Then
                    Datumpos = Pos2
                Else
                    Datumpos = -1
                End If
            End If
            ' Expected layout from Datumpos is yyyy?MM?dd?HH?mm?ss: 19 characters, with any single
            ' separator 4, 7, 10, 13 and 16 places after it. The name needs at least one character
            ' before the date (Datumpos > 0) and one after it, which keeps every Substring below in
            ' range. Example: Datumpos = 5 needs a name of 25 or more characters.
            If Filename.Length > Datumpos + 19 And Datumpos > 0 Then
                ' All six fields must be numeric. If any is not, the date and time controls keep
                ' their earlier values. In the example, the fields at 5, 10, 13, 16, 19 and 22
                ' give 2014, 05, 01, 22, 10 and 30.
                If IsNumeric(Filename.Substring(Datumpos, 4)) And IsNumeric(Filename.Substring(Datumpos + 5, 2)) And IsNumeric(Filename.Substring(Datumpos + 8, 2)) And IsNumeric(Filename.Substring(Datumpos + 11, 2)) And IsNumeric(Filename.Substring(Datumpos + 14, 2)) And IsNumeric(Filename.Substring(Datumpos + 17, 2)) Then
                    ' Jahr and the other parts are not declared in this method, so the parsed text
                    ' stays set after it returns.
                    Jahr = Filename.Substring(Datumpos, 4)
                    Monat = Filename.Substring(Datumpos + 5, 2)
                    Tage = Filename.Substring(Datumpos + 8, 2)
                    Stunde = Filename.Substring(Datumpos + 11, 2)
                    Minute = Filename.Substring(Datumpos + 14, 2)
                    Sekunde = Filename.Substring(Datumpos + 17, 2)
                    ' The string is converted implicitly to the control's DateTime value. An
                    ' impossible date such as month 13 throws, and the empty Catch then skips the
                    ' target lookup as well.
                    EingabeSpekDatum.Value = Jahr & "/" & Monat & "/" & Tage
                    EingabeSpekZeit.Value = Jahr & "/" & Monat & "/" & Tage & "," & Stunde & ":" & Minute & ":" & Sekunde
                End If
            End If
            ' Two candidates for the target: the first six characters split 3+3 with a space, and
            ' everything before the date. A name shorter than six characters, or Datumpos = -1,
            ' makes Substring throw, and the lookup is skipped.
            Dim ObjektKurz As String = Filename.Substring(0, 3) & " " & Filename.Substring(3, 3)
            ' Everything before the date, including a trailing separator: in the example it is
            ' "Vega_", while ObjektKurz is "Veg a_2".
            Dim ObjektLang As String = Filename.Substring(0, Datumpos)

            ' There is no Exit For, so a later matching entry overwrites an earlier one. Within
            ' each entry the short form is tested first. If nothing matches, the combo text stays
            ' unchanged.
            For i = 0 To ArrayName.Count - 1
                If ObjektKurz = ArrayName(i) Then
                    cbxTempObject.Text = ObjektKurz
                ElseIf ObjektLang = ArrayName(i) Then
                    cbxTempObject.Text = ObjektLang
                End If

            Next


        Catch
        End Try


    End Sub


    Private Sub OpenInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
        MessageBox.Show("HRV-CC Version 3.2" & vbNewLine & "by Max Muster" & vbNewLine & "Januar 2014", "Info", MessageBoxButtons.OK, MessageBoxIcon.Question)
    End Sub


    '*******************************
    '**   Datenbanken bearbeiten  **
    '*******************************

    Private Function DBZahl(ByVal Wert As String) As Double
        ' Parses with the current culture, the one the loaded values are shown in and the
        ' calculation reads. Empty text or another decimal mark throws FormatException; the
        ' calling handlers show its message and skip the write.
        Return Double.Parse(Wert, NumberStyles.Float, CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Reloads the target list from the Objekt table and restores both combo texts as they were
    ''' before, so a selection keeps its name when the sorted list shifts.
    ''' </summary>
    Private Sub DBAnzeigenObjekt()

        ' Rebuilt from FileDB on every reload. The Jet 4.0 provider is available only to 32-bit
        ' processes.
        con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & FileDB
        cmd.Connection = con

        Try
            Dim SpekName As String = cbxSpekObject.Text
            Dim TempName As String = cbxTempObject.Text
            con.Open()
            cmd.CommandText = "select * from Objekt order by Name"
            ' cmd also carries the parameterized select, insert, update and delete, so leftover
            ' parameters must be removed before this plain query runs.
            cmd.Parameters.Clear()
            DBAusgabeObjekt()
            con.Close()

            cbxSpekObject.Text = SpekName
            cbxTempObject.Text = TempName

        Catch ex As Exception
            ' Closing an already closed connection does nothing, so this is harmless whether or
            ' not Open succeeded. Every failure, not only a missing file, shows the same text.
            con.Close()
            MessageBox.Show("database not found")
        End Try


    End Sub

    ''' <summary>
    ''' Expects cmd to hold the query and con to be open. One pass fills both combos and ArrayName,
    ''' so index i refers to the same row in all three.
    ''' </summary>
    Private Sub DBAusgabeObjekt()
        reader = cmd.ExecuteReader()
        cbxSpekObject.Items.Clear()
        cbxTempObject.Items.Clear()
        ArrayName.Clear()
        Do While reader.Read
            cbxSpekObject.Items.Add(reader("Name"))
            cbxTempObject.Items.Add(reader("Name"))
            ArrayName.Add(reader("Name"))
        Loop
        ' The reader is closed before the caller closes con.
        reader.Close()

    End Sub

    ''' <summary>
    ''' Same pattern as the target reload, but for the Beobachtungsort table through cmd1, and a
    ''' failure here shows no message.
    ''' </summary>
    Private Sub DBAnzeigenObserver()

        con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & FileDB
        cmd1.Connection = con

        Try
            Dim SpekName As String = cbxSpekObserver.Text
            Dim TempName As String = cbxTempObserver.Text
            con.Open()
            cmd1.CommandText = "select * from Beobachtungsort order by Ort"
            cmd1.Parameters.Clear()
            DBAusgabeObserver()
            con.Close()

            cbxSpekObserver.Text = SpekName
            cbxTempObserver.Text = TempName

        Catch
            con.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Keeps ArrayOrt index-aligned with both site combos, which the site selection handlers depend
    ''' on.
    ''' </summary>
    Private Sub DBAusgabeObserver()
        reader1 = cmd1.ExecuteReader()
        cbxSpekObserver.Items.Clear()
        cbxTempObserver.Items.Clear()
        ArrayOrt.Clear()

        Do While reader1.Read
            cbxSpekObserver.Items.Add(reader1("Ort"))
            cbxTempObserver.Items.Add(reader1("Ort"))
            ArrayOrt.Add(reader1("Ort"))
        Loop
        reader1.Close()
    End Sub

    ''' <summary>
    ''' Loads both lists from the chosen file: the target reload reports a failure, then the site
    ''' reload fails silently.
    ''' </summary>
    Sub DBcmdOpenDatenbank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDatabase.Click
        Dim dlg As New OpenFileDialog

        dlg.InitialDirectory = "C:\Eigene Dateien"
        dlg.Filter = "Datenbank (*.mdb)|*.mdb"
        dlg.Title = "Datei zum Öffnen auswählen"
        ' On cancel, FileDB and the loaded lists stay as they were.
        If dlg.ShowDialog() = DialogResult.OK Then
            FileDB = dlg.FileName
            DBAnzeigenObjekt()
            DBAnzeigenObserver()
        Else
            MessageBox.Show("Abbruch")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Looks the name up in ArrayName by the combo's index, not by its text, so it depends on the
    ''' reload keeping both in the same order.
    ''' </summary>
    Private Sub DBcbxObjectTemp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTempObject.SelectedIndexChanged
        Try
            cmd.CommandText = "select * from Objekt where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Name", ArrayName(cbxTempObject.SelectedIndex))
            con.Open()
            reader = cmd.ExecuteReader()
            ' Only the first matching row is read. If there is none, the first column access
            ' throws and the error text is shown.
            reader.Read()

            ' Each value is converted implicitly to text. A DBNull column throws here, and the
            ' remaining boxes keep their old values.
            txtTempRekStunde.Text = reader("Rekh")
            txtTempRekMinute.Text = reader("Rekm")
            txtTempRekSekunde.Text = reader("Reks")
            txtTempDekGrad.Text = reader("Dekg")
            txtTempDekMinute.Text = reader("Dekm")
            txtTempDekSekunde.Text = reader("Deks")

            reader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after the Try, so con is closed on both the success and the failure path.
        con.Close()
    End Sub

    ''' <summary>
    ''' Spek counterpart of the Temp target lookup, filling the Spek coordinate boxes from the same
    ''' columns.
    ''' </summary>
    Private Sub DBcbxObject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSpekObject.SelectedIndexChanged
        Try
            cmd.CommandText = "select * from Objekt where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Name", ArrayName(cbxSpekObject.SelectedIndex))
            con.Open()
            reader = cmd.ExecuteReader()
            reader.Read()

            txtSpekRekStunde.Text = reader("Rekh")
            txtSpekRekMinute.Text = reader("Rekm")
            txtSpekRekSekunde.Text = reader("Reks")
            txtSpekDekGrad.Text = reader("Dekg")
            txtSpekDekMinute.Text = reader("Dekm")
            txtSpekDekSekunde.Text = reader("Deks")

            reader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
    End Sub

    ''' <summary>
    ''' Site lookup through cmd1 and reader1, so it never disturbs a reader open on cmd.
    ''' </summary>
    Private Sub cbxObserver_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSpekObserver.SelectedIndexChanged
        Try
            cmd1.CommandText = "select * from Beobachtungsort where Ort = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Ort", ArrayOrt(cbxSpekObserver.SelectedIndex))
            con.Open()
            reader1 = cmd1.ExecuteReader()
            reader1.Read()

            txtSpekLongGrad.Text = reader1("Longg")
            txtSpekLongMinute.Text = reader1("Longm")
            txtSpekLongSekunde.Text = reader1("Longs")
            txtSpekLatGrad.Text = reader1("Latg")
            txtSpekLatMinute.Text = reader1("Latm")
            txtSpekLatSekunde.Text = reader1("Lats")
            reader1.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
    End Sub

    ''' <summary>
    ''' Temp counterpart of the Spek site lookup, indexed into ArrayOrt.
    ''' </summary>
    Private Sub cbxObserverTemp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTempObserver.SelectedIndexChanged
        Try
            cmd1.CommandText = "select * from Beobachtungsort where Ort = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Ort", ArrayOrt(cbxTempObserver.SelectedIndex))
            con.Open()
            reader1 = cmd1.ExecuteReader()
            reader1.Read()

            txtTempLongGrad.Text = reader1("Longg")
            txtTempLongMinute.Text = reader1("Longm")
            txtTempLongSekunde.Text = reader1("Longs")
            txtTempLatGrad.Text = reader1("Latg")
            txtTempLatMinute.Text = reader1("Latm")
            txtTempLatSekunde.Text = reader1("Lats")
            reader1.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
    End Sub

    ''' <summary>
    ''' The name is the combo's free text, so a new target can be typed in. Any DBZahl parse failure
    ''' throws before ExecuteNonQuery, so no row is written.
    ''' </summary>
    Private Sub DBcmdNewObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpekAddObject.Click
        Try
            Dim ret As Integer
            con.Open()
            cmd.CommandText = "insert into Objekt (Name, Rekh, Rekm, Reks, Dekg, Dekm, Deks) values (?, ?, ?, ?, ?, ?, ?)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Name", cbxSpekObject.Text)
            ' OLE DB binds ? markers by position, so the order of AddWithValue calls must match
            ' the column list. The names given are not used for binding.
            cmd.Parameters.AddWithValue("Rekh", DBZahl(txtSpekRekStunde.Text))
            cmd.Parameters.AddWithValue("Rekm", DBZahl(txtSpekRekMinute.Text))
            cmd.Parameters.AddWithValue("Reks", DBZahl(txtSpekRekSekunde.Text))
            cmd.Parameters.AddWithValue("Dekg", DBZahl(txtSpekDekGrad.Text))
            cmd.Parameters.AddWithValue("Dekm", DBZahl(txtSpekDekMinute.Text))
            cmd.Parameters.AddWithValue("Deks", DBZahl(txtSpekDekSekunde.Text))
            ret = cmd.ExecuteNonQuery
            If ret > 0 Then MessageBox.Show("Ein Datensatz eingefügt")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
        ' The reload runs even after a failed insert and restores the combo texts, so the typed
        ' name is not lost.
        DBAnzeigenObjekt()

    End Sub

    ''' <summary>
    ''' Inserts into the same Objekt table as the Spek handler, but from the Temp fields through
    ''' cmd1. It still reloads through DBAnzeigenObjekt, which uses cmd.
    ''' </summary>
    Private Sub DBcmdNewObjectTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTempAddObject.Click
        Try
            Dim ret As Integer
            con.Open()
            cmd1.CommandText = "insert into Objekt (Name, Rekh, Rekm, Reks, Dekg, Dekm, Deks) values (?, ?, ?, ?, ?, ?, ?)"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Name", cbxTempObject.Text)
            cmd1.Parameters.AddWithValue("Rekh", DBZahl(txtTempRekStunde.Text))
            cmd1.Parameters.AddWithValue("Rekm", DBZahl(txtTempRekMinute.Text))
            cmd1.Parameters.AddWithValue("Reks", DBZahl(txtTempRekSekunde.Text))
            cmd1.Parameters.AddWithValue("Dekg", DBZahl(txtTempDekGrad.Text))
            cmd1.Parameters.AddWithValue("Dekm", DBZahl(txtTempDekMinute.Text))
            cmd1.Parameters.AddWithValue("Deks", DBZahl(txtTempDekSekunde.Text))
            ret = cmd1.ExecuteNonQuery
            If ret > 0 Then MessageBox.Show("Ein Datensatz eingefügt")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
        DBAnzeigenObjekt()
    End Sub

    Private Sub DBcmdEditObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpekEditObject.Click
        Try
            Dim ret As Integer
            con.Open()
            ' Name is the last ? in the statement, so it is added last. The row is matched by the
            ' combo text, not by the selected index.
            cmd.CommandText = "update Objekt set Rekh = ?, Rekm = ?, Reks = ?, Dekg = ?, Dekm = ?, Deks = ?  where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Rekh", DBZahl(txtSpekRekStunde.Text))
            cmd.Parameters.AddWithValue("Rekm", DBZahl(txtSpekRekMinute.Text))
            cmd.Parameters.AddWithValue("Reks", DBZahl(txtSpekRekSekunde.Text))
            cmd.Parameters.AddWithValue("Dekg", DBZahl(txtSpekDekGrad.Text))
            cmd.Parameters.AddWithValue("Dekm", DBZahl(txtSpekDekMinute.Text))
            cmd.Parameters.AddWithValue("Deks", DBZahl(txtSpekDekSekunde.Text))
            cmd.Parameters.AddWithValue("Name", cbxSpekObject.Text)

            ret = cmd.ExecuteNonQuery
            ' When no row has that name, ret is 0 and no message appears.
            If ret > 0 Then MessageBox.Show("Datensatz geändert")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Any exception, including a parse failure, shows the error and then this hint.
            MessageBox.Show("Bitte einen Datensatz auswählen")
        End Try
        con.Close()
        DBAnzeigenObjekt()
    End Sub

    Private Sub DBcmdEditObjectTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTempEditObject.Click
        Try
            Dim ret As Integer
            con.Open()
            ' Same update as the Spek version, fed from the Temp boxes through cmd1.
            cmd1.CommandText = "update Objekt set Rekh = ?, Rekm = ?, Reks = ?, Dekg = ?, Dekm = ?, Deks = ?  where Name = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Rekh", DBZahl(txtTempRekStunde.Text))
            cmd1.Parameters.AddWithValue("Rekm", DBZahl(txtTempRekMinute.Text))
            cmd1.Parameters.AddWithValue("Reks", DBZahl(txtTempRekSekunde.Text))
            cmd1.Parameters.AddWithValue("Dekg", DBZahl(txtTempDekGrad.Text))
            cmd1.Parameters.AddWithValue("Dekm", DBZahl(txtTempDekMinute.Text))
            cmd1.Parameters.AddWithValue("Deks", DBZahl(txtTempDekSekunde.Text))
            cmd1.Parameters.AddWithValue("Name", cbxTempObject.Text)

            ret = cmd1.ExecuteNonQuery
            If ret > 0 Then MessageBox.Show("Datensatz geändert")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            MessageBox.Show("Bitte einen Datensatz auswählen")
        End Try
        con.Close()
        DBAnzeigenObjekt()
    End Sub

    Private Sub DBcmdDeleteObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpekDeleteObject.Click
        ' Choosing No returns before the connection is touched.
        If MessageBox.Show("Wollen Sie den ausgewählten Datensatz wirklich löschen?", "Löschen", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Dim ret As Integer
            con.Open()
            cmd.CommandText = "delete from Objekt where Name = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("Name", cbxSpekObject.Text)

            ret = cmd.ExecuteNonQuery
            ' Deleting a name that is not in the table gives ret 0 and shows nothing.
            If ret > 0 Then
                MessageBox.Show("Datensatz gelöscht")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
        DBAnzeigenObjekt()
    End Sub

    Private Sub DBcmdDeleteObjectTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTempDeleteObject.Click
        ' Same confirmation as the Spek delete.
        If MessageBox.Show("Wollen Sie den ausgewählten Datensatz wirklich löschen?", "Löschen", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Dim ret As Integer
            con.Open()
            cmd1.CommandText = "delete from Objekt where Name = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Name", cbxTempObject.Text)

            ret = cmd1.ExecuteNonQuery
            If ret > 0 Then
                MessageBox.Show("Datensatz gelöscht")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
        ' The reload clears the deleted name from both target combos and from ArrayName.
        DBAnzeigenObjekt()
    End Sub

    '**********************
    '**   Observer     ****
    '**********************
    Private Sub DBcmdNewObserver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpekAddObserver.Click
        ' Adds an observing site from the Spek fields, keyed by the free text in the site combo. A
        ' parse failure in any coordinate box prevents the insert.
        Try
            Dim ret As Integer
            con.Open()
            ' Parameters follow the column order Ort, Longg, Longm, Longs, Latg, Latm, Lats,
            ' because binding is positional.
            cmd1.CommandText = "insert into Beobachtungsort (Ort, Longg, Longm, Longs, Latg, Latm, Lats) values (?, ?, ?, ?, ?, ?, ?)"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Ort", cbxSpekObserver.Text)
            cmd1.Parameters.AddWithValue("Longg", DBZahl(txtSpekLongGrad.Text))
            cmd1.Parameters.AddWithValue("Longm", DBZahl(txtSpekLongMinute.Text))
            cmd1.Parameters.AddWithValue("Longs", DBZahl(txtSpekLongSekunde.Text))
            cmd1.Parameters.AddWithValue("Latg", DBZahl(txtSpekLatGrad.Text))
            cmd1.Parameters.AddWithValue("Latm", DBZahl(txtSpekLatMinute.Text))
            cmd1.Parameters.AddWithValue("Lats", DBZahl(txtSpekLatSekunde.Text))
            ret = cmd1.ExecuteNonQuery
            If ret > 0 Then MessageBox.Show("Ein Datensatz eingefügt")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
        ' Reloads only the site lists, so the target combos are untouched.
        DBAnzeigenObserver()
    End Sub

    ''' <summary>
    ''' Temp counterpart of the site insert, reading the Temp coordinate boxes.
    ''' </summary>
    Private Sub DBcmdNewObserverTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTempAddObserver.Click
        Try
            Dim ret As Integer
            con.Open()
            cmd1.CommandText = "insert into Beobachtungsort (Ort, Longg, Longm, Longs, Latg, Latm, Lats) values (?, ?, ?, ?, ?, ?, ?)"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Ort", cbxTempObserver.Text)
            cmd1.Parameters.AddWithValue("Longg", DBZahl(txtTempLongGrad.Text))
            cmd1.Parameters.AddWithValue("Longm", DBZahl(txtTempLongMinute.Text))
            cmd1.Parameters.AddWithValue("Longs", DBZahl(txtTempLongSekunde.Text))
            cmd1.Parameters.AddWithValue("Latg", DBZahl(txtTempLatGrad.Text))
            cmd1.Parameters.AddWithValue("Latm", DBZahl(txtTempLatMinute.Text))
            cmd1.Parameters.AddWithValue("Lats", DBZahl(txtTempLatSekunde.Text))
            ret = cmd1.ExecuteNonQuery
            If ret > 0 Then MessageBox.Show("Ein Datensatz eingefügt")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        con.Close()
        DBAnzeigenObserver()
    End Sub

    Private Sub DBcmdEditObserver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpekEditObserver.Click
        Try
            Dim ret As Integer
            con.Open()
            ' Ort is matched last, after the six coordinate values, to follow the order of the ?
            ' markers.
            cmd1.CommandText = "update Beobachtungsort set Longg = ?, Longm = ?, Longs = ?, Latg = ?, Latm = ?, Lats = ?  where Ort = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Longg", DBZahl(txtSpekLongGrad.Text))
            cmd1.Parameters.AddWithValue("Longm", DBZahl(txtSpekLongMinute.Text))
            cmd1.Parameters.AddWithValue("Longs", DBZahl(txtSpekLongSekunde.Text))
            cmd1.Parameters.AddWithValue("Latg", DBZahl(txtSpekLatGrad.Text))
            cmd1.Parameters.AddWithValue("Latm", DBZahl(txtSpekLatMinute.Text))
            cmd1.Parameters.AddWithValue("Lats", DBZahl(txtSpekLatSekunde.Text))
            cmd1.Parameters.AddWithValue("Ort", cbxSpekObserver.Text)

            ret = cmd1.ExecuteNonQuery
            If ret > 0 Then MessageBox.Show("Datensatz geändert")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            MessageBox.Show("Bitte einen Datensatz auswählen")
        End Try
        con.Close()
        DBAnzeigenObserver()
    End Sub


    ''' <summary>
    ''' Temp counterpart of the site update. When nothing matches, ret is 0 and no message is shown.
    ''' </summary>
    Private Sub DBcmdEditObserverTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTempEditObserver.Click
        Try
            Dim ret As Integer
            con.Open()
            cmd1.CommandText = "update Beobachtungsort set Longg = ?, Longm = ?, Longs = ?, Latg = ?, Latm = ?, Lats = ?  where Ort = ?"
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("Longg", DBZahl(txtTempLongGrad.Text))
            cmd1.Parameters.AddWithValue("Longm", DBZahl(txtTempLongMinute.Text))
            cmd1.Parameters.AddWithValue("Longs", DBZahl(txtTempLongSekunde.Text))
            cmd1.Parameters.AddWithValue("Latg", DBZahl(txtTempLatGrad.Text))
            cmd1.Parameters.AddWithValue("Latm", DBZahl(txtTempLatMinute.Text))
            cmd1.Parameters.AddWithValue("Lats", DBZahl(txtTempLatSekunde.Text))
            cmd1.Parameters.AddWithValue("Ort", cbxTempObserver.Text)

            ret = cmd1.ExecuteNonQuery
            If ret > 0 Then MessageBox.Show("Datensatz geändert")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            MessageBox.Show("Bitte einen Datensatz auswählen")
        End Try
        con.Close()
        ' Reloads the site lists and restores the typed site names in both combos.
        DBAnzeigenObserver()
    End Sub


End Class
