' Declares the LNS interop enumerations for timer steps, type-spec object kinds, upgrade
' requirements and results, and transceiver identifiers; each is Short-backed and reserves -1 as
' its Invalid member.
Option Explicit On
Option Strict On

Namespace Interop

''' <summary>
''' Ordinals 0 to 15 are contiguous, and the name suffixes grow alternately by ×1.5 and ×4/3 per
''' step, e.g. 0128 → 0192 → 0256.
''' </summary>
Public Enum LnsConstTimer2 As Short
    lnsTimer2Invalid = -1
    lnsTimer2_0128 = 0 'comparable to 128 ms
    lnsTimer2_0192 = 1
    lnsTimer2_0256 = 2
    lnsTimer2_0384 = 3
    lnsTimer2_0512 = 4
    lnsTimer2_0768 = 5
    lnsTimer2_1024 = 6
    lnsTimer2_1536 = 7
    lnsTimer2_2048 = 8
    lnsTimer2_3072 = 9
    lnsTimer2_4096 = 10
    lnsTimer2_6144 = 11
    lnsTimer2_8192 = 12
    lnsTimer2_12288 = 13
    lnsTimer2_16384 = 14
    lnsTimer2_24576 = 15
End Enum

Public Enum LnsConstTypeSpecObjectType As Short
    lnsTypeSpecInvalid = -1
    lnsTypeSpecNv = 0
    lnsTypeSpecCp = 1
End Enum

Public Enum LnsConstUpgradeRequirement As Short
    lnsUgReqInvalid = -1
    lnsUgReqNotRequired = 0
    lnsUgReqProgramIdMismatch = 1
    ''' <summary>
    ''' Shares -1 with lnsUgReqInvalid, so the two compare equal at runtime and cannot be told
    ''' apart.
    ''' </summary>
    lnsUgReqError = -1
End Enum

Public Enum LnsConstUpgradeResult As Short
    lnsUgResInvalid = -1
    lcaUgResSuccess = 0
    lcaUgResNotRequired = 1
End Enum

''' <summary>
''' Values are not contiguous; a cast of an unlisted number such as 2 yields a value that
''' Enum.IsDefined reports as undefined.
''' </summary>
Public Enum LnsConstTransceiverId As Short
    lnsXcvrInvalid = -1
    lnsXcvrTP_XF_78 = 1
    lnsXcvrTP_XF_1250 = 3
    lnsXcvrTP_FT_10 = 4
    lnsXcvrTP_RS485_39 = 5
    lnsXcvrRF_10 = 7
    lnsXcvrPL_10 = 9
    lnsXcvrTP_RS485_625 = 10
    lnsXcvrTP_RS485_1250 = 11
    lnsXcvrTP_RS485_78 = 12
    lnsXcvrPL_20A_LOW = 14
    lnsXcvrPL_20A = 15
    lnsXcvrPL_20C = 16
    lnsXcvrPL_20N = 17
    lnsXcvrPL_30 = 18
    lnsXcvrFO_10 = 24
    lnsXcvrIP_10L = 25
    lnsXcvrIP_10W = 26
    lnsXcvrDC_78 = 27
    lnsXcvrDC_625 = 28
    lnsXcvrDC_1250 = 29
    lnsXcvrCustom = 30
End Enum

End Namespace
