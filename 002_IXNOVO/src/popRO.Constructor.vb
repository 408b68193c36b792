Partial Public Class popRO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True at the start of the constructor, before InitializeComponent runs.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    Public flagOpenFrom As String = ""
    Public flagPartNumber As String = ""
    Public flagIsConsumable As Boolean = False

    Public RequisitionOrderItemStampSelected As String = ""
    ''' <summary>
    ''' Starts at -1, which lies outside any zero-based index.
    ''' </summary>
    Public RequisitionOrderItemIndex As Integer = -1

    Private flagSelectedPartItemStamp As String = ""
    Private flagSelectedPartComponentNumber As String = ""


    Public ConsumablesSearchList As New clsPOConsumableList


    ''' <summary>
    ''' Stores the position, vessel, requisition header, open mode and origin on the form, then sets
    ''' flagIsConsumable from the header.
    ''' </summary>
    Public Sub New(ByRef relRequisitionOrderHeaderEdited As clsRORequisitionOrderHeader, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)

        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()


        Me.X = nX
        Me.Y = nY

        Me.flagCanClose = False

        Vessel = relVessel

        Me.RequisitionOrderHeaderEdited = relRequisitionOrderHeaderEdited

        Me.flagOpenMode = relOpenMode
        Me.flagOpenFrom = relOpenFrom
        ' Add any initialization after the InitializeComponent() call.


        If RequisitionOrderHeaderEdited.IsConsumablesOrder Then

            flagIsConsumable = True

        Else

            flagIsConsumable = False

        End If

    End Sub

End Class
