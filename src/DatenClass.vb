Imports System.IO

Public Class DatenClass
    Private Property Cursor As Cursor
#Region "Text"

    ''' <summary>
    ''' On cancel Dateiname is left unchanged.
    ''' </summary>
    Public Sub DateiÖffnen(ByRef Dateiname As String)
        Dim Oeffnen As OpenFileDialog
        Oeffnen = New OpenFileDialog
        Oeffnen.InitialDirectory() = "C:\Eigene Dateien"
        Oeffnen.Filter() = "Datei (*.txt; *dat)|*.txt;*.dat"
        Oeffnen.Title() = "Datei zum Öffnen auswählen"

        If Oeffnen.ShowDialog() = DialogResult.OK Then
            Dateiname = Oeffnen.FileName
        Else
            MessageBox.Show("Abbruch")
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen paths into a new array that replaces Dateinamen; on cancel the caller's
    ''' array stays as it was.
    ''' </summary>
    Public Sub DateienÖffnen(ByRef Dateinamen() As String)
        Dim Oeffnen As OpenFileDialog
        Oeffnen = New OpenFileDialog
        Oeffnen.Multiselect = True

        Oeffnen.InitialDirectory() = "C:\Eigene Dateien"
        Oeffnen.Filter() = "Datei (*.txt; *dat)|*.txt;*.dat"
        Oeffnen.Title() = "Datei zum Öffnen auswählen"

        If Oeffnen.ShowDialog() = DialogResult.OK Then
            Dim Daten(Oeffnen.FileNames.GetUpperBound(0)) As String
            For i = 0 To Oeffnen.FileNames.GetUpperBound(0)
                Daten(i) = Oeffnen.FileNames(i)
                Dateinamen = Daten
            Next
        Else
            MessageBox.Show("Abbruch")
        End If
    End Sub

    ''' <summary>
    ''' One value per line, formatted with the current culture. Cancel ends the method with no file
    ''' written; a write error is shown.
    ''' </summary>
    Public Sub Text1Speichern(ByVal zeile() As Double)
        Dim Speichern As SaveFileDialog
        Dim fstr As FileStream
        Dim mywriter As StreamWriter
        Dim i, n As Integer

        Speichern = New SaveFileDialog
        Speichern.InitialDirectory() = "C:\Eigene Dateien"
        Speichern.Filter() = "Datei (*.txt; *dat)|*.txt;*.dat"
        Speichern.Title() = "Datei zum Speichern auswählen"

        If Speichern.ShowDialog() = DialogResult.OK Then
            MessageBox.Show("Speichern unter: " & Speichern.FileName)
        Else
            MessageBox.Show("Abbruch")
            Exit Sub
        End If
        ' An empty array gives n = -1, so nothing is written and an empty file remains;
        ' FileMode.Create replaces an existing file.
        n = zeile.GetUpperBound(0)
        ' Datei schreiben
        Try
            fstr = New FileStream(Speichern.FileName, FileMode.Create)
            mywriter = New StreamWriter(fstr)
            For i = 0 To n
                mywriter.WriteLine(zeile(i))
            Next
            ' Closing the writer flushes the lines and closes fstr too.
            mywriter.Close()
        Catch ex As Exception
            If fstr IsNot Nothing Then fstr.Close()
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes x(i), a space and y(i) via CStr in the current culture, a layout Text2Öffnen reads
    ''' back. The loop runs over x, so y needs at least as many elements; otherwise the index error
    ''' goes to the message box.
    ''' </summary>
    Public Sub Text2Speichern(ByVal x() As Double, ByVal y() As Double)
        Dim Speichern As SaveFileDialog
        Dim fstr As FileStream
        Dim mywriter As StreamWriter
        Dim i, n As Integer

        Speichern = New SaveFileDialog
        Speichern.InitialDirectory() = "C:\Eigene Dateien"
        Speichern.Filter() = "Datei (*.txt; *dat)|*.txt;*.dat"
        Speichern.Title() = "Datei zum Speichern auswählen"

        If Speichern.ShowDialog() = DialogResult.OK Then
            MessageBox.Show("Speichern unter: " & Speichern.FileName)
        Else
            MessageBox.Show("Abbruch")
            Exit Sub
        End If
        n = x.GetUpperBound(0)
        ' Datei schreiben
        Try
            fstr = New FileStream(Speichern.FileName, FileMode.Create)
            mywriter = New StreamWriter(fstr)
            For i = 0 To n
                mywriter.WriteLine(CStr(x(i)) + " " + CStr(y(i)))
            Next
            mywriter.Close()
        Catch ex As Exception
            If fstr IsNot Nothing Then fstr.Close()
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills a new array x, one element per line, from the first whitespace-separated value. An
    ''' empty or non-numeric first value stops the loop with a message, and the remaining elements
    ''' stay 0.
    ''' </summary>
    Public Sub Text1Öffnen(ByRef x() As Double)
        Dim Oeffnen As OpenFileDialog
        Dim fstr As FileStream
        Dim myreader As StreamReader
        Dim i, spalte, n As Integer
        Dim zeile As String
        Dim temp As String = Nothing
        Dim spalten() As String
        Dim zeilen() As String = {0}
        Oeffnen = New OpenFileDialog
        Oeffnen.InitialDirectory() = "C:\Eigene Dateien"
        Oeffnen.Filter() = "Datei (*.txt; *dat)|*.txt;*.dat"
        Oeffnen.Title() = "Datei zum Öffnen auswählen"

        If Oeffnen.ShowDialog() = DialogResult.OK Then
            temp = (Oeffnen.FileName)
        Else
            MessageBox.Show("Abbruch")
        End If

        Try
            fstr = New FileStream(Oeffnen.FileName, FileMode.Open)
            myreader = New StreamReader(fstr)

            temp = ""
            temp &= myreader.ReadToEnd
            fstr.Close()
            myreader.Close()
            ' Trimming the whole text first keeps a trailing newline from producing an empty last
            ' line.
            temp = temp.TrimStart 'Whitespaces sowie CR und LF
            temp = temp.TrimEnd 'am Anfang und am Ende entfernen
            ' Splitting on LF leaves a CR on Windows lines; the per-line Trim removes it and makes
            ' spalten(0) the first value instead of an empty entry left by leading spaces.
            zeilen = temp.Split(vbLf)
            n = zeilen.GetLength(0) - 1
            ' Zeilen trimmen (von Whitespaces befreien)
            For i = 0 To n
                zeile = zeilen(i)
                zeilen(i) = zeile.Trim
            Next
            ReDim x(n)
            For i = 0 To n 'Dimensionen
                'zeile in einzelne Spalten splitten
                zeile = zeilen(i)
                spalten = zeile.Split()
                spalte = spalten.Length - 1
                x(i) = Convert.ToDouble(spalten(0))
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub Text2Öffnen(ByVal File As String, ByRef x() As Double, ByRef y() As Double, ByVal zeichen As String)
        Dim myreader As StreamReader
        Dim i, spalte, n As Integer
        Dim zeile As String
        Dim temp As String = Nothing
        Dim spalten() As String
        Dim zeilen() As String = {0}

        Try
            myreader = New StreamReader(File)
            temp = ""
            temp &= myreader.ReadToEnd
            myreader.Close()
            temp = temp.TrimStart 'Whitespaces sowie CR und LF
            temp = temp.TrimEnd 'am Anfang und am Ende entfernen
            zeilen = temp.Split(vbLf)
            n = zeilen.GetLength(0) - 1
            ' Zeilen trimmen (von Whitespaces befreien)
            For i = 0 To n
                zeile = zeilen(i)
                zeilen(i) = zeile.Trim
            Next
            ReDim x(n), y(n)
            For i = 0 To n 'Dimensionen
                'zeile in einzelne Spalten splitten
                zeile = zeilen(i) 'i-te Reihe
                ' Semicolons turn into column breaks, commas cannot, since with zeichen "." they
                ' become decimal points. Example with zeichen ",": "3.5;7.25" becomes "3,5 7,25",
                ' so x = 3.5 and y = 7.25 in a comma culture; other zeichen values leave the line
                ' unchanged.
                zeile = zeile.Replace(";", " ") 'Semikolons durch Leerzeichen ersetzen
                If zeichen = "." Then  'Kommas durch Punkt ersetzen
                    zeile = zeile.Replace(",", ".")
                ElseIf zeichen = "," Then  'Punkte durch Kommas ersetzen
                    zeile = zeile.Replace(".", ",")
                End If
                spalten = zeile.Split()
                spalte = spalten.Length - 1 'letzte Spalte als y-Wert
                x(i) = Convert.ToDouble(spalten(0))
                y(i) = Convert.ToDouble(spalten(spalte))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
