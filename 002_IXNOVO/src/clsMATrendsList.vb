' Loads non-deleted MATrends rows into a bindable list of clsMATrends. It reads either every such
' row or only those tied to one advanced report stamp, and in both cases sorts them by trend
' title. After copying a row's columns, each item runs its own GetAdvancedReportDataByItemStamp
' before being added, so that call happens once per row while this reader is still open. IsTrend
' separately checks for a non-deleted trend at a given page and cell, and it reports False both
' when none exists and when the query fails.
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class clsMATrendsList : Inherits BindingList(Of clsMATrends) : Implements IDisposable

    'INSTRUCTIONS
    'No special treatment needed - Actual Disposing Code will be skipped if disposedValue=True

#Region "Parameters"

    Private disposedValue As Boolean 'disposedValue will always start with the value False

#End Region

#Region "Constructors"

#End Region

#Region "Methoden"

    'MA.Trends
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Reads every non-deleted trend. An empty connection string leaves the list empty without any
    ''' message.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(DatabaseConnectionString)
            Dim SQLQuery As String = "SELECT * FROM MATrends WHERE MAB_IsDeleted='False' ORDER BY MAB_TrendTitle ASC"
            Dim SQLCommand As New SqlCommand(SQLQuery, SQLConnection)

            Try
                SQLConnection.Open()
                Dim Reader As SqlDataReader = SQLCommand.ExecuteReader
                While Reader.Read
                    'clsMATrends einlesen
                    Dim MAT As New clsMATrends(DatabaseConnectionString)
                    MAT.ItemStamp = Reader.Item("MAB_ItemStamp").ToString
                    MAT.IsDeleted = CBool(Reader.Item("MAB_IsDeleted"))
                    MAT.AdvancedReportItemStamp = Reader.Item("MAB_AdvancedReportItemStamp").ToString
                    MAT.IsInternal = CBool(Reader.Item("MAB_IsInternal"))
                    MAT.TrendTitle = Reader.Item("MAB_TrendTitle").ToString
                    MAT.TrendDescription = Reader.Item("MAB_TrendDescription").ToString
                    MAT.TrendPointPage = Reader.Item("MAB_TrendPointPage").ToString
                    MAT.TrendPointCell = Reader.Item("MAB_TrendPointCell").ToString
                    MAT.TrendUnitTitle = Reader.Item("MAB_TrendUnitTitle").ToString
                    ' Runs for each row after ItemStamp and AdvancedReportItemStamp are set, so a
                    ' list of N trends triggers N of these calls during construction.
                    MAT.GetAdvancedReportDataByItemStamp()
                    'In Liste einfügen
                    Me.Add(MAT)
                End While
                Reader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
                ' Shows the error and keeps only the trends added before the failing row; a
                ' failure inside GetAdvancedReportDataByItemStamp that reaches this point also
                ' ends the load here.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Both the stamp and the connection string must be non-empty, otherwise the list stays empty.
    ''' Only trends whose MAB_AdvancedReportItemStamp equals the given stamp are read.
    ''' </summary>
    Public Sub New(ByVal AdvancedReportItemStamp As String, ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" And AdvancedReportItemStamp <> "" Then
            Dim SQLConnection As New SqlConnection(DatabaseConnectionString)
            Dim SQLQuery As String = "SELECT * FROM MATrends WHERE MAB_AdvancedReportItemStamp=@MAB_AdvancedReportItemStamp AND MAB_IsDeleted='False' ORDER BY MAB_TrendTitle ASC"
            Dim SQLCommand As New SqlCommand(SQLQuery, SQLConnection)
            SQLCommand.Parameters.AddWithValue("@MAB_AdvancedReportItemStamp", AdvancedReportItemStamp)

            Try
                SQLConnection.Open()
                Dim Reader As SqlDataReader = SQLCommand.ExecuteReader
                While Reader.Read
                    'clsMATrends einlesen
                    Dim MAT As New clsMATrends(DatabaseConnectionString)
                    MAT.ItemStamp = Reader.Item("MAB_ItemStamp").ToString
                    MAT.IsDeleted = CBool(Reader.Item("MAB_IsDeleted"))
                    MAT.AdvancedReportItemStamp = Reader.Item("MAB_AdvancedReportItemStamp").ToString
                    MAT.IsInternal = CBool(Reader.Item("MAB_IsInternal"))
                    MAT.TrendTitle = Reader.Item("MAB_TrendTitle").ToString
                    MAT.TrendDescription = Reader.Item("MAB_TrendDescription").ToString
                    MAT.TrendPointPage = Reader.Item("MAB_TrendPointPage").ToString
                    MAT.TrendPointCell = Reader.Item("MAB_TrendPointCell").ToString
                    MAT.TrendUnitTitle = Reader.Item("MAB_TrendUnitTitle").ToString
                    ' Same per-row follow-up call as in the other loading constructor.
                    MAT.GetAdvancedReportDataByItemStamp()
                    'In Liste einfügen
                    Me.Add(MAT)
                End While
                Reader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one non-deleted trend matches both TrendPointPage and
    ''' TrendPointCell. An empty connection string, no match and any database error all return
    ''' False, so the caller cannot tell them apart.
    ''' </summary>
    Public Function IsTrend(ByVal TrendPointPage As String, ByVal TrendPointCell As String, ByVal DatabaseConnectionString As String) As Boolean
        Dim DBCS As String = DatabaseConnectionString
        Dim YesNo As Boolean = False
        If DBCS <> "" Then
            Dim SQLConnection As New SqlConnection(DBCS)
            Dim SQLQuery As String = "SELECT * FROM MATrends WHERE MAB_TrendPointPage=@MAB_TrendPointPage AND MAB_TrendPointCell=@MAB_TrendPointCell AND MAB_IsDeleted='False'"
            Dim SQLCommand As New SqlCommand(SQLQuery, SQLConnection)
            SQLCommand.Parameters.AddWithValue("@MAB_TrendPointPage", TrendPointPage)
            SQLCommand.Parameters.AddWithValue("@MAB_TrendPointCell", TrendPointCell)
            Try
                SQLConnection.Open()
                'Existenz eines vergleichbaren MATrend prüfen
                Dim Reader As SqlDataReader
                Reader = SQLCommand.ExecuteReader
                ' Every matching row is read; the result is already settled by the first one.
                While Reader.Read
                    YesNo = True
                End While
                Reader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                ' The exception is swallowed, and YesNo keeps False unless a matching row was read
                ' before the failure.
                SQLConnection.Close()
            End Try
        End If
        Return YesNo
    End Function

#End Region

#Region "IDisposable Support"

    ''' <summary>
    ''' Disposing releases nothing and leaves the loaded trends in the list.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in Dispose(ByVal disposing As Boolean) weiter oben ein.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
