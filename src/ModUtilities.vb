Option Strict Off
Option Explicit On
Imports MileVia.Maestro.MaestroInterfaces.enumDCCs

'Start of unused code *********************************************************************************
Module ModUtilities
    '=========================================================================
    ' PROCEDURE:        GetDCCEnum
    '
    ' DESCRIPTION:      Converts the Software's Hardware Object designation 
    '                   to a DCC unique (or DCC Driver internal) Enum value
    '               
    ' INPUT:            A string
    '
    ' RETURNS:          DCC Enum Value
    '
    ' PARAMETERS:
    '
    ' GLOBALS:          none
    '
    ' NOTES:            
    '
    ' ERROR HANDLING:   none
    '
    ' REVISION HISTORY: 
    ' 08-14-01   Initial Revision
    ' 11-18-05   Chg: As "Gantry"
    '=========================================================================
    Public Function GetDCCEnum(ByRef strDesignation As String) As MaestroInterfaces.enumDCCs
        ' Each listed designation maps to one member; any other text, including an empty string,
        ' falls through to Case Else.
        Select Case strDesignation
            Case "L1-BulkReagent" : Return L1_BulkReagent
            Case "L2-BulkReagent" : Return L2_BulkReagent
            Case "L3-BulkReagent" : Return L3_BulkReagent
            Case "L4-BulkReagent" : Return L4_BulkReagent
            Case "R1-BulkReagent" : Return R1_BulkReagent
            Case "R2-BulkReagent" : Return R2_BulkReagent
            Case "Z-8" : Return Z8
            Case "IOBox" : Return IOBox
            Case "MainArray" : Return MainArray
            Case "Left-Gripper" : Return eGripper_Left
            Case "Right-Gripper" : Return eGripper_Right
            Case "Gantry" : Return eGantry
            Case "Barcode" : Return Barcode
            Case "Excel" : Return Excel
            Case "PosPressure" : Return ePosPressure
            Case "TwisterII1" : Return eTwisterII1
            Case "TwisterII2" : Return eTwisterII2
            Case "Incubator" : Return eIncubator
            Case "MDCReader" : Return eMDCReader
            Case Else
                ' -1 is not a member listed here. Option Strict Off lets it convert to the enum,
                ' so callers must test for -1 before treating the result as a device.
                Return -1
        End Select
    End Function

    '=========================================================================
    ' PROCEDURE:        GetDCCTeachState
    '
    ' DESCRIPTION:      Returns the State machine for any DCC that is Teachable.
    '                   (PI/O, MainArray, Bulk, Z8, Gripper)
    '               
    ' INPUT:            Any Header Teach State
    '
    ' RETURNS: 
    '
    ' PARAMETERS:
    '
    ' GLOBALS:          none
    '
    ' NOTES:            
    '
    ' ERROR HANDLING:   none
    '
    ' REVISION HISTORY: 
    ' 03-27-01   Initial Revision
    '=========================================================================
    Public Function GetDCCTeachStateDesc(ByRef eTeachState As enumHeadDCCTeachStates) As String
        ' Several states return the same text "Lower", so the text alone does not tell which state
        ' produced it.
        Select Case eTeachState
            Case enumHeadDCCTeachStates.eZ8StateLower : Return "Lower"
            Case enumHeadDCCTeachStates.eZ8StateRaise : Return "Raise"
            Case enumHeadDCCTeachStates.eBulkLower : Return "Lower"
            Case enumHeadDCCTeachStates.eHVH_Main96DiTi : Return ("HVH-96 Disposable Tips")
            Case enumHeadDCCTeachStates.eHVH_MainPosPressureArray : Return ("HVH-Plate Filtration Manifold")
            Case enumHeadDCCTeachStates.eLVH_Main96Mandrel : Return ("LVH-96 Disposable Tips")
            Case enumHeadDCCTeachStates.eLVH_Main384Mandrel : Return ("LVH-384 Disposable Tips")
            Case enumHeadDCCTeachStates.eLVH_Main96Cannula : Return ("LVH-96 Cannula")
            Case enumHeadDCCTeachStates.eLVH_Main384Cannula : Return ("LVH-384 Cannula")
                'ALL variations of LVH_Main3841536Cannula ark "LVH-384/1536 Cannula"
            Case enumHeadDCCTeachStates.eLVH_Main96Cannula_a : Return ("LVH-96 Cannula-a")
            Case enumHeadDCCTeachStates.eLVH_Main384Cannula_a : Return ("LVH-384 Cannula-a")
            Case enumHeadDCCTeachStates.eLVH_Main3841536Cannula : Return ("LVH-384/1536 Cannula")
            Case enumHeadDCCTeachStates.eLVH_MainPosPressureArray : Return ("LVH-Plate Filtration Manifold")
            Case enumHeadDCCTeachStates.eLVH_MainGenericArray1 : Return ("LVH-Generic Array1")
            Case enumHeadDCCTeachStates.eLVH_MainGenericArray2 : Return ("LVH-Generic Array2")
            Case enumHeadDCCTeachStates.eLVH_MainGenericArray3 : Return ("LVH-Generic Array3")
            Case enumHeadDCCTeachStates.eLVH_MainGenericArray4 : Return ("LVH-Generic Array4")
            Case enumHeadDCCTeachStates.eNL100_Main96Cannula : Return ("NL100-Array96")
            Case enumHeadDCCTeachStates.eNL100_Main384Cannula : Return ("NL100-Array384")
            Case enumHeadDCCTeachStates.eNL100_MainPosPressureArray : Return ("NL100-Plate Filtration Manifold")
            Case enumHeadDCCTeachStates.eNL100_MainGenericArray1 : Return ("NL100-GenericArray1")
            Case enumHeadDCCTeachStates.eNL100_MainGenericArray2 : Return ("NL100-GenericArray2")
            Case enumHeadDCCTeachStates.eNL100_MainGenericArray3 : Return ("NL100-GenericArray3")
            Case enumHeadDCCTeachStates.eNL100_MainGenericArray4 : Return ("NL100-GenericArray4")
            Case enumHeadDCCTeachStates.eZ8Shukker : Return "Z8Shukker"
            Case enumHeadDCCTeachStates.eFrontLoadParkStation : Return "FrontLoadParkingStation"
            Case enumHeadDCCTeachStates.eBackLoadParkStation : Return "BackLoadParkingStation"
            Case enumHeadDCCTeachStates.eGripperLower : Return "Lower"
            Case enumHeadDCCTeachStates.eGripperCenter : Return "Center"
            Case enumHeadDCCTeachStates.ePressStation : Return "PressStation"
            Case enumHeadDCCTeachStates.eBarcodeRead : Return "BarcodeRead"
            Case enumHeadDCCTeachStates.eFrontLoadPPParkStation : Return "FrontLoadPPParkingStation"
            Case enumHeadDCCTeachStates.eBackLoadPPParkStation : Return "BackLoadPPParkingStation"
            ' States 29 to 32 (etsNL10_96Cannula, etsNL10Mandrel, eNTDStateLower, eNTDStateRaise)
            ' have no case above and end here, as does any number outside the enum.
            Case Else : Throw New Exception("Unknown Teach State")
        End Select
    End Function

    '=========================================================================
    ' PROCEDURE:        GetDCCTeachState
    '
    ' DESCRIPTION:      Returns the State machine for any DCC that is Teachable.
    '                   (PI/O, MainArray, Bulk, Z8, Gripper)
    '               
    ' INPUT:            Any Header Teach State
    '
    ' RETURNS: 
    '
    ' PARAMETERS:
    '
    ' GLOBALS:          none
    '
    ' NOTES:            
    '
    ' ERROR HANDLING:   none
    '
    ' REVISION HISTORY: 
    ' 16 Aug 11  [A.98]   Corrected the typo of the states, that are typed when adding
    '                     hardware. eHVH_Main3841536Cannula ==> eHVH_MainPosPressureArray
    '=========================================================================
    Public Function GetDCCTeachStateEnum(ByRef strDesc As String) As enumHeadDCCTeachStates
        ' nRetVal starts at 0, so a string that matches no case returns eZ8StateLower rather than
        ' raising an error.
        Dim nRetVal As enumHeadDCCTeachStates
        Select Case strDesc
            Case "Lower" : nRetVal = enumHeadDCCTeachStates.eZ8StateLower
            Case "Raise" : nRetVal = enumHeadDCCTeachStates.eZ8StateRaise
            Case "Lower" : nRetVal = enumHeadDCCTeachStates.eBulkLower
            Case "HVH-96 Disposable Tips" : nRetVal = enumHeadDCCTeachStates.eHVH_Main96DiTi
            Case "HVH-Plate Filtration Manifold" : nRetVal = enumHeadDCCTeachStates.eHVH_MainPosPressureArray
            Case "LVH-96 Disposable Tips" : nRetVal = enumHeadDCCTeachStates.eLVH_Main96Mandrel
            Case "LVH-384 Disposable Tips" : nRetVal = enumHeadDCCTeachStates.eLVH_Main384Mandrel
            Case "LVH-96 Cannula" : nRetVal = enumHeadDCCTeachStates.eLVH_Main96Cannula
            Case "LVH-384 Cannula" : nRetVal = enumHeadDCCTeachStates.eLVH_Main384Cannula
            Case "LVH-96 Cannula-a" : nRetVal = enumHeadDCCTeachStates.eLVH_Main96Cannula_a
            Case "LVH-384 Cannula-a" : nRetVal = enumHeadDCCTeachStates.eLVH_Main384Cannula_a
                'ALL variations of LVH_Main3841536Cannula ark "LVH-384/1536 Cannula"
            Case "LVH-384/1536 Cannula" : nRetVal = enumHeadDCCTeachStates.eLVH_Main3841536Cannula
            Case "LVH-Plate Filtration Manifold" : nRetVal = enumHeadDCCTeachStates.eLVH_MainPosPressureArray
            Case "LVH-Generic Array1" : nRetVal = enumHeadDCCTeachStates.eLVH_MainGenericArray1
            Case "LVH-Generic Array2" : nRetVal = enumHeadDCCTeachStates.eLVH_MainGenericArray2
            Case "LVH-Generic Array3" : nRetVal = enumHeadDCCTeachStates.eLVH_MainGenericArray3
            Case "LVH-Generic Array4" : nRetVal = enumHeadDCCTeachStates.eLVH_MainGenericArray4
            Case "NL100-Array96" : nRetVal = enumHeadDCCTeachStates.eNL100_Main96Cannula
            Case "NL100-Array384" : nRetVal = enumHeadDCCTeachStates.eNL100_Main384Cannula
            Case "NL100-Plate Filtration Manifold" : nRetVal = enumHeadDCCTeachStates.eNL100_MainPosPressureArray
            Case "NL100-GenericArray1" : nRetVal = enumHeadDCCTeachStates.eNL100_MainGenericArray1
            Case "NL100-GenericArray2" : nRetVal = enumHeadDCCTeachStates.eNL100_MainGenericArray2
            Case "NL100-GenericArray3" : nRetVal = enumHeadDCCTeachStates.eNL100_MainGenericArray3
            Case "NL100-GenericArray4" : nRetVal = enumHeadDCCTeachStates.eNL100_MainGenericArray4
            Case "Z8Shukker" : nRetVal = enumHeadDCCTeachStates.eZ8Shukker
            Case "FrontLoadParkingStation" : nRetVal = enumHeadDCCTeachStates.eFrontLoadParkStation
            Case "BackLoadParkingStation" : nRetVal = enumHeadDCCTeachStates.eBackLoadParkStation
            Case "Lower" : nRetVal = enumHeadDCCTeachStates.eGripperLower
            Case "Center" : nRetVal = enumHeadDCCTeachStates.eGripperCenter
            Case "PressStation" : nRetVal = enumHeadDCCTeachStates.ePressStation
            Case "BarcodeRead" : nRetVal = enumHeadDCCTeachStates.eBarcodeRead
            Case "FrontLoadPPParkingStation" : nRetVal = enumHeadDCCTeachStates.eFrontLoadPPParkStation
            Case "BackLoadPPParkingStation" : nRetVal = enumHeadDCCTeachStates.eBackLoadPPParkStation
        End Select
        Return nRetVal
    End Function

    '=========================================================================
    ' PROCEDURE:        GetNameFromRowColumn
    '
    ' DESCRIPTION:      Returns a string containing the alphanumeric 
    '                   well name specified by the nRow,nCol pairs
    '               
    ' INPUT:            any integer pair
    '
    ' RETURNS:          well name string
    '
    ' PARAMETERS:
    '
    ' GLOBALS:          none
    '
    ' NOTES:            
    '
    ' ERROR HANDLING:   none
    '
    ' REVISION HISTORY: 
    ' 03/19/2015 Initial Revision
    ' 03/20/2015 issue#300,changed source code to handle a maximum of 26 rows
    '            since a extended plate (Microplates: 24 Well Flat
    '            Bottom 80.3mm x 127.8mm; 18.1mm x 12.6mm Actual Wells)
    '            cannot be handled for now.
    '                   
    '=========================================================================
    Public Function GetNameFromRowColumn(ByRef nRow As Short, ByRef nCol As Short)
        ' Rows 1 to 26 become letters A to Z, and the column is appended as plain digits. Example:
        ' nRow 2, nCol 12 gives "B12". Rows above 26 give characters past Z. The function has no
        ' As clause, so it returns the string as an Object.
        GetNameFromRowColumn = Chr(nRow - 1 + Asc("A")) & nCol
    End Function

    '=========================================================================
    ' PROCEDURE:        GetRowColumnFromName
    '
    ' DESCRIPTION:      given an alphanumeric position string fills in 
    '                   the row,column integer pair
    '
    ' INPUT:            Well position name (string)
    '
    ' RETURNS:          nRow,nCol pair
    '
    ' PARAMETERS:
    '
    ' GLOBALS:          none
    '
    ' NOTES:            
    '
    ' ERROR HANDLING:   none
    '
    ' REVISION HISTORY: 
    ' 03/19/2015 Initial Revision
    ' 03/20/2015 issue#300,changed source code to handle a maximum of 26 rows
    '            since a extended plate (Microplates: 24 Well Flat
    '            Bottom 80.3mm x 127.8mm; 18.1mm x 12.6mm Actual Wells)
    '            cannot be handled for now.    
    '=========================================================================
    Public Sub GetRowColumnFromName(ByRef strName As String, ByRef nRow As Short, ByRef nCol As Short)
        ' Only the first character is the row, counted from A = 1. Example: "B12" gives nRow 2,
        ' nCol 12. A lowercase letter gives a row above 26, and an empty name makes Asc raise an
        ' error.
        nRow = Asc(Left(strName, 1)) - Asc("A") + 1
        ' Everything after the first character must parse as a Short, so a two-letter row such as
        ' "AA1" makes CShort fail.
        nCol = CShort(Mid(strName, 2))
    End Sub

    '=========================================================================
    ' PROCEDURE:        ReplaceString
    '
    ' DESCRIPTION:      Searches Source for Find and if found returns Source with
    '                   Find replaced by Replace
    ' INPUT:            any valid strings
    '
    ' RETURNS:          returns string of undetermined length
    '
    ' PARAMETERS:
    '
    ' GLOBALS:          none
    '
    ' NOTES:            
    '
    ' ERROR HANDLING:   none
    '
    ' REVISION HISTORY: 
    ' 05-04-01   Initial Revision
    '=========================================================================
    Public Function ReplaceString(ByVal Source As String, ByVal Find As String, ByVal Replace As String) As String
        ' Any runtime error below is skipped, and the function returns strSource as it stood at
        ' that point.
        On Error Resume Next
        Dim nIndex As Integer
        Dim strLeft As String
        Dim strRight As String
        Dim strSource As String
        strSource = Source
        'this takes care of replacement where replace is part of find
        nIndex = InStr(1, strSource, Find)
        While nIndex > 0
            ' This converts the match position into the count of characters kept on the left.
            ' Example: Source "xxABy", Find "AB", Replace "Q": InStr gives 3, nIndex 2, strLeft
            ' "xx", strRight takes 5 - 2 - 2 = 1 character "y", and the result is "xxQy".
            nIndex = nIndex - 1
            strLeft = Microsoft.VisualBasic.Left(strSource, nIndex)
            strRight = Microsoft.VisualBasic.Right(strSource, Len(strSource) - nIndex - Len(Find))
            strSource = strLeft & Replace & strRight
            ' Search again, after the text just put in
            nIndex = InStr(nIndex + Len(Replace) + 1, strSource, Find)
        End While
        ReplaceString = strSource

    End Function

    '=========================================================================
    ' PROCEDURE:        GetNegativeValue
    '
    ' DESCRIPTION:      Returns the negative version of value passed in.
    '
    ' INPUT:               5 - Returns -5
    '                  -2.5 - Returns  2.5
    '
    ' RETURNS: 
    '
    ' PARAMETERS:
    '
    ' GLOBALS:          none
    '
    ' NOTES:            
    '
    ' ERROR HANDLING:   none
    '
    ' REVISION HISTORY: 
    ' 12-12-02   Initial Revision
    '=========================================================================
    Public Function GetNegativeValue(ByRef sngValue As Single) As Single
        ' v - 2v equals -v. Example: 5 - 10 = -5, and -2.5 - (-5) = 2.5.
        Return sngValue - (sngValue * 2)
    End Function
End Module
'End of unused code ***********************************************************************************
