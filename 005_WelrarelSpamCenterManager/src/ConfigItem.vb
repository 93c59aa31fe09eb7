''' <summary>
''' Holds one key/value pair of strings, set through the two-argument constructor or through the
''' properties after the empty constructor. ToString returns only the key, so anything that shows an
''' item by calling ToString shows its key and not its value.
''' </summary>
Public Class ConfigItem
#Region " PROPERTIES "
    Private _Key As String
    Public Property Key() As String
        Get
            Return _Key
        End Get
        Set(ByVal Value As String)
            _Key = Value
        End Set
    End Property
    Private _Value As String
    Public Property Value() As String
        Get
            Return _Value
        End Get
        Set(ByVal Value As String)
            _Value = Value
        End Set
    End Property
#End Region

#Region " CONSTRUCTORS AND DESTRUCTOR "
    Public Sub New()

    End Sub
    Public Sub New(ByVal Key As String, ByVal Value As String)
        Me.Key = Key
        Me.Value = Value
    End Sub
#End Region

#Region " OVERRIDES "
    Public Overrides Function ToString() As String
        Return Key
    End Function

#End Region
End Class
