' Selects a spectral range, plots the template slice inside it, and persists the form's inputs.
' cmdActivate_Click calls Bereich, which reads the From/To boxes into minX and maxX.
' BereichSpektrum and BereichTemplate then cut matching slices out of the spectrum (xs, ys) and
' template (xt, yt) arrays into shared arrays and the shared length L. The handler then validates
' the range and plots the template slice, optionally clamped between two levels. Form1_Load and
' Form1_FormClosing restore and store the same controls through My.Settings. The project writer
' and reader depend on one fixed line order.
Imports System.IO
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub cmdActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate.Click
        ' Bereich runs before any validation, so the range arrays, L and minXIndex are rebuilt
        ' even when the range is then rejected.
        Bereich()

        ToolStripStatusLabel6.Text = minX & " - " & maxX

        ' Each bound must lie between the first element and the second-to-last one
        ' (GetUpperBound(0) - 1) of both xs and xt. For example, with xs indexed 0 to 1000, the
        ' upper limit is xs(999). Every rejecting branch resets the cursor and switches
        ' TabControl1 to the settings page at index 2.
        If (minX < xs(0)) Or (minX > xs(xs.GetUpperBound(0) - 1)) Then
            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl1.SelectedIndex = 2
            TabControl2.SelectedIndex = 0

        ElseIf (maxX < xs(0)) Or (maxX > xs(xs.GetUpperBound(0) - 1)) Then
            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            TabControl1.SelectedIndex = 2

        ElseIf (minX < xt(0)) Or (minX > xt(xt.GetUpperBound(0) - 1)) Then
            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            TabControl1.SelectedIndex = 2

        ElseIf (maxX < xt(0)) Or (maxX > xt(xt.GetUpperBound(0) - 1)) Then
            MessageBox.Show("unacceptable spectral range")
            Me.Cursor = Cursors.Default
            TabControl2.SelectedIndex = 0
            TabControl1.SelectedIndex = 2

        Else
            ' Order is only checked once both bounds have passed the range tests.
            If minX > maxX Then
                MessageBox.Show("lower value is greater than the upper value")
                Me.Cursor = Cursors.Default
                TabControl2.SelectedIndex = 0
                TabControl1.SelectedIndex = 2
                Exit Sub
            End If

            TabControl2.SelectedIndex = 0

            ' L at this point is the template length, because BereichTemplate runs after
            ' BereichSpektrum and overwrites it.
            ReDim ysadv(L)
            ReDim ytadv(L)

            If CheckBox1.Checked = True Then

                Try
                    ' If either box does not parse, the message is shown but clamping still runs
                    ' with whatever LowLevel and HighLevel held before.
                    LowLevel = Convert.ToDouble(txtLowLevel.Text)
                    HighLevel = Convert.ToDouble(txtHighLevel.Text)
                Catch ex As Exception
                    MessageBox.Show("no range fixed")
                End Try
                For i As Integer = 0 To L - 1
                    ' Each pass assigns whole arrays, so ysadv and ytadv end up as the range
                    ' arrays themselves rather than the arrays just created by ReDim.
                    ysadv = ysrange
                    ytadv = ytrange
                Next
                ' Clamps every value into the band. For example, with LowLevel 0.2 and HighLevel
                ' 1.0, a value of 0.1 becomes 0.2 and 1.3 becomes 1.0.
                For i As Integer = 0 To L - 1
                    If ytadv(i) < LowLevel Then
                        ytadv(i) = LowLevel
                    End If
                    If ytadv(i) > HighLevel Then
                        ytadv(i) = HighLevel
                    End If
                Next

            End If

            With ChartSpektrum.Series("ChartTemplateSeries2")
                .Points.Clear()
            End With

            ' The x value is xt(i + minXIndex) because ytrange(i) was copied from yt(minXIndex +
            ' i). This keeps each point paired with its own wavelength. The loop stops at L - 1,
            ' so the last copied element is not plotted.
            For i As Integer = 0 To L - 1
                If CheckBox1.Checked = True Then
                    ChartSpektrum.Series("ChartTemplateSeries2").Points.AddXY(xt(i + minXIndex), ytadv(i))
                Else
                    ChartSpektrum.Series("ChartTemplateSeries2").Points.AddXY(xt(i + minXIndex), ytrange(i))
                End If
            Next
        End If

    End Sub
    Sub Bereich()
        Try
            ' If either box does not parse, the previous minX and maxX stay in use, and both
            ' slices are still recomputed from them.
            minX = Convert.ToDouble(txtFromSpectralRegion.Text)
            maxX = Convert.ToDouble(txtToSpectralRegion.Text)
        Catch ex As Exception
            MessageBox.Show("no range fixed")
        End Try

        BereichSpektrum()
        BereichTemplate()

    End Sub
    Sub BereichSpektrum()
        Try
            Dim i As Integer
            Dim sMax As Double
            Dim sMaxInd As Double
            Dim sMin As Double
            Dim sMinInd As Double
            Dim j As Integer

            ' sMin starts at 0, so the scan begins at index 1 and stops at the first xs(i) >=
            ' minX. If minX <= 0, the loop never runs and sMinInd stays 0. For example, with xs =
            ' {4000, 4001, 4002, 4003} and minX 4001, the scan stops at i = 1.
            While sMin < minX 'gibt Index von Anfang an, an dem y < Bereich
                i = i + 1
                sMin = xs(i)
                sMinInd = i
            End While
            ' i is not reset, so this scan continues from the start index to the first xs(i) >=
            ' maxX. In the example with maxX 4003, i moves to 2 and then 3. That gives sMaxInd 3,
            ' L 2, and arrays of three elements holding xs(1) to xs(3).
            While sMax < maxX 'gibt Index des Ende des Bereich
                i = i + 1
                sMax = xs(i)
                sMaxInd = i
            End While

            'Spektrum
            L = sMaxInd - sMinInd
            j = 0
            ReDim xscc(L)
            ReDim ysrange(L)

            For i = sMinInd To sMaxInd
                xscc(j) = xs(i)
                ysrange(j) = ys(i)
                j = j + 1
            Next
        Catch ex As Exception
            TabControl2.SelectedIndex = 0
        End Try
    End Sub
    Sub BereichTemplate()
        Try
            Dim i As Integer
            Dim tMax As Double
            Dim tMin As Double
            Dim j As Integer

            'Template 
            While tMin < minX 'gibt Index von Anfang an, an dem y < Bereich
                i = i + 1
                tMin = xt(i)
                minXIndex = i
            End While
            While tMax < maxX 'gibt Index des Ende des Bereich
                i = i + 1
                tMax = xt(i)
                maxXIndex = i
            End While

            'Template
            L = maxXIndex - minXIndex
            j = 0
            ReDim xtcc(L)
            ReDim ytrange(L)

            For i = minXIndex To maxXIndex
                xtcc(j) = xt(i)
                ytrange(j) = yt(i)
                j = j + 1
            Next

        Catch ex As Exception
            TabControl2.SelectedIndex = 0
        End Try

    End Sub

    Private Sub cmdSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        TabControl1.SelectedIndex = 3
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets code running on other threads set control properties without raising the
        ' cross-thread exception.
        Control.CheckForIllegalCrossThreadCalls = False

        GC.Collect()

        Try

            ' Formats zero as "0.0" in the current culture and takes the character at index 1.
            ' That character is the culture's decimal separator, for example "." or ",".
            Dezimalzeichen = String.Format("{0:0.0}", 0)(1)
            FileDB = My.Settings.FileDB


            ' Database errors are swallowed here so that the remaining settings still load.
            Try

                DBAnzeigenObjekt()
                DBAnzeigenObserver()

                ' The saved object and observer names are only put back when ArrayName has a
                ' non-empty first entry.
                If ArrayName(0) <> "" Then
                    cbxSpekObject.Text = My.Settings.SpekObjekt
                    cbxTempObject.Text = My.Settings.TempObjekt
                    cbxSpekObserver.Text = My.Settings.SpekObserver
                    cbxTempObserver.Text = My.Settings.TempObserver
                Else
                End If

            Catch

            End Try

            resolution = My.Settings.resolution
            rbResolution1.Checked = My.Settings.rbResolution1
            rbResolution01.Checked = My.Settings.rbResolution01
            rbResolution001.Checked = My.Settings.rbResolution001
            rbResolution0001.Checked = My.Settings.rbResolution0001
            txtPoints.Text = My.Settings.points
            txtVelocityRange.Text = My.Settings.velocityrange
            RadioButton1.Checked = My.Settings.radiobutton1
            RadioButton2.Checked = My.Settings.radiobutton2

            txtFromSpectralRegion.Text = My.Settings.txtFromSpectralRegion
            txtToSpectralRegion.Text = My.Settings.txtToSpectralRegion

            EingabeTempDatum.Value = My.Settings.TempDatum
            EingabeTempZeit.Value = My.Settings.TempZeit

            ToolStripStatusLabel4.Text = My.Settings.Template
            ' An empty saved template name means no template was in use. In that case FileT is
            ' left as is and TemplateÖffnen is not called.
            If ToolStripStatusLabel4.Text = "" Then

            Else
                FileT = My.Settings.FileT

                TemplateÖffnen()
            End If

            ChkObject.Checked = My.Settings.chkObject
            ChkDate.Checked = My.Settings.chkDate
            ChkTime.Checked = My.Settings.chkTime
            ChkHJD.Checked = My.Settings.chkHJD
            ChkHRV.Checked = My.Settings.chkHRV
            ChkRange.Checked = My.Settings.chkRange
            ChkFileName.Checked = My.Settings.chkFileName

            CheckBox1.Checked = My.Settings.checkbox1
            txtLowLevel.Text = My.Settings.lowlevel
            txtHighLevel.Text = My.Settings.highlevel

            ChkAdvanced.Checked = My.Settings.chkAdvanced

            ' Any exception in the outer Try skips every setting after the failing line, so the
            ' order of these assignments decides what still gets restored.
            TabControl1.SelectedIndex = 0

            ToolStripStatusLabel6.Text = txtFromSpectralRegion.Text & " - " & txtToSpectralRegion.Text
            ' The status text follows whichever resolution button was restored. If none is
            ' checked, the label keeps its previous text.
            If rbResolution1.Checked = True Then
                ToolStripStatusLabel8.Text = "1 km/s"
            ElseIf rbResolution01.Checked = True Then
                ToolStripStatusLabel8.Text = "0.1 km/s"
            ElseIf rbResolution001.Checked = True Then
                ToolStripStatusLabel8.Text = "0.01 km/s"
            ElseIf rbResolution0001.Checked = True Then
                ToolStripStatusLabel8.Text = "0.001 km/s"
            End If


        Catch

        End Try

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Mirrors Form1_Load, so each setting restored there is written back here before Save
        ' persists them all.
        My.Settings.FileDB = FileDB

        My.Settings.SpekObjekt = cbxSpekObject.Text
        My.Settings.TempObjekt = cbxTempObject.Text
        My.Settings.SpekObserver = cbxSpekObserver.Text
        My.Settings.TempObserver = cbxTempObserver.Text
        My.Settings.resolution = resolution
        My.Settings.rbResolution1 = rbResolution1.Checked
        My.Settings.rbResolution01 = rbResolution01.Checked
        My.Settings.rbResolution001 = rbResolution001.Checked
        My.Settings.rbResolution0001 = rbResolution0001.Checked
        ' txtPoints must hold a number in the current culture. Otherwise the saved value stays
        ' and the other settings are still stored.
        Try
            My.Settings.points = Convert.ToDouble(txtPoints.Text)
        Catch ex As Exception
        End Try
        My.Settings.velocityrange = txtVelocityRange.Text
        My.Settings.radiobutton1 = RadioButton1.Checked
        My.Settings.radiobutton2 = RadioButton2.Checked

        My.Settings.txtFromSpectralRegion = txtFromSpectralRegion.Text
        My.Settings.txtToSpectralRegion = txtToSpectralRegion.Text

        My.Settings.FileT = FileT

        My.Settings.TempDatum = EingabeTempDatum.Value
        My.Settings.TempZeit = EingabeTempZeit.Value

        My.Settings.checkbox1 = CheckBox1.Checked
        My.Settings.lowlevel = txtLowLevel.Text
        My.Settings.highlevel = txtHighLevel.Text

        My.Settings.chkObject = ChkObject.Checked
        My.Settings.chkDate = ChkDate.Checked
        My.Settings.chkTime = ChkTime.Checked
        My.Settings.chkHJD = ChkHJD.Checked
        My.Settings.chkHRV = ChkHRV.Checked
        My.Settings.chkRange = ChkRange.Checked
        My.Settings.chkFileName = ChkFileName.Checked
        My.Settings.chkAdvanced = ChkAdvanced.Checked

        My.Settings.Template = ToolStripStatusLabel4.Text

        My.Settings.Save()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The level boxes are editable only while clamping is switched on.
        If CheckBox1.Checked = True Then
            txtHighLevel.Enabled = True
            txtLowLevel.Enabled = True

        End If

        If CheckBox1.Checked = False Then
            txtHighLevel.Enabled = False
            txtLowLevel.Enabled = False
        End If

    End Sub

    Private Sub cmdSaveProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveProject.Click
        Dim sfdSaveProject As New SaveFileDialog
        sfdSaveProject.InitialDirectory = "C:\Eigene Dateien"
        sfdSaveProject.Filter = " alle dateien (*.prj)|*.prj"
        sfdSaveProject.Title = "Datei zum Speichern auswählen"


        If sfdSaveProject.ShowDialog() = DialogResult.OK Then
            MessageBox.Show("Speichern unter: " & sfdSaveProject.FileName)
        Else
            MessageBox.Show("Abbruch")
            Exit Sub
        End If

        ' After a cancel nothing is written; a write error is shown.
        Try
            ' fs is a form-level field shared with the project reader and the results writer.
            fs = New FileStream(sfdSaveProject.FileName, FileMode.Create)
            Dim sw As New StreamWriter(fs)

            ' The 30 lines written here must keep exactly the order that cmdOpenProject_Click
            ' reads them in. The high level comes before the low level. Booleans are written as
            ' "True" or "False".
            sw.WriteLine(cbxSpekObject.Text)
            sw.WriteLine(cbxSpekObserver.Text)
            sw.WriteLine(cbxTempObject.Text)
            sw.WriteLine(cbxTempObserver.Text)
            sw.WriteLine(txtEingabeTempRV.Text)
            sw.WriteLine(RadioButton1.Checked)
            sw.WriteLine(RadioButton2.Checked)

            sw.WriteLine(EingabeTempDatum.Text)
            sw.WriteLine(EingabeTempZeit.Text)

            sw.WriteLine(txtFromSpectralRegion.Text)
            sw.WriteLine(txtToSpectralRegion.Text)

            sw.WriteLine(CheckBox1.Checked)
            sw.WriteLine(txtHighLevel.Text)
            sw.WriteLine(txtLowLevel.Text)

            sw.WriteLine(txtVelocityRange.Text)
            sw.WriteLine(txtPoints.Text)

            sw.WriteLine(rbResolution1.Checked)
            sw.WriteLine(rbResolution01.Checked)
            sw.WriteLine(rbResolution001.Checked)
            sw.WriteLine(rbResolution0001.Checked)
            sw.WriteLine(resolution)

            sw.WriteLine(ChkObject.Checked)
            sw.WriteLine(ChkDate.Checked)
            sw.WriteLine(ChkTime.Checked)
            sw.WriteLine(ChkHJD.Checked)
            sw.WriteLine(ChkHRV.Checked)
            sw.WriteLine(ChkRange.Checked)
            sw.WriteLine(ChkFileName.Checked)
            sw.WriteLine(ChkAdvanced.Checked)

            sw.WriteLine(FileT)
            sw.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub cmdOpenProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenProject.Click
        Dim ofdOpenProject As New OpenFileDialog
        ofdOpenProject.InitialDirectory = "C:\Eigene Dateien"
        ofdOpenProject.Filter = "project (*.prj)|*.prj"
        ofdOpenProject.Title = "Datei zum Öffnen auswählen"

        If ofdOpenProject.ShowDialog() = DialogResult.OK Then
            FileP = ofdOpenProject.FileName
        Else
            MessageBox.Show("Abbruch")
            Exit Sub
        End If

        Try
            fs = New FileStream(FileP, FileMode.Open)
            Dim objreader As StreamReader
            objreader = New StreamReader(fs)

            ' Each pass consumes one 30-line block in the writer's order. If a file holds more
            ' lines, the block is read again and the last one wins. Boolean lines are converted
            ' implicitly from their "True"/"False" text.
            While objreader.Peek <> -1
                cbxSpekObject.Text = objreader.ReadLine()
                cbxSpekObserver.Text = objreader.ReadLine()
                cbxTempObject.Text = objreader.ReadLine()
                cbxTempObserver.Text = objreader.ReadLine()
                txtEingabeTempRV.Text = objreader.ReadLine()
                RadioButton1.Checked = objreader.ReadLine()
                RadioButton2.Checked = objreader.ReadLine()


                EingabeTempDatum.Text = objreader.ReadLine
                EingabeTempZeit.Text = objreader.ReadLine

                txtFromSpectralRegion.Text = objreader.ReadLine
                txtToSpectralRegion.Text = objreader.ReadLine


                CheckBox1.Checked = objreader.ReadLine()
                txtHighLevel.Text = objreader.ReadLine()
                txtLowLevel.Text = objreader.ReadLine()

                txtVelocityRange.Text = objreader.ReadLine()
                txtPoints.Text = objreader.ReadLine()

                rbResolution1.Checked = objreader.ReadLine()
                rbResolution01.Checked = objreader.ReadLine()
                rbResolution001.Checked = objreader.ReadLine()
                rbResolution0001.Checked = objreader.ReadLine()
                resolution = objreader.ReadLine()

                ChkObject.Checked = objreader.ReadLine()
                ChkDate.Checked = objreader.ReadLine()
                ChkTime.Checked = objreader.ReadLine()
                ChkHJD.Checked = objreader.ReadLine()
                ChkHRV.Checked = objreader.ReadLine()
                ChkRange.Checked = objreader.ReadLine()
                ChkFileName.Checked = objreader.ReadLine()
                ChkAdvanced.Checked = objreader.ReadLine()

                FileT = objreader.ReadLine()
            End While

            ToolStripStatusLabel6.Text = txtFromSpectralRegion.Text & " - " & txtToSpectralRegion.Text
            ' Unlike Form1_Load, the resolution text here is built from the resolution value read
            ' from the file rather than from the radio buttons.
            ToolStripStatusLabel8.Text = resolution & " km/s"

            objreader.Close()
            ' The template is loaded only after FileT has been taken from the project file.
            TemplateÖffnen()

        Catch ex As Exception
            ' On failure the stream is closed here, because the reader's Close on the normal path
            ' is skipped.
            If fs IsNot Nothing Then fs.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdSaveResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveResults.Click
        Dim sfdSaveResults As New SaveFileDialog
        sfdSaveResults.InitialDirectory = "C:\Eigene Dateien"
        sfdSaveResults.Filter = " alle dateien (*.txt)|*.txt"
        sfdSaveResults.Title = "Datei zum Speichern auswählen"

        If sfdSaveResults.ShowDialog() = DialogResult.OK Then
            MessageBox.Show("Speichern unter: " & sfdSaveResults.FileName)
        Else
            MessageBox.Show("Abbruch")
            Exit Sub
        End If

        Try
            fs = New FileStream(sfdSaveResults.FileName, FileMode.Create)
            Dim sw As New StreamWriter(fs)
            txtResults.SelectAll()
            ' WriteLine appends a line break after the whole text box content.
            sw.WriteLine(txtResults.Text)
            sw.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub cmdOpenResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenResults.Click
        Dim ofdOpenResults As New OpenFileDialog

        ofdOpenResults.InitialDirectory = "C:\Eigene Dateien"
        ofdOpenResults.Filter = "results (*.txt)|*.txt"
        ofdOpenResults.Title = "Datei zum Öffnen auswählen"

        If ofdOpenResults.ShowDialog() = DialogResult.OK Then
            FileR = ofdOpenResults.FileName
        Else
            MessageBox.Show("Abbruch")
            Exit Sub
        End If

        Dim Temp As String = ""

        Try
            ' The results page is shown before reading, so it stays visible even if reading fails.
            ' Errors are ignored silently.
            TabControl2.SelectedIndex = 2
            fr = New FileStream(FileR, FileMode.Open)
            Dim objreader As StreamReader
            objreader = New StreamReader(fr)

            While objreader.Peek <> -1
                ' Each line is rejoined with a bare carriage return, Chr(13), and the text box is
                ' refreshed after every line.
                Temp = Temp + objreader.ReadLine() & Chr(13)
                txtResults.Text = Temp
            End While

            objreader.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdSaveSpectrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSpectrum.Click
        ' The chart is widened to the tab control's width minus 20 before saving, so the saved
        ' image takes that width.
        ChartSpektrum.Width = TabControl2.Width - 20
        SaveChart(ChartSpektrum)
    End Sub
    Private Sub cmdSaveFunction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveFunction.Click
        ChartCC.Width = TabControl2.Width - 20
        SaveChart(ChartCC)
    End Sub
    ''' <summary>
    ''' ChartControl is late bound, so any object that has SaveImage(String, ImageFormat) is
    ''' accepted.
    ''' </summary>
    Public Sub SaveChart(ByVal ChartControl As Object)

        ' Any exception, including one from the late-bound SaveImage call, is shown as a message
        ' instead of propagating.
        Dim sfdSaveChart As New SaveFileDialog
        Dim Filename As String = ""

        Try

            sfdSaveChart.InitialDirectory = "C:\Eigene Dateien"
            sfdSaveChart.Filter = "*.jpeg|*.jpeg|*.gif|*.gif|*.tiff|*.tiff|*.bmp|*.bmp"
            sfdSaveChart.Title = "Datei zum Öffnen auswählen"

            If sfdSaveChart.ShowDialog() = DialogResult.OK Then
                Filename = sfdSaveChart.FileName
            Else
                MessageBox.Show("Abbruch")
                Exit Sub
            End If

            ' FilterIndex is 1-based and follows the order of the four filter pairs, so 1 to 4 map
            ' to JPEG, GIF, TIFF and BMP.
            Select Case sfdSaveChart.FilterIndex
                Case 1
                    ChartControl.SaveImage(Filename, System.Drawing.Imaging.ImageFormat.Jpeg)

                Case 2
                    ChartControl.SaveImage(Filename, System.Drawing.Imaging.ImageFormat.Gif)

                Case 3
                    ChartControl.SaveImage(Filename, System.Drawing.Imaging.ImageFormat.Tiff)

                Case 4
                    ChartControl.SaveImage(Filename, System.Drawing.Imaging.ImageFormat.Bmp)

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        ' Stops Aufgabe, then puts the cursor, the tab and the Stop button colour back.
        Aufgabe.Abort()
        Me.Cursor = Cursors.Default
        TabControl2.SelectedIndex = 0
        cmdStop.BackColor = Color.Tomato
    End Sub



End Class
