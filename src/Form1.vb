Imports System.Convert
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdParameters As System.Windows.Forms.Button
    Friend WithEvents cmdInfo As System.Windows.Forms.Button
    ''' <summary>
    ''' The LineShape fields are drawn only while hosted in this ShapeContainer, so removing it
    ''' hides every line shape on the form.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' Only the time of day of this picker's Value counts; its date part has to be ignored when it
    ''' is combined with EingabeTempDatum.
    ''' </summary>
    Friend WithEvents EingabeTempZeit As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLowLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtHighLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSaveResults As System.Windows.Forms.Button
    Friend WithEvents cmdSaveProject As System.Windows.Forms.Button
    Friend WithEvents cmdOpenProject As System.Windows.Forms.Button
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkFileName As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRange As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHRV As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHJD As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTime As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOpenResults As System.Windows.Forms.Button
    Friend WithEvents ChkObject As System.Windows.Forms.CheckBox
    Friend WithEvents txtResults As System.Windows.Forms.RichTextBox
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChkAdvanced As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSaveSpectrum As System.Windows.Forms.Button
    Friend WithEvents cmdSaveFunction As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ChartCC As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label

    'Variablendefinition --------------------------------------------------------------------------------------

    'Spektrum
    Public hcs As Double                                        'Hüllenkreis Spektrum in Pixel
    Public hct As Double                                        'Hüllenkreis Template in Pixel
    Public hrv As Double                                        'Heliozentrische Radialverschiebung incl. Stunden und Dez
    Public resolution As Double                                 'Auflösung
    ''' <summary>
    ''' This is a Double although it counts points. Converting it with CInt rounds half to even, so
    ''' 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public points As Double                                     'sample rate (Punkte Anzahl der splines)
    Public L As Integer                                         'Länge cc
    'Spline
    Public minX As Double
    Public maxX As Double
    ''' <summary>
    ''' These are Doubles, so they need an Integer conversion before they can index an array. The
    ''' same half-to-even rounding applies as for points.
    ''' </summary>
    Public minXIndex As Double
    Public maxXIndex As Double

    'cc mit Höhen trägt zur Kontrolle der Erstellung bei (Hüllenkreis kleinste x-Werte von cc (dem Template))
    Private LowLevel As Double                                  'Absy der Hüllenkreise
    Private HighLevel As Double

    'sonstige variablen

    'Datenbankvariable
    ''' <summary>
    ''' A reader keeps its connection busy until Close is called, and even an exception path has to
    ''' close it.
    ''' </summary>
    Private reader As OleDbDataReader
    Private reader1 As OleDbDataReader
    Private FileDB As String
    Private FileS As String                                             'Spektrum Datei
    Private FileT As String                                             'Template Datei
    Private FileP As String                                             'project file
    Private FileR As String                                             'results file

    'Variablen f. geöffnete Dateien
    Private fs As FileStream
    ''' <summary>
    ''' A FileStream keeps its file handle until Close or Dispose. Depending on the share mode,
    ''' other programs cannot write the file meanwhile, and reopening the same path here can fail.
    ''' </summary>
    Private ft As FileStream
    Private fr As FileStream

    'variablen für Einlesen von Daten
    Private Dateiname As String
    ''' <summary>
    ''' The last index of the spectrum files of the running batch: calculation sets it, and Sort
    ''' sizes its copy of the result lines by it.
    ''' </summary>
    Private Anzahl As Integer

    'Zeitvariablen
    Private Jahr As Integer
    Private Monat As Integer
    Private Tage As Integer
    Private Stunde As Integer
    ''' <summary>
    ''' A field named Minute hides the Visual Basic Minute function inside this class. An
    ''' unqualified Minute(...) here refers to the field, not to DateAndTime.Minute.
    ''' </summary>
    Private Minute As Integer
    Private Sekunde As Integer
    Private Dezimalzeichen As String                            'Dezimalzeichen des Rechners

    'Fehlerverarbeitung
    Private Ergebnis() As String
    ''' <summary>
    ''' Controls belong to the UI thread. Code running on this thread has to reach them through
    ''' Invoke or BeginInvoke, or Windows Forms throws InvalidOperationException when cross-thread
    ''' checks are on.
    ''' </summary>
    Private Aufgabe As System.Threading.Thread

    'Konstanten
    Private Const Lichtgeschwindigkeit As Double = 299792.458        'in [km/s]

    Private test As String

End Class
