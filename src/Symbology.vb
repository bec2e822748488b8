''' <summary>
''' One catalogue entry: a barcode type, whether it is linear or matrix, and its display name.
''' </summary>
Public Class Symbology

    Private _symbology As KnownSymbologies
    Private _typ As SymbologyTyp
    Private _name As String

    Public Sub New(ByVal symbology As KnownSymbologies, ByVal typ As SymbologyTyp, ByVal name As String)
        _symbology = symbology
        _typ = typ
        _name = name
    End Sub

    Public ReadOnly Property Symbology As KnownSymbologies
        Get
            Symbology = _symbology
        End Get
    End Property

    Public ReadOnly Property Typ As SymbologyTyp
        Get
            Typ = _typ
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            Name = _name
        End Get
    End Property
End Class
