''' <summary>
''' Manufacturer ids as they stand in a program id (LnsLonMarkObject.ManufacturerCode); Evrilor's
''' devices carry program ids 9FFFAD...
''' </summary>
Public Enum LnsConstManufacturerCodes As Integer
    Unknown = 0
    Evrilor = &HFFFAD
End Enum
