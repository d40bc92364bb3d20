Imports System.Reflection
Imports System.Threading

''' <summary>
''' Opens Form1 as the program does and answers the dialogs that its handlers open, as a person
''' would: a timer on the test thread notes the text of each message box and closes it with the
''' next queued answer (else its first button), and hands each file dialog the next queued names.
''' </summary>
Friend Class Sitzung
    Implements IDisposable

    Private Const Alle As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Public ReadOnly F As Form1
    Public ReadOnly Meldungen As New List(Of String)
    Private ReadOnly Antworten As New Queue(Of Object)
    Private ReadOnly Erledigt As New HashSet(Of Form)
    Private WithEvents Takt As New System.Windows.Forms.Timer With {.Interval = 20}

    ''' <summary>
    ''' Neu starts from the settings' defaults; otherwise the values saved at the last close stay.
    ''' </summary>
    Public Sub New(Optional Neu As Boolean = True)
        If Neu Then Global.HRV_CC_3.My.MySettings.Default.Reset()
        Takt.Start()
        F = New Form1()
        F.Show()
        Pumpen()
    End Sub

    Public Sub Antwort(Ergebnis As DialogResult)
        Antworten.Enqueue(Ergebnis)
    End Sub

    ''' <summary>
    ''' The next file dialog gets these names; Filter is its 1-based FilterIndex.
    ''' </summary>
    Public Sub Dateien(Filter As Integer, ParamArray Namen() As String)
        Antworten.Enqueue(New KeyValuePair(Of Integer, String())(Filter, Namen))
    End Sub

    Public Sub Dateien(ParamArray Namen() As String)
        Dateien(1, Namen)
    End Sub

    ''' <summary>
    ''' Opens a fresh copy of the shipped database with "Open database".
    ''' </summary>
    Public Sub DatenbankOeffnen()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".mdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datenbank.mdb"), Datei)
        Dateien(Datei)
        Klick(F.cmdOpenDatabase)
    End Sub

    Public Sub Klick(Knopf As Button)
        GetType(Button).GetMethod("OnClick", Alle).Invoke(Knopf, {EventArgs.Empty})
        Pumpen()
    End Sub

    Public Function Feld(Name As String) As Object
        Return GetType(Form1).GetField(Name, Alle).GetValue(F)
    End Function

    Public Sub Pumpen(Optional Millisekunden As Integer = 100)
        Dim Ende As Date = Now.AddMilliseconds(Millisekunden)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Now < Ende
    End Sub

    ''' <summary>
    ''' Waits for the thread Aufgabe that Start CC started, pumping messages meanwhile.
    ''' </summary>
    Public Sub RechnungAbwarten()
        Dim Aufgabe As Thread = Feld("Aufgabe")
        Dim Ende As Date = Now.AddSeconds(120)
        While Aufgabe.IsAlive AndAlso Now < Ende
            Pumpen(20)
        End While
        Pumpen()
        Assert.False(Aufgabe.IsAlive, "the calculation did not end")
    End Sub

    Private Sub Takt_Tick(sender As Object, e As EventArgs) Handles Takt.Tick
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Erledigt.Contains(Dialog) Then Continue For
            Select Case Dialog.GetType().Name
                Case "MessageBoxForm"
                    Erledigt.Add(Dialog)
                    SyncLock Meldungen
                        Meldungen.Add(Dialog.GetType().GetField("msgbox_text", Alle).GetValue(Dialog))
                    End SyncLock
                    Dim Ergebnis As DialogResult = DialogResult.OK
                    If Antworten.Count > 0 AndAlso TypeOf Antworten.Peek() Is DialogResult Then
                        Ergebnis = Antworten.Dequeue()
                    ElseIf Dialog.GetType().GetField("msgbox_buttons", Alle).GetValue(Dialog) = MessageBoxButtons.YesNo Then
                        Ergebnis = DialogResult.Yes
                    End If
                    Dialog.BeginInvoke(New MethodInvoker(Sub() Dialog.DialogResult = Ergebnis))
                Case "DialogForm"
                    Erledigt.Add(Dialog)
                    Dim Auswahl As Object = Dialog.GetType().GetField("owner", Alle).GetValue(Dialog)
                    Dim Ergebnis As DialogResult = DialogResult.Cancel
                    If Antworten.Count > 0 AndAlso TypeOf Antworten.Peek() Is KeyValuePair(Of Integer, String()) Then
                        Dim Namen As KeyValuePair(Of Integer, String()) = Antworten.Dequeue()
                        GetType(FileDialog).GetField("fileNames", Alle).SetValue(Auswahl, Namen.Value)
                        GetType(FileDialog).GetField("filterIndex", Alle).SetValue(Auswahl, Namen.Key)
                        GetType(FileDialog).GetField("disable_form_closed_event", Alle).SetValue(Auswahl, True)
                        Ergebnis = DialogResult.OK
                    End If
                    Dialog.BeginInvoke(New MethodInvoker(Sub() Dialog.DialogResult = Ergebnis))
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.Close()
        Pumpen()
        Takt.Stop()
        F.Dispose()
    End Sub

End Class
