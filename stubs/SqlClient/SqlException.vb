' Stands in for System.Data.SqlClient.SqlException (SQL Server): the error a failing statement or a missing database
' raises, with the server's message and error number.
Imports System.Data.Common

Namespace Global.System.Data.SqlClient

    <Serializable>
    Public NotInheritable Class SqlException
        Inherits DbException

        Private ReadOnly _Number As Integer

        Friend Sub New(message As String, number As Integer, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
            _Number = number
        End Sub

        ''' <summary>The SQL Server error number (4060: database cannot be opened, 50000 when no number fits).</summary>
        Public ReadOnly Property Number As Integer
            Get
                Return _Number
            End Get
        End Property

    End Class

End Namespace
