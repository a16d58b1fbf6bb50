' Declares the shared enumerations used for head teach states, plate push corners and approach or
' retract choreography. GetDCCTeachStateDesc and GetDCCTeachStateEnum in ModUtilities translate
' enumHeadDCCTeachStates values to display strings and back.
Option Strict Off
Option Explicit On


''' <summary>
''' Members carry no explicit values, so each one's number is its position from zero, as the
''' trailing comments show. Inserting or reordering a member would shift every later number, so new
''' states go at the end. eHVH_MainPosPressureArray sits at 34, after eBarcodeRead, rather than
''' beside eHVH_Main96DiTi at 3.
''' </summary>
Public Enum enumHeadDCCTeachStates   'DO NOT change the ordinal number
    eZ8StateLower                               '0
    eZ8StateRaise                               '1
    eBulkLower                                  '2
    eHVH_Main96DiTi                             '3
    eLVH_Main96Mandrel                          '4
    eLVH_Main384Mandrel                         '5
    eLVH_Main96Cannula                          '6
    eLVH_Main384Cannula                         '7
    eLVH_Main96Cannula_a                        '8
    eLVH_Main384Cannula_a                       '9
    eLVH_Main3841536Cannula                     '10
    eLVH_MainPosPressureArray                   '11
    eLVH_MainGenericArray1                      '12
    eLVH_MainGenericArray2                      '13
    eLVH_MainGenericArray3                      '14
    eLVH_MainGenericArray4                      '15
    eNL100_Main96Cannula                        '16
    eNL100_Main384Cannula                       '17
    eNL100_MainPosPressureArray                 '18
    eNL100_MainGenericArray1                    '19
    eNL100_MainGenericArray2                    '20
    eNL100_MainGenericArray3                    '21
    eNL100_MainGenericArray4                    '22
    eZ8Shukker                                  '23
    eFrontLoadParkStation                       '24
    eBackLoadParkStation                        '25
    eGripperLower                               '26
    eGripperCenter                              '27
    ePressStation                               '28
    etsNL10_96Cannula                           '29
    etsNL10Mandrel                              '30
    eNTDStateLower                              '31
    eNTDStateRaise                              '32
    eBarcodeRead                                '33
    eHVH_MainPosPressureArray                   '34
    eFrontLoadPPParkStation                     '35
    eBackLoadPPParkStation                      '36
End Enum

''' <summary>
''' Explicit values 0 to 3 name the four plate corners by their well labels, from A1 at the upper
''' left to P24 at the lower right.
''' </summary>
Public Enum enumPlatePushDirections
    eUpperLeftA1 = 0
    eUpperRightA24 = 1
    eLowerLeftP1 = 2
    eLowerRightP24 = 3
End Enum

''' <summary>
''' Approach is 0 and retract is 1, set explicitly so the numbers stay fixed.
''' </summary>
Public Enum enumTypeChoreograph
    eChoreographApproach = 0
    eChoreographRetract = 1
End Enum
