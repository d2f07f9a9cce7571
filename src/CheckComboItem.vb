''' <summary>
''' Pairs a name with an integer value, set either by the two-argument constructor or later through
''' the properties; the parameterless constructor leaves the name Nothing and the value 0.
''' </summary>
Public Class CheckComboItem ' just a wrapper for item.
    Private _val As Integer
    Private _name As String
    Sub New()
    End Sub
    Sub New(ByVal name As String, ByVal val As Integer)
        _name = name
        _val = val
    End Sub

    Public Property Value() As Integer
        Get
            Return _val
        End Get
        Set(ByVal value As Integer)
            _val = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property
    ''' <summary>
    ''' Gives text such as name: 'Red', value: 3 instead of the plain name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return $"name: '{_name}', value: {_val}"
    End Function
End Class
