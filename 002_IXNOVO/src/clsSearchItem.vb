''' <summary>
''' Holds a set of string values that describe one search entry. Each value is a plain read-write
''' property over a private field that starts as an empty string rather than Nothing. No member
''' reads or checks another, so values can be set in any order. Dispose only records that the object
''' was disposed and releases nothing.
''' </summary>
Public Class clsSearchItem
    Implements IDisposable

#Region " IDisposable Support "
    ' Pour détecter les appels redondants

    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' The flag is set even when it is already true, so calling Dispose again changes nothing,
        ' and no other member of the class reads the flag.
        Me.disposedValue = True
    End Sub

    ' Ce code est ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Jetable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


    ''' <summary>
    ''' Every backing field starts as an empty string, so reading a property before any assignment
    ''' gives "" rather than Nothing.
    ''' </summary>
    Private _ItemStamp As String = ""
    Public Property ItemStamp() As String
        Get
            Return Me._ItemStamp
        End Get
        Set(ByVal Value As String)
            Me._ItemStamp = Value
        End Set
    End Property
    Private _Type As String = ""
    Public Property Type() As String
        Get
            Return Me._Type
        End Get
        Set(ByVal Value As String)
            Me._Type = Value
        End Set
    End Property

    Private _Field As String = ""
    Public Property Field() As String
        Get
            Return Me._Field
        End Get
        Set(ByVal Value As String)
            Me._Field = Value
        End Set
    End Property
    Private _ComponentNumber As String = ""
    Public Property ComponentNumber() As String
        Get
            Return Me._ComponentNumber
        End Get
        Set(ByVal Value As String)
            Me._ComponentNumber = Value
        End Set
    End Property
    Private _Number As String = ""
    Public Property Number() As String
        Get
            Return Me._Number
        End Get
        Set(ByVal Value As String)
            Me._Number = Value
        End Set
    End Property
    Private _Title As String = ""
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set(ByVal Value As String)
            Me._Title = Value
        End Set
    End Property


    ''' <summary>
    ''' Takes no arguments and sets nothing, so all properties keep their empty-string initial
    ''' values.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
