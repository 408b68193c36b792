' Loads every non-deleted ETSPhaseInData row into a bindable list of clsDRETSPhaseInData objects,
' ordered by year ascending. The parameterless constructor gives an empty list, while the string
' constructor runs one query and adds one object per row. IsETSPhaseInYear queries the table
' directly and ignores the list's contents.
Imports System.Data.SqlClient

Public Class clsDRETSPhaseInDataList
    Inherits System.ComponentModel.BindingList(Of clsDRETSPhaseInData)
    Implements IDisposable

#Region " IDisposable "
    Private disposedValue As Boolean
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    'constructor(s)
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Each row becomes an object from the one-argument clsDRETSPhaseInData constructor, whose
    ''' generated stamp is then overwritten, so every item carries this connection string and stays
    ''' marked valid. An empty connection string leaves the list empty.
    ''' </summary>
    Public Sub New(ByVal nVesselConnectionString As String)
        Dim nClsDRETSPhaseInData As clsDRETSPhaseInData

        If (nVesselConnectionString <> "") Then
            Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(nVesselConnectionString)
            Dim SqlStringPhaseIn As String
            SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_IsDeleted='False'" & _
                " ORDER BY ETSPhaseIn_Year ASC"
            Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)

            Try
                SqlConnectionPhaseIn.Open()
                Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader

                ' Unlike the single-record loaders, this loop has no DBNull checks. ToString turns
                ' null stamps and comments into empty strings, but a null Boolean, Integer or
                ' Single column makes the conversion throw; the Catch then reports it and the
                ' items already added remain.
                While readerPhaseIn.Read
                    nClsDRETSPhaseInData = New clsDRETSPhaseInData(nVesselConnectionString)
                    nClsDRETSPhaseInData.ItemStamp = readerPhaseIn("ETSPhaseIn_ItemStamp").ToString
                    nClsDRETSPhaseInData.IsDeleted = readerPhaseIn("ETSPhaseIn_IsDeleted")
                    nClsDRETSPhaseInData.ETSPhaseInYear = readerPhaseIn("ETSPhaseIn_Year")
                    nClsDRETSPhaseInData.ETSPhaseInScope = readerPhaseIn("ETSPhaseIn_Scope")
                    nClsDRETSPhaseInData.ETSPhaseInComments = readerPhaseIn("ETSPhaseIn_Comments").ToString

                    Add(nClsDRETSPhaseInData)
                End While
                readerPhaseIn.Close()
                SqlConnectionPhaseIn.Close()
            Catch ex As Exception
                SqlConnectionPhaseIn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString _
                    , "clsDRETSPhaseInDataList_New_2" _
                    , MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    'method(s)
    Public Function IsETSPhaseInYear(ByVal nYear As Integer, ByVal nVesselConnectionString As String) As Boolean
        ' Same check as clsDRETSPhaseInData.IsETSPhaseInYear: True when any non-deleted row has
        ' nYear, and False for an empty connection string or after a silently swallowed exception.
        Dim SqlConnectionPhaseIn As New System.Data.SqlClient.SqlConnection(nVesselConnectionString)
        IsETSPhaseInYear = False
        If nVesselConnectionString <> "" Then
            Dim SqlStringPhaseIn As String
            SqlStringPhaseIn = "SELECT * FROM ETSPhaseInData WHERE ETSPhaseIn_Year=" & _
                "@ETSPhaseIn_Year " & _
                "AND ETSPhaseIn_IsDeleted='False'"
            Dim SqlCommandPhaseIn As New SqlCommand(SqlStringPhaseIn, SqlConnectionPhaseIn)
            SqlCommandPhaseIn.Parameters.AddWithValue("@ETSPhaseIn_Year", nYear)
            Try
                SqlConnectionPhaseIn.Open()
                Dim readerPhaseIn As SqlDataReader = SqlCommandPhaseIn.ExecuteReader
                While readerPhaseIn.Read
                    IsETSPhaseInYear = True
                End While
                readerPhaseIn.Close()
                SqlConnectionPhaseIn.Close()
            Catch ex As Exception
                SqlConnectionPhaseIn.Close()
            End Try
        End If
    End Function

End Class
