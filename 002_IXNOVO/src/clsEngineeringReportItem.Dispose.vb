Imports Microsoft.Win32
Imports System.Data.SqlClient

Partial Public Class clsEngineeringReportItem
    Implements IDisposable

#Region "Fields"
#End Region

#Region "Constructors and destructor"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Holds nothing to release, so disposedValue only makes repeated Dispose calls harmless;
    ''' cleanup of managed members would go inside the disposing branch.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
