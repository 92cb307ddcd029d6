' Stands in for System.Data.OleDb with the Microsoft Jet OLE DB 4.0 provider, which Mono lacks:
' the members the program calls, handing its SQL on to SQLite through Mono.Data.Sqlite.
' Data Source names one SQLite file, spelt as the code builds it, in the working folder.
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
        LongVarWChar = 203
    End Enum

    Public Class OleDbConnection
        Friend Cn As SqliteConnection

        ' Missing file: an error, as with Jet. WAL lets a reader left open on one connection
        ' not block writes from another. The password is dropped.
        Public Sub New(ByVal connectionString As String)
            Cn = New SqliteConnection("Data Source=" & Regex.Match(connectionString, "Data Source=([^;]*)").Groups(1).Value & ";FailIfMissing=True;Journal Mode=WAL")
        End Sub

        Public Sub Open()
            Cn.Open()
        End Sub

        Public Sub Close()
            Cn.Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Value As Object
    End Class

    ' Bound by position to the ? markers; names are ignored, as with Jet.
    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            Add(p)
            Return p
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Return AddWithValue(name, Nothing)
        End Function
    End Class

    Public Class OleDbCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ' Jet forms SQLite rejects: a table named 1st, CLUSTERED in dbTrans's CREATE TABLEs.
        Private Function Sq() As SqliteCommand
            Dim c As New SqliteCommand(Regex.Replace(Regex.Replace(CommandText, "(?i)(from )1st\b", "$1[1st]"), "(?i)PRIMARY KEY CLUSTERED", "PRIMARY KEY"), Connection.Cn)
            For Each p As OleDbParameter In Parameters
                c.Parameters.Add(New SqliteParameter With {.Value = p.Value})
            Next
            Return c
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Sq().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Sq().ExecuteNonQuery()
        End Function
    End Class

    ' Column names are matched case-insensitively; NULL comes back as DBNull.
    Public Class OleDbDataReader
        Private R As SqliteDataReader

        Friend Sub New(ByVal r As SqliteDataReader)
            Me.R = r
        End Sub

        Public Function Read() As Boolean
            Return R.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return R(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return R(index)
            End Get
        End Property

        Public Sub Close()
            R.Close()
        End Sub
    End Class

End Namespace
