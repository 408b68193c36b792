' Loads the DRDocuments-style CII rows of the DRCIIData table into a bindable list of
' clsDRCIIData, one object per row. Only rows not marked deleted are loaded, and they are ordered
' by ascending CII_Year. IsCIIYear checks whether a non-deleted row exists for a given year. Both
' the loading constructor and IsCIIYear open their own SqlConnection from the vessel connection
' string they are given, so the list keeps no connection of its own. The parameterless constructor
' yields an empty list that callers fill themselves.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Public Class clsDRCIIDataList
    Inherits System.ComponentModel.BindingList(Of IXNOVO.clsDRCIIData)
    Implements IDisposable
    Public Sub New()

    End Sub
    Public Sub New(ByVal nVesselConnectionString As String)
        ' An empty connection string skips the query, which leaves the list empty and shows no
        ' message.
        If nVesselConnectionString <> "" Then
            Dim cn_drciidata As New SqlConnection(nVesselConnectionString)
            ' Only rows whose CII_IsDeleted equals 'False' are kept, and ordering by CII_Year puts
            ' the earliest year at index 0.
            Dim cm_drciidata As New SqlCommand("SELECT * FROM DRCIIData WHERE CII_IsDeleted='False' ORDER BY CII_Year ASC", cn_drciidata)
            Try
                cn_drciidata.Open()
                Dim dr_drciidata As SqlDataReader = cm_drciidata.ExecuteReader
                Do While dr_drciidata.Read()
                    ' Each item receives the same connection string, so it can do its own database
                    ' work later.
                    Dim a_drciidata As New clsDRCIIData(nVesselConnectionString)
                    a_drciidata.ItemStamp = dr_drciidata("CII_ItemStamp").ToString
                    a_drciidata.IsDeleted = dr_drciidata("CII_IsDeleted")
                    a_drciidata.CIIYear = dr_drciidata("CII_Year")
                    a_drciidata.CIICapacity = dr_drciidata("CII_Capacity")
                    a_drciidata.CIIRequired = dr_drciidata("CII_Required")
                    a_drciidata.CIITargeted = dr_drciidata("CII_Targeted")
                    a_drciidata.CIID1factor = dr_drciidata("CII_d1_factor")
                    a_drciidata.CIID2factor = dr_drciidata("CII_d2_factor")
                    a_drciidata.CIID3factor = dr_drciidata("CII_d3_factor")
                    a_drciidata.CIID4factor = dr_drciidata("CII_d4_factor")
                    Me.Add(a_drciidata)
                Loop
                dr_drciidata.Close()
                cn_drciidata.Close()
            Catch ex As Exception
                cn_drciidata.Close()
                ' A failure part way through keeps the rows already added and reports the message
                ' in a dialog instead of throwing to the caller, so the list may be only partly
                ' filled.
                XtraMessageBox.Show(ex.Message.ToString, "clsDRCIIDataList_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns True when at least one non-deleted row has CII_Year equal to nYear. An empty
    ''' connection string or any database error gives False with no message, so a False result alone
    ''' does not show that the year is absent.
    ''' </summary>
    Public Function IsCIIYear(ByVal nYear As Integer, ByVal nVesselConnectionString As String) As Boolean
        Dim vs_ConnectionString = nVesselConnectionString
        Dim vr_Exists As Boolean = False
        If vs_ConnectionString <> "" Then
            Dim cn_drciidata As New SqlConnection(vs_ConnectionString)
            Dim cm_drciidata As New SqlCommand("SELECT * FROM DRCIIData WHERE CII_Year=@CII_Year AND CII_IsDeleted='False'", cn_drciidata)
            cm_drciidata.Parameters.AddWithValue("@CII_Year", nYear)
            Try
                cn_drciidata.Open()
                Dim dr_drciidata As SqlDataReader = cm_drciidata.ExecuteReader
                Do While dr_drciidata.Read()
                    vr_Exists = True
                Loop
                dr_drciidata.Close()
                cn_drciidata.Close()
            Catch ex As Exception
                cn_drciidata.Close()
            End Try
        End If
        Return vr_Exists
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are held, so the flag only makes repeated Dispose calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
