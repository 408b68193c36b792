' Stands in for System.Data.SqlClient.SqlParameter and SqlParameterCollection (SQL Server): a named value of a command.
Imports System.Collections.ObjectModel

Namespace Global.System.Data.SqlClient

    Public NotInheritable Class SqlParameter

        Public Sub New(parameterName As String, value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

        Public Property ParameterName As String
        Public Property Value As Object

    End Class

    Public NotInheritable Class SqlParameterCollection
        Inherits Collection(Of SqlParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As SqlParameter
            Dim p As New SqlParameter(parameterName, value)
            Add(p)
            Return p
        End Function

        ''' <summary>
        ''' Nothing is accepted here, unlike SqlParameterCollection.Add, which throws
        ''' ArgumentNullException.
        ''' </summary>
        Public Overloads Function Add(value As SqlParameter) As SqlParameter
            MyBase.Add(value)
            Return value
        End Function

    End Class

End Namespace
