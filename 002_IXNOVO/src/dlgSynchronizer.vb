Imports Newtonsoft.Json
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgSynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, because when disposing
            ' is False other managed objects may already be finalized. The field can be Nothing,
            ' hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its handle and child controls even
            ' if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These public fields hold Nothing, False or 0 until outside code assigns them. Code that
    ''' reads them must allow for the unset values.
    ''' </summary>
    Public VesselsConnectionString As String
    Public flagAutosynchronization As Boolean
    Public flagRowNo As Integer
    Public Synchronizer As clsSynchronizer
    ''' <summary>
    ''' These private strings are Nothing until set.
    ''' </summary>
    Dim flagPBarSelected As String
    Dim flagSynchronizationType As String
    'for splash screen
End Class
