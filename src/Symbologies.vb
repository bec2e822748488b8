''' <summary>
''' Keeps one shared Symbology object for each KnownSymbologies member, builds them once in shared
''' field initialisers, and exposes them through read-only shared properties. Name maps an enum
''' value to the Name of its object. fromName maps a string back to the enum and also accepts some
''' hyphenated spellings. Typ reports the dimension of a value from its own table. Each of the three
''' functions is a Select Case that falls back to unknown when nothing matches, so adding a
''' symbology needs an enum member, a field, a property and a case in all three functions.
''' </summary>
Public NotInheritable Class Symbologies

    ''' <summary>
    ''' Each field pairs an enum value with a dimension and a name string. Several literal cases in
    ''' fromName repeat these strings, and the case lists in Typ repeat the dimensions, so an edit
    ''' here must be copied there. The fields are not ReadOnly, but no code in this class reassigns
    ''' them.
    ''' </summary>
    Private Shared _codabar As Symbology = New Symbology(KnownSymbologies.Codabar, SymbologyTyp.Bar1D, "Codabar")
    Private Shared _code39 As Symbology = New Symbology(KnownSymbologies.Code39, SymbologyTyp.Bar1D, "Code 39")
    Private Shared _code128 As Symbology = New Symbology(KnownSymbologies.Code128, SymbologyTyp.Bar1D, "Code 128")
    Private Shared _datamatrix As Symbology = New Symbology(KnownSymbologies.DataMatrix, SymbologyTyp.Bar2D, "Data Matrix")
    Private Shared _ean13 As Symbology = New Symbology(KnownSymbologies.EAN13, SymbologyTyp.Bar1D, "EAN 13")
    Private Shared _ean8 As Symbology = New Symbology(KnownSymbologies.EAN8, SymbologyTyp.Bar1D, "EAN 8")
    Private Shared _gs1datamatrix As Symbology = New Symbology(KnownSymbologies.GS1DataMatrix, SymbologyTyp.Bar2D, "GS1 Data Matrix")
    Private Shared _gs1128 As Symbology = New Symbology(KnownSymbologies.GS1128, SymbologyTyp.Bar1D, "GS1-128")
    Private Shared _itf As Symbology = New Symbology(KnownSymbologies.ITF, SymbologyTyp.Bar1D, "ITF")
    Private Shared _itf14 As Symbology = New Symbology(KnownSymbologies.ITF14, SymbologyTyp.Bar1D, "ITF 14")
    Private Shared _qrcode As Symbology = New Symbology(KnownSymbologies.QRCode, SymbologyTyp.Bar2D, "QR Code")
    Private Shared _upca As Symbology = New Symbology(KnownSymbologies.UPCA, SymbologyTyp.Bar1D, "UPC-A")
    Private Shared _pharmacode As Symbology = New Symbology(KnownSymbologies.Pharmacode, SymbologyTyp.Bar1D, "Pharmacode")
    Private Shared _maxicode As Symbology = New Symbology(KnownSymbologies.MaxiCode, SymbologyTyp.Bar2D, "MaxiCode")
    Private Shared _azteccode As Symbology = New Symbology(KnownSymbologies.AztecCode, SymbologyTyp.Bar2D, "Aztec-Code")
    Private Shared _dotcode As Symbology = New Symbology(KnownSymbologies.DotCode, SymbologyTyp.Bar2D, "DotCode")
    Private Shared _gs1qrcode As Symbology = New Symbology(KnownSymbologies.GS1QRCode, SymbologyTyp.Bar2D, "GS1 QR Code")
    Private Shared _gs1databar As Symbology = New Symbology(KnownSymbologies.GS1DataBar, SymbologyTyp.Bar1D, "GS1 DataBar")
    ''' <summary>
    ''' This is the fallback object. Name returns its name for unmatched values, and fromName checks
    ''' its name first.
    ''' </summary>
    Private Shared _unknown As Symbology = New Symbology(KnownSymbologies.unknown, SymbologyTyp.unknown, "unknown")

    ''' <summary>
    ''' Every call returns the same shared object. The getter assigns to the property name, which is
    ''' the implicit return variable in VB, and every property below follows this pattern.
    ''' </summary>
    Public Shared ReadOnly Property Codabar As Symbology
        Get
            Codabar = _codabar
        End Get
    End Property

    Public Shared ReadOnly Property Code128 As Symbology
        Get
            Code128 = _code128
        End Get
    End Property

    Public Shared ReadOnly Property Code39 As Symbology
        Get
            Code39 = _code39
        End Get
    End Property

    Public Shared ReadOnly Property DataMatrix As Symbology
        Get
            DataMatrix = _datamatrix
        End Get
    End Property

    Public Shared ReadOnly Property EAN13 As Symbology
        Get
            EAN13 = _ean13
        End Get
    End Property

    Public Shared ReadOnly Property EAN8 As Symbology
        Get
            EAN8 = _ean8
        End Get
    End Property

    Public Shared ReadOnly Property GS1DataMatrix As Symbology
        Get
            GS1DataMatrix = _gs1datamatrix
        End Get
    End Property

    Public Shared ReadOnly Property GS1128 As Symbology
        Get
            GS1128 = _gs1128
        End Get
    End Property

    Public Shared ReadOnly Property ITF As Symbology
        Get
            ITF = _itf
        End Get
    End Property

    Public Shared ReadOnly Property ITF14 As Symbology
        Get
            ITF14 = _itf14
        End Get
    End Property

    Public Shared ReadOnly Property QRCode As Symbology
        Get
            QRCode = _qrcode
        End Get
    End Property

    Public Shared ReadOnly Property UPCA As Symbology
        Get
            UPCA = _upca
        End Get
    End Property

    Public Shared ReadOnly Property Pharmacode As Symbology
        Get
            Pharmacode = _pharmacode
        End Get
    End Property

    Public Shared ReadOnly Property MaxiCode As Symbology
        Get
            MaxiCode = _maxicode
        End Get
    End Property

    Public Shared ReadOnly Property AztecCode As Symbology
        Get
            AztecCode = _azteccode
        End Get
    End Property

    Public Shared ReadOnly Property DotCode As Symbology
        Get
            DotCode = _dotcode
        End Get
    End Property

    Public Shared ReadOnly Property GS1QRCode As Symbology
        Get
            GS1QRCode = _gs1qrcode
        End Get
    End Property

    Public Shared ReadOnly Property GS1DataBar As Symbology
        Get
            GS1DataBar = _gs1databar
        End Get
    End Property

    ''' <summary>
    ''' This is the same object whose name Name falls back to and which fromName tests before any
    ''' other case.
    ''' </summary>
    Public Shared ReadOnly Property unknown As Symbology
        Get
            unknown = _unknown
        End Get
    End Property


    ''' <summary>
    ''' Uses one explicit case per enum member rather than a lookup table. For example,
    ''' KnownSymbologies.ITF14 selects _itf14 and returns that object's Name.
    ''' </summary>
    Public Shared Function Name(ByVal s As KnownSymbologies) As String

        Select Case s
            Case KnownSymbologies.unknown
                Name = _unknown.Name
            Case KnownSymbologies.Codabar
                Name = _codabar.Name
            Case KnownSymbologies.Code128
                Name = _code128.Name
            Case KnownSymbologies.Code39
                Name = _code39.Name
            Case KnownSymbologies.DataMatrix
                Name = _datamatrix.Name
            Case KnownSymbologies.EAN13
                Name = _ean13.Name
            Case KnownSymbologies.EAN8
                Name = _ean8.Name
            Case KnownSymbologies.GS1DataMatrix
                Name = _gs1datamatrix.Name
            Case KnownSymbologies.GS1128
                Name = _gs1128.Name
            Case KnownSymbologies.ITF
                Name = _itf.Name
            Case KnownSymbologies.ITF14
                Name = _itf14.Name
            Case KnownSymbologies.QRCode
                Name = _qrcode.Name
            Case KnownSymbologies.UPCA
                Name = _upca.Name
            Case KnownSymbologies.Pharmacode
                Name = _pharmacode.Name
            Case KnownSymbologies.MaxiCode
                Name = _maxicode.Name
            Case KnownSymbologies.AztecCode
                Name = _azteccode.Name
            Case KnownSymbologies.DotCode
                Name = _dotcode.Name
            Case KnownSymbologies.GS1QRCode
                Name = _gs1qrcode.Name
            Case KnownSymbologies.GS1DataBar
                Name = _gs1databar.Name
            ' Only an integer cast into the enum that matches no member gets here, such as
            ' CType(99, KnownSymbologies). It returns the unknown name instead of throwing.
            Case Else
                Name = _unknown.Name
        End Select

    End Function

    ''' <summary>
    ''' Does the reverse of Name. It compares the string against the cases in order and returns the
    ''' first match. Inside this body the parameter Name hides the shared function Name, so Name
    ''' here means the string.
    ''' </summary>
    Public Shared Function fromName(Name As String) As KnownSymbologies

        Select Case Name
            ' Because this case is tested first, the unknown object's name maps to unknown, the
            ' same result Case Else gives.
            Case _unknown.Name
                fromName = KnownSymbologies.unknown
            ' These literal cases must stay equal to the strings in the field initialisers, or an
            ' edited name would stop mapping back. Cases that read an object's Name keep up with
            ' edits on their own.
            Case "Codabar"
                fromName = KnownSymbologies.Codabar
            Case "Code 128"       ' Strichcode Code 128
                fromName = KnownSymbologies.Code128
            Case "Code 39"        ' Strichcode Code 39
                fromName = KnownSymbologies.Code39
            Case "Data Matrix"
                fromName = KnownSymbologies.DataMatrix
            ' Accepts both the hyphenated literal and whatever _ean13.Name returns, so "EAN-13"
            ' and the object's own name both give EAN13. EAN-8 and ITF-14 below follow the same
            ' two-spelling pattern.
            Case "EAN-13", _ean13.Name
                fromName = KnownSymbologies.EAN13
            Case "EAN-8", _ean8.Name
                fromName = KnownSymbologies.EAN8
            Case _gs1datamatrix.Name
                fromName = KnownSymbologies.GS1DataMatrix
            Case "GS1-128"
                fromName = KnownSymbologies.GS1128
            Case "ITF"
                fromName = KnownSymbologies.ITF
            Case "ITF-14", _itf14.Name
                fromName = KnownSymbologies.ITF14
            Case _qrcode.Name
                fromName = KnownSymbologies.QRCode
            Case "UPC-A"
                fromName = KnownSymbologies.UPCA
            Case "Pharmacode"
                fromName = KnownSymbologies.Pharmacode
            Case _maxicode.Name
                fromName = KnownSymbologies.MaxiCode
            Case _azteccode.Name
                fromName = KnownSymbologies.AztecCode
            Case _dotcode.Name
                fromName = KnownSymbologies.DotCode
            Case _gs1qrcode.Name
                fromName = KnownSymbologies.GS1QRCode
            Case _gs1databar.Name
                fromName = KnownSymbologies.GS1DataBar
            ' Any other string gives unknown rather than an error, so a caller cannot tell an
            ' unrecognised name from the name of unknown itself.
            Case Else
                fromName = KnownSymbologies.unknown
        End Select

    End Function

    ''' <summary>
    ''' Classifies with its own case lists instead of asking the shared objects, so these lists must
    ''' agree with the SymbologyTyp each field was built with. They currently match member for
    ''' member: eleven one-dimensional and seven two-dimensional.
    ''' </summary>
    Public Shared Function Typ(ByVal s As KnownSymbologies) As SymbologyTyp

        Select Case s

            Case KnownSymbologies.unknown
                Typ = SymbologyTyp.unknown

            Case KnownSymbologies.Codabar,
                 KnownSymbologies.Code39,
                 KnownSymbologies.Code128,
                 KnownSymbologies.EAN13,
                 KnownSymbologies.EAN8,
                 KnownSymbologies.GS1128,
                 KnownSymbologies.ITF,
                 KnownSymbologies.ITF14,
                 KnownSymbologies.UPCA,
                 KnownSymbologies.Pharmacode,
                 KnownSymbologies.GS1DataBar

                Typ = SymbologyTyp.Bar1D

            Case KnownSymbologies.DataMatrix,
                 KnownSymbologies.QRCode,
                 KnownSymbologies.MaxiCode,
                 KnownSymbologies.AztecCode,
                 KnownSymbologies.DotCode,
                 KnownSymbologies.GS1DataMatrix,
                 KnownSymbologies.GS1QRCode

                Typ = SymbologyTyp.Bar2D

            ' Only integer values outside the enum reach here. Unknown itself is handled above and
            ' gets the same result.
            Case Else
                Typ = SymbologyTyp.unknown
        End Select

    End Function
End Class
