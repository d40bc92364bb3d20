' Holds the form's shared state: Double arrays, helper class instances, one OleDb connection with
' two commands, lists and string arrays. The constructor builds the designer controls, and Dispose
' releases them before the base form.
Imports System.Data.OleDb

Imports System.Security.Principal
Imports System.Threading.Thread
Imports System.Math
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public xs(1), ys(1), xt(1), yt(1), ysrange(1), ytrange(1), ysadv(1), ytadv(1), xscc(1), yscc(1), xtcc(1), ytcc(1), xres(1), ysres(1), ytres(1), cc(1), splinex(1), spliney(1) As Double
    Public zeile As String = ""
    Dim Datei As New DatenClass 'Datei lesen/schreiben
    Dim Mat As New MathClass 'Mathe
    Dim Astro As New AstroClass
    Dim con As New OleDbConnection, cmd As New OleDbCommand, cmd1 As New OleDbCommand
    Dim ArrayName As New ArrayList
    Dim ArrayOrt As New ArrayList
    ''' <summary>
    ''' Upper bound -1 gives an empty array with zero elements.
    ''' </summary>
    Dim SpekDateien(-1) As String
    ''' <summary>
    ''' Bound 1 gives two slots, indices 0 and 1.
    ''' </summary>
    Dim sortiert(1) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
