' Plain stand-in for the Chart control of System.Windows.Forms.DataVisualization.Charting, whose
' Mono build is empty. Only the types and members that Form1 sets and calls. It draws what it
' holds: each chart area a band of the control in the order added, each series as a line (a Point
' series as marks) scaled to its data, and the titles. Settings that only style the real control
' are kept and not drawn.
Imports System.ComponentModel
Imports System.Drawing.Imaging

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    Public Enum BorderSkinStyle
        None
        Sunken
    End Enum

    Public Enum ChartColorPalette
        None
        Bright
    End Enum

    Public Enum SeriesChartType
        Point
        FastLine
        Line
    End Enum

    Public Enum ChartValueType
        Auto
        Int32
    End Enum

    Public Enum TextOrientation
        Auto
        Horizontal
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        Number
    End Enum

    Public Class BorderSkin
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property SkinStyle As BorderSkinStyle
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineDashStyle As ChartDashStyle
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IntervalOffsetType As DateTimeIntervalType
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class LabelStyle
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IsEndLabelVisible As Boolean = True
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property LabelAutoFitMaxFontSize As Integer
        Public Property Crossing As Double
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IsMarginVisible As Boolean = True
        Public Property IsMarksNextToAxis As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property AlignWithChartArea As String = ""
        Public Property BorderDashStyle As ChartDashStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Title
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Font As New Font(FontFamily.GenericSansSerif, 8.0!)
        Public Property TextOrientation As TextOrientation
        Public ReadOnly Property Position As New ElementPosition
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    ''' <summary>
    ''' Points may come from another thread than the one that paints; both go through SyncLock.
    ''' </summary>
    Public Class DataPointCollection
        Private ReadOnly Liste As New List(Of DataPoint)
        Friend Besitzer As Chart

        ''' <summary>
        ''' Unlike the real AddXY, which returns the index of the new point and takes the Y values
        ''' as a parameter array, this one returns nothing and stores exactly one Y value.
        ''' </summary>
        Public Sub AddXY(XValue As Object, YValue As Object)
            SyncLock Liste
                Liste.Add(New DataPoint With {.XValue = CDbl(XValue), .YValues = {CDbl(YValue)}})
            End SyncLock
            Besitzer?.Neuzeichnen()
        End Sub

        Public Sub Clear()
            SyncLock Liste
                Liste.Clear()
            End SyncLock
            Besitzer?.Neuzeichnen()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                SyncLock Liste
                    Return Liste.Count
                End SyncLock
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As DataPoint
            Get
                SyncLock Liste
                    Return Liste(Index)
                End SyncLock
            End Get
        End Property

        Friend Function Kopie() As DataPoint()
            SyncLock Liste
                Return Liste.ToArray()
            End SyncLock
        End Function
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        ''' <summary>
        ''' Line is the default here, while the real Series defaults to Column, which this stub's
        ''' enum does not offer.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Color As Color = Color.Empty
        Public Property MarkerSize As Integer = 5
        Public Property Font As Font
        Public Property Legend As String = ""
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)
        Private ReadOnly Besitzer As Chart

        Friend Sub New(Besitzer As Chart)
            Me.Besitzer = Besitzer
        End Sub

        Public Overloads Sub Add(Reihe As Series)
            Reihe.Points.Besitzer = Besitzer
            MyBase.Add(Reihe)
        End Sub

        Default Public Overloads ReadOnly Property Item(Name As String) As Series
            Get
                For Each Reihe As Series In Me
                    If Reihe.Name = Name Then Return Reihe
                Next
                Throw New ArgumentException("A chart element with the name '" & Name & "' could not be found.")
            End Get
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly PaletteFarben() As Color = {Color.Blue, Color.Green, Color.DarkOrange, Color.Purple}
        Private Angefordert As Boolean

        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property Palette As ChartColorPalette
        Public ReadOnly Property BorderSkin As New BorderSkin
        ''' <summary>
        ''' Plain lists, so unlike the real ChartAreaCollection and TitleCollection they cannot be
        ''' indexed by name.
        ''' </summary>
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Titles As New List(Of Title)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Points added or cleared show without the form asking, also from another thread: one
        ''' repaint is posted to the control's thread until it has run.
        ''' </summary>
        Friend Sub Neuzeichnen()
            If Angefordert OrElse Not IsHandleCreated Then Return
            Angefordert = True
            Try
                BeginInvoke(New MethodInvoker(Sub()
                                                  Angefordert = False
                                                  Invalidate()
                                              End Sub))
            Catch ex As InvalidOperationException
                Angefordert = False
            End Try
        End Sub

        Public Sub SaveImage(Datei As String, Format As ImageFormat)
            Using Bild As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g As Graphics = Graphics.FromImage(Bild)
                    Zeichnen(g)
                End Using
                Bild.Save(Datei, Format)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Zeichnen(e.Graphics)
        End Sub

        Private Sub Zeichnen(g As Graphics)
            g.Clear(BackColor)
            g.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
            If ChartAreas.Count > 0 Then
                Dim Band As Single = Height / ChartAreas.Count
                For i As Integer = 0 To ChartAreas.Count - 1
                    BereichZeichnen(g, ChartAreas(i), New RectangleF(55, i * Band + 24, Width - 70, Band - 52))
                Next
            End If
            Dim Oben As Single = 4
            For Each Titel As Title In Titles
                Dim Groesse As SizeF = g.MeasureString(Titel.Text, Titel.Font)
                Dim Y As Single = Oben
                If Titel.Position.Auto Then
                    Oben += Groesse.Height
                Else
                    Y = Titel.Position.Y * Height / 100
                End If
                g.DrawString(Titel.Text, Titel.Font, Brushes.Black, (Width - Groesse.Width) / 2, Y)
            Next
        End Sub

        Private Sub BereichZeichnen(g As Graphics, Bereich As ChartArea, Feld As RectangleF)
            If Feld.Width < 2 OrElse Feld.Height < 2 Then Return
            Dim Reihen As New List(Of KeyValuePair(Of Series, DataPoint()))
            Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
            Dim yMin As Double = Double.MaxValue, yMax As Double = Double.MinValue
            For Each Reihe As Series In Series
                If Reihe.ChartArea <> Bereich.Name Then Continue For
                Dim Punkte() As DataPoint = Reihe.Points.Kopie()
                Reihen.Add(New KeyValuePair(Of Series, DataPoint())(Reihe, Punkte))
                For Each Punkt As DataPoint In Punkte
                    If Double.IsNaN(Punkt.YValues(0)) OrElse Double.IsInfinity(Punkt.YValues(0)) Then Continue For
                    xMin = Math.Min(xMin, Punkt.XValue) : xMax = Math.Max(xMax, Punkt.XValue)
                    yMin = Math.Min(yMin, Punkt.YValues(0)) : yMax = Math.Max(yMax, Punkt.YValues(0))
                Next
            Next
            g.FillRectangle(Brushes.White, Feld)
            g.DrawRectangle(Pens.Black, Feld.X, Feld.Y, Feld.Width, Feld.Height)
            Using Schrift As New Font(FontFamily.GenericSansSerif, 7.0!)
                g.DrawString(Bereich.AxisX.Title, Schrift, Brushes.Black, Feld.X + Feld.Width / 2 - 40, Feld.Bottom + 12)
                If xMin > xMax Then Return
                ' The axes span exactly the data range. IsStartedFromZero, Interval and the margin
                ' settings are kept but never applied, unlike the real control, whose Y axis by
                ' default reaches down to zero.
                If xMax = xMin Then xMax = xMin + 1
                If yMax = yMin Then yMax = yMin + 1
                g.DrawString(xMin.ToString("G6"), Schrift, Brushes.Black, Feld.X, Feld.Bottom + 1)
                g.DrawString(xMax.ToString("G6"), Schrift, Brushes.Black, Feld.Right - 40, Feld.Bottom + 1)
                g.DrawString(yMax.ToString("G4"), Schrift, Brushes.Black, 2, Feld.Y)
                g.DrawString(yMin.ToString("G4"), Schrift, Brushes.Black, 2, Feld.Bottom - 10)
            End Using
            For i As Integer = 0 To Reihen.Count - 1
                Dim Reihe As Series = Reihen(i).Key
                ' Palette is never read. Series without a Color cycle through these four colors by
                ' their index, whereas the real control takes them from the chosen palette.
                Dim Farbe As Color = If(Reihe.Color.IsEmpty, PaletteFarben(Series.IndexOf(Reihe) Mod PaletteFarben.Length), Reihe.Color)
                Dim Linie As New List(Of PointF)
                For Each Punkt As DataPoint In Reihen(i).Value
                    If Double.IsNaN(Punkt.YValues(0)) OrElse Double.IsInfinity(Punkt.YValues(0)) Then Continue For
                    Linie.Add(New PointF(CSng(Feld.X + (Punkt.XValue - xMin) / (xMax - xMin) * Feld.Width),
                                         CSng(Feld.Bottom - (Punkt.YValues(0) - yMin) / (yMax - yMin) * Feld.Height)))
                Next
                Using Stift As New Pen(Farbe), Pinsel As New SolidBrush(Farbe)
                    If Reihe.ChartType = SeriesChartType.Point Then
                        For Each p As PointF In Linie
                            g.FillEllipse(Pinsel, p.X - Reihe.MarkerSize / 2.0!, p.Y - Reihe.MarkerSize / 2.0!, Reihe.MarkerSize, Reihe.MarkerSize)
                        Next
                    ElseIf Linie.Count > 1 Then
                        g.DrawLines(Stift, Linie.ToArray())
                    End If
                End Using
            Next
        End Sub
    End Class

End Namespace
