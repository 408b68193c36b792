' Loads every row of the Fuels table into FuelsCollection, a list of clsFuel objects sorted and
' keyed by FuelName. Each row is reloaded through the clsFuel ItemStamp constructor on its own
' connection while the outer reader stays open. When the table is empty, a fixed set of default
' fuels is created and inserted with clsFuel.UpdateNew, so a new database is seeded on first use.
' DisposeMe disposes the contained fuels and drops the collection.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsFuels
    Implements IDisposable
    Public Property ConnectionString As String
    ''' <summary>
    ''' Keys are fuel names, so two rows with the same FuelName cannot both be held; a NULL FuelName
    ''' becomes the empty-string key.
    ''' </summary>
    Public FuelsCollection As New SortedList(Of String, clsFuel)
    Public Sub New(VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        If _ConnectionString <> "" Then
            Dim MyConnection As New SqlConnection(_ConnectionString)
            Dim sql As String = "SELECT * FROM Fuels "
            Dim MyCommand As New SqlCommand(sql, MyConnection)
            Try
                MyConnection.Open()
                Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                ' Reading once before the loop tells an empty table, which triggers seeding, apart
                ' from one that has rows.
                If MyReader.Read Then
                    ' A duplicate FuelName makes Add throw; the Catch below shows the error and
                    ' loading stops, leaving only the fuels added so far.
                    FuelsCollection.Add(MyReader("FuelName").ToString, New clsFuel(MyReader("ItemStamp").ToString, _ConnectionString))
                    Do While MyReader.Read
                        FuelsCollection.Add(MyReader("FuelName").ToString, New clsFuel(MyReader("ItemStamp").ToString, _ConnectionString))
                    Loop
                Else
                    ' Seeds eleven default fuels, each with its fixed coefficient, and inserts
                    ' each one straight away through UpdateNew on a separate connection.
                    FuelsCollection.Add("HSFO 380", New clsFuel("HSFO 380", _ConnectionString, "", 3.114F))
                    FuelsCollection("HSFO 380").UpdateNew()
                    FuelsCollection.Add("LSFO 380", New clsFuel("LSFO 380", _ConnectionString, "", 3.114F))
                    FuelsCollection("LSFO 380").UpdateNew()
                    FuelsCollection.Add("HSFO 180", New clsFuel("HSFO 180", _ConnectionString, "", 3.114F))
                    FuelsCollection("HSFO 180").UpdateNew()
                    FuelsCollection.Add("LSFO 180", New clsFuel("LSFO 180", _ConnectionString, "", 3.114F))
                    FuelsCollection("LSFO 180").UpdateNew()
                    FuelsCollection.Add("MDO", New clsFuel("MDO", _ConnectionString, "", 3.206F))
                    FuelsCollection("MDO").UpdateNew()
                    FuelsCollection.Add("MDO c/b", New clsFuel("MDO c/b", _ConnectionString, "", 3.206F))
                    FuelsCollection("MDO c/b").UpdateNew()
                    FuelsCollection.Add("MGO", New clsFuel("MGO", _ConnectionString, "", 3.206F))
                    FuelsCollection("MGO").UpdateNew()
                    FuelsCollection.Add("01LS 080", New clsFuel("01LS 080", _ConnectionString, "", 3.151F))
                    FuelsCollection("01LS 080").UpdateNew()
                    FuelsCollection.Add("01LS 700", New clsFuel("01LS 700", _ConnectionString, "", 3.114F))
                    FuelsCollection("01LS 700").UpdateNew()
                    FuelsCollection.Add("05LS 080", New clsFuel("05LS 080", _ConnectionString, "", 3.151F))
                    FuelsCollection("05LS 080").UpdateNew()
                    FuelsCollection.Add("05LS 700", New clsFuel("05LS 700", _ConnectionString, "", 3.114F))
                    FuelsCollection("05LS 700").UpdateNew()
                End If
                MyReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                ' The connection is closed here because this Try has no Finally block.
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    Public Sub New(DRItems As clsDRItems)

    End Sub
    Public Sub DisposeMe()
        ' Walks backwards over the entries and disposes each fuel. Afterwards FuelsCollection is
        ' Nothing, so the instance must not be used again.
        For i = FuelsCollection.Count - 1 To 0 Step -1
            FuelsCollection.ElementAt(i).Value.Dispose()
        Next
        FuelsCollection = Nothing
        Me.Dispose()
    End Sub


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
