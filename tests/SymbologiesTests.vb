''' <summary>
''' Tests of Symbologies: one for each lookup, then the fall-backs to unknown.
''' </summary>
Public Class SymbologiesTests

    ''' <summary>
    ''' Every shared entry is its own type's one entry, and its Name and Typ agree with Name and
    ''' Typ of Symbologies, which keep their own cases and lists apart from the fields.
    ''' </summary>
    <Fact>
    Public Sub EachSharedPropertyGivesItsTypesOneEntry()
        Dim entries = GetType(Symbologies).GetProperties(BindingFlags.Public Or BindingFlags.Static).
            Where(Function(p) p.PropertyType Is GetType(Symbology)).ToArray()
        Assert.Equal([Enum].GetValues(GetType(KnownSymbologies)).Length, entries.Length)
        For Each p In entries
            Dim entry As Symbology = p.GetValue(Nothing)
            Assert.Same(entry, p.GetValue(Nothing))
            Assert.Equal(p.Name, entry.Symbology.ToString())
            Assert.Equal(Symbologies.Name(entry.Symbology), entry.Name)
            Assert.Equal(Symbologies.Typ(entry.Symbology), entry.Typ)
        Next
    End Sub

    <Fact>
    Public Sub NameGivesTheDisplayName()
        Assert.Equal("QR Code", Symbologies.Name(KnownSymbologies.QRCode))
    End Sub

    <Fact>
    Public Sub FromNameGivesTheType()
        Assert.Equal(KnownSymbologies.Code39, Symbologies.fromName("Code 39"))
    End Sub

    <Fact>
    Public Sub FromNameMapsEachDisplayNameBackAndKeepsTheHyphenedNames()
        For Each s As KnownSymbologies In [Enum].GetValues(GetType(KnownSymbologies))
            Assert.Equal(s, Symbologies.fromName(Symbologies.Name(s)))
        Next
        Assert.Equal(KnownSymbologies.EAN13, Symbologies.fromName("EAN-13"))
        Assert.Equal(KnownSymbologies.EAN8, Symbologies.fromName("EAN-8"))
        Assert.Equal(KnownSymbologies.ITF14, Symbologies.fromName("ITF-14"))
    End Sub

    <Fact>
    Public Sub TypTellsLinearFromMatrix()
        Assert.Equal(SymbologyTyp.Bar1D, Symbologies.Typ(KnownSymbologies.Code39))
        Assert.Equal(SymbologyTyp.Bar2D, Symbologies.Typ(KnownSymbologies.QRCode))
        Assert.Equal(SymbologyTyp.unknown, Symbologies.Typ(KnownSymbologies.unknown))
    End Sub

    <Fact>
    Public Sub WhatIsNotKnownGivesUnknown()
        Assert.Equal("unknown", Symbologies.Name(CType(99, KnownSymbologies)))
        Assert.Equal(SymbologyTyp.unknown, Symbologies.Typ(CType(99, KnownSymbologies)))
        Assert.Equal(KnownSymbologies.unknown, Symbologies.fromName("nothing"))
        Assert.Equal(KnownSymbologies.unknown, Symbologies.fromName(""))
    End Sub
End Class
