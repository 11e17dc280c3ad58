Option Explicit On
Option Strict On

Module modBits
#Region "Bit Miscellanea"
    ''' <summary>
    ''' Bit must be 0 to 30, because at 31 the mask 2^31 exceeds Integer and CInt throws. For
    ''' example, Value 10 with Bit 1 gives mask 2, and 10 And 2 is 2, so the result is True.
    ''' </summary>
    Public Function ExamineBit(ByVal Value As Integer, ByVal Bit As Byte) As Boolean
        Dim BitMask As Integer

        'Calculates whether the Bit is set in an Integer
        'Expect result True or False

        BitMask = CInt((2 ^ Bit))
        ExamineBit = (Value And BitMask) > 0
    End Function

    ''' <summary>
    ''' Returns bits FromBit through ToBit, moved down to bit 0. For example, Value 180 with FromBit
    ''' 2 and ToBit 5 gives mask 60; 180 And 60 is 52, and 52 divided by 4 is 13. ToBit above 30
    ''' overflows. FromBit above ToBit returns 0.
    ''' </summary>
    Public Function ExtractBits(ByVal Value As Integer, ByVal FromBit As Byte, ByVal ToBit As Byte) As Integer
        'Define local variables.
        Dim Bits As Integer
        Dim TopMask As Integer
        Dim LowMask As Integer
        Dim FullMask As Integer

        'Calculate full mask.
        Bits = CInt((2 ^ (ToBit + 1)) - 1)
        ' Keeps bits FromBit to 30 only, so bit 31 of a negative Value is never returned. Because
        ' the low bits are cleared, the later division is exact.
        TopMask = CInt(2147483647.0# - ((2 ^ FromBit) - 1))
        FullMask = Bits And TopMask

        'Extract the bits.
        ExtractBits = Value And FullMask

        'Shift back to right justification.
        ExtractBits = CInt(ExtractBits / (2 ^ FromBit))
    End Function

#End Region
End Module
