' Stand-in for System.Data.OleDb with the Jet provider, which can't be had here (Mono's OleDb
' throws NotImplementedException and Jet is a Windows DLL). Only the members that Form1 calls.
' The work is handed on to SQLite through Mono.Data.Sqlite: the file named by "Data Source" is an
' SQLite database, the SQL runs as written and the ? marks bind in the order they were added.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String = ""
        Friend Connection As SqliteConnection

        ''' <summary>
        ''' Like Jet, a file that doesn't exist fails to open and is not created.
        ''' </summary>
        Public Sub Open()
            Dim Datei As String = ""
            For Each Teil As String In ConnectionString.Split(";"c)
                Dim Paar() As String = Teil.Split({"="c}, 2)
                If Paar.Length = 2 AndAlso Paar(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Datei = Paar(1).Trim()
                End If
            Next
            If Connection IsNot Nothing Then
                Throw New InvalidOperationException("The connection is already open.")
            End If
            Dim Neu As New SqliteConnection("Data Source=" & Datei & ";FailIfMissing=True")
            Neu.Open()
            Connection = Neu
        End Sub

        Public Sub Close()
            If Connection IsNot Nothing Then
                Connection.Close()
                Connection = Nothing
            End If
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Werte As New List(Of Object)

        Public Sub Clear()
            Werte.Clear()
        End Sub

        ''' <summary>
        ''' The name is not matched, as with OLE DB: values bind to the ? marks by position.
        ''' </summary>
        Public Sub AddWithValue(ParameterName As String, Value As Object)
            Werte.Add(Value)
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Private Function Befehl() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Connection Is Nothing Then
                Throw New InvalidOperationException("The connection is not open.")
            End If
            Dim Sql As SqliteCommand = Connection.Connection.CreateCommand()
            Sql.CommandText = CommandText
            For Each Wert As Object In Parameters.Werte
                Sql.Parameters.Add(New SqliteParameter With {.Value = Wert})
            Next
            Return Sql
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Befehl().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using Sql As SqliteCommand = Befehl()
                Return Sql.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Leser As SqliteDataReader

        Friend Sub New(Leser As SqliteDataReader)
            Me.Leser = Leser
        End Sub

        Public Function Read() As Boolean
            Return Leser.Read()
        End Function

        Public Sub Close()
            Leser.Close()
        End Sub

        Default Public ReadOnly Property Item(Name As String) As Object
            Get
                Return Leser(Name)
            End Get
        End Property
    End Class

End Namespace
