''' <summary>
''' Carries the outcome of one check: the element tested, a parameter for it, whether it passed, and
''' a message text. The parameterless constructor sets the strings to "" and Passed to False. The
''' four-argument constructor stores its arguments unchanged. Instances are collected in
''' clsTestResultList, a BindingList of this type, so list-bound controls are notified as results
''' are added or removed.
''' </summary>
Public Class clsTestResult

#Region "Variables de Instancia"

  Private _TestElement As String
  Private _TestElementParameter As String

  Private _Passed As Boolean
  Private _Communicate As String
#End Region

#Region "Propiedades"

  Public Property TestElement() As String
    Get
      Return _TestElement
    End Get
    Set(ByVal value As String)
      _TestElement = value
    End Set
  End Property

  Public Property TestElementParameter() As String
    Get
      Return _TestElementParameter
    End Get
    Set(ByVal value As String)
      _TestElementParameter = value
    End Set
  End Property

  Public Property Passed() As Boolean
    Get
      Return _Passed
    End Get
    Set(ByVal value As Boolean)
      _Passed = value
    End Set
  End Property

  Public Property Communicate() As String
    Get
      Return _Communicate
    End Get
    Set(ByVal value As String)
      _Communicate = value
    End Set
  End Property

#End Region

#Region "Constructores"
  Public Sub New()
    _TestElement = ""
    _TestElementParameter = ""
    _Passed = False
    _Communicate = ""
  End Sub

  Public Sub New(nTestElement As String, nTestElementParameter As String, nPassed As Boolean, nCommunicate As String)
    _TestElement = nTestElement
    _TestElementParameter = nTestElementParameter
    _Passed = nPassed
    _Communicate = nCommunicate
  End Sub

#End Region

End Class
