' Keeps the header control's data properties; setting DRIsSelected recolours the control, and
' setting DRIsEdited switches DRStatusView between Edit and View and then calls procSetUpView.
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class ctrlDRHeader
    Inherits System.Windows.Forms.UserControl


#Region "PROPERTIES"
    Public Property DRItemStamp As String
    Public Property DRNumber As String
    Public Property DRDate As Date
    ''' <summary>
    ''' Auto-implemented, so its hidden backing field is _DRStatusView, which the DRIsEdited setter
    ''' writes directly.
    ''' </summary>
    Public Property DRStatusView As String
    Public Property DRIsSelected As Boolean
        Set(value As Boolean)
            ' Create a parameter and initialize with the expected param .
            Dim isTemp As Boolean = True
            ' Set the value.
            _DRIsSelected = value
            ' True paints the ActiveCaption colour and False the normal Control colour; this is
            ' reapplied on every assignment, even an unchanged one.
            If _DRIsSelected = isTemp Then
                Me.BackColor = SystemColors.ActiveCaption
            Else
                Me.BackColor = SystemColors.Control
            End If

        End Set
        Get
            Return _DRIsSelected
        End Get
    End Property
    Public Property DRIsLoadingData As Boolean
    Public Property DROwnerPrefix As String
    Public Property DROwnerAccessLevel As String
    Public Property DRIsEdited As Boolean
        Set(value As Boolean)

            ' Create a parameter and initialize with the expected param .
            Dim isTemp As Boolean = True
            ' Set the value.
            _DRIsEdited = value
            If _DRIsEdited = isTemp Then

                ' The status is stored before procSetUpView is called, so that call already sees
                ' the new value.
                _DRStatusView = "Edit"
                procSetUpView()

            Else

                _DRStatusView = "View"
                procSetUpView()

            End If


        End Set
        Get
            Return _DRIsEdited
        End Get
    End Property

    Public Property DRIsCompleted As Boolean
    Public Property DRLocation As String
    Public Property DRDatabaseConnectionString As String
    Public Property DRVesselIMONo As String

#End Region


End Class
