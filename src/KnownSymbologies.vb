''' <summary>
''' Lists the barcode symbologies. Unknown is declared first, so it has value zero and is the
''' default.
''' </summary>
Public Enum KnownSymbologies
    unknown
    Codabar
    Code128
    Code39
    DataMatrix
    EAN13
    EAN8
    GS1DataMatrix
    GS1128
    ITF
    ITF14
    QRCode
    UPCA
    Pharmacode
    MaxiCode
    AztecCode
    DotCode
    GS1QRCode
    GS1DataBar
End Enum
