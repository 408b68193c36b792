''' <summary>
''' Holds one bunker delivery (delivery note, date, vessel IMO, fuel type and fuel mass) and turns
''' it into one comma-separated log line. Callers set the properties and then call
''' GenerateBunkerLogEntry, which writes BunkerRecord. BunkerRecord is not refreshed when a property
''' changes later, so the method must be called again after any edit. BunkerRecordMatrix holds a
''' header whose five column names follow the same order as the five fields of the record. Dispose
''' only sets a flag and frees nothing.
''' </summary>
Public Class clsMRVBunkerEvent
    Implements IDisposable

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "CLASS PROPERTIES"
    ''' <summary>
    ''' Default header text; keep its column order in step with the field order written by
    ''' GenerateBunkerLogEntry.
    ''' </summary>
    Private _BunkerRecordMatrix As String = "BDN_Number,Bunker_Delivery_Date,IMO,Fuel_Type,Mass"
    Public Property BunkerRecordMatrix As String
        Get
            Return _BunkerRecordMatrix
        End Get
        Set(value As String)
            _BunkerRecordMatrix = value

        End Set
    End Property

    Private _IMO As Integer = 0
    Public Property IMO As Integer
        Get
            Return _IMO
        End Get
        Set(value As Integer)
            _IMO = value
        End Set
    End Property

    Private _BunkerRecord As String = ""
    Public Property BunkerRecord As String
        Get
            Return _BunkerRecord
        End Get
        Set(value As String)
            _BunkerRecord = value
        End Set
    End Property

    Private _BunkerDeliveryNote As String = ""
    Public Property BunkerDeliveryNote As String
        Get
            Return _BunkerDeliveryNote
        End Get
        Set(value As String)
            _BunkerDeliveryNote = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to the day the object is created, so a record built without setting a date still
    ''' carries a valid date.
    ''' </summary>
    Private _BunkerDeliveryDate As Date = Date.Today
    Public Property BunkerDeliveryDate As Date
        Get
            Return _BunkerDeliveryDate
        End Get
        Set(value As Date)
            _BunkerDeliveryDate = value
        End Set
    End Property

    Private _FuelType As String = ""
    Public Property FuelType As String
        Get
            Return _FuelType
        End Get
        Set(value As String)
            _FuelType = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Single, so the three decimals written to the record may show rounding from single
    ''' precision.
    ''' </summary>
    Private _FuelMass As Single = 0F
    Public Property FuelMass As Single
        Get
            Return _FuelMass
        End Get
        Set(value As Single)
            _FuelMass = value
        End Set
    End Property
#End Region

#Region "CLASS METHODS"
    Public Sub New()
        'CONSTRUCTOR
    End Sub

    ''' <summary>
    ''' The record is rebuilt from the current field values on each call and overwrites any earlier
    ''' BunkerRecord.
    ''' </summary>
    Public Sub GenerateBunkerLogEntry()
        ' Commas in the note become dots so the note cannot split into extra columns. The mass
        ' always gets three decimals, and a decimal comma becomes a dot; for example, 12.5 under a
        ' comma-decimal culture formats as "12,500" and is written as "12.500". The date uses the
        ' current culture's short date format.
        _BunkerRecord = _BunkerDeliveryNote.Replace(",", ".") & "," & _BunkerDeliveryDate.ToShortDateString & "," & _IMO.ToString & "," & _FuelType & "," & _FuelMass.ToString("F3").Replace(",", ".")
    End Sub

#End Region


End Class
