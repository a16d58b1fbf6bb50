''' <summary>
''' Holds the shared string keys and coordinates that the rest of the program compares against.
''' These are choreography step names, head, tool and station state names, hardware object names,
''' deck grid teach positions, data tags and error codes. Nothing here runs and every value is a
''' compile-time constant, so changing a string changes what any comparison or lookup elsewhere
''' matches. Hardware object names are built by joining a side designator, a separator and a device
''' type. The deck teach constants are built from one shared Z plus a per-row X and a per-column Y,
''' so editing a base constant moves every value derived from it.
''' </summary>
Module ModConstants
    ''' <summary>
    ''' Choreography step names, used as string values. Loading an array has separate front and back
    ''' approaches but one shared retract, while parking has one approach and separate front and
    ''' back retracts; the PP variants below follow the same split.
    ''' </summary>
    Public Const CHOREOGRAPH_LOADARRAY_FRONTAPPROACH As String = "LoadArray_FrontApproach"
    Public Const CHOREOGRAPH_LOADARRAY_BACKAPPROACH As String = "LoadArray_BackApproach"
    Public Const CHOREOGRAPH_LOADARRAY_RETRACT As String = "LoadArray_Retract"
    Public Const CHOREOGRAPH_PARKARRAY_APPROACH As String = "ParkArray_Approach"
    Public Const CHOREOGRAPH_PARKARRAY_FRONTRETRACT As String = "ParkArray_FrontRetract"
    Public Const CHOREOGRAPH_PARKARRAY_BACKRETRACT As String = "ParkArray_BackRetract"
    Public Const CHOREOGRAPH_LOADTIPS_APPROACH As String = "LoadTips_Approach"
    Public Const CHOREOGRAPH_LOADTIPS_RETRACT As String = "LoadTips_Retract"
    ''' <summary>
    ''' Tip ejection has its own approach and retract for the main array and for the Z8 unit, so
    ''' there are four names here rather than one pair.
    ''' </summary>
    Public Const CHOREOGRAPH_EJECTTIPS_MAINARRAY_APPROACH As String = "EjectTips_MainArrayApproach"
    Public Const CHOREOGRAPH_EJECTTIPS_Z8_APPROACH As String = "EjectTips_Z8Approach"
    Public Const CHOREOGRAPH_EJECTTIPS_MAINARRAY_RETRACT As String = "EjectTips_MainArrayRetract"
    Public Const CHOREOGRAPH_EJECTTIPS_Z8_RETRACT As String = "EjectTips_Z8Retract"
    ''' <summary>
    ''' The constant names here say LVHFRONTPS and LVHREARPS, but the values read
    ''' LoadTips_LVHFront... and LoadTips_LVHRear...; anything matching on text sees the value, not
    ''' the constant name.
    ''' </summary>
    Public Const CHOREOGRAPH_LVHFRONTPS_LOADTIPS_APPROACH As String = "LoadTips_LVHFrontApproach"
    Public Const CHOREOGRAPH_LVHFRONTPS_LOADTIPS_RETRACT As String = "LoadTips_LVHFrontRetract"
    Public Const CHOREOGRAPH_LVHREARPS_LOADTIPS_APPROACH As String = "LoadTips_LVHRearApproach"
    Public Const CHOREOGRAPH_LVHREARPS_LOADTIPS_RETRACT As String = "LoadTips_LVHRearRetract"
    ''' <summary>
    ''' Generic approach and retract pair, kept apart from the named sequences above.
    ''' </summary>
    Public Const CHOREOGRAPH_DEFAULT_APPROACH As String = "Default_Approach"
    Public Const CHOREOGRAPH_DEFAULT_RETRACT As String = "Default_Retract"
    Public Const CHOREOGRAPH_LOADPPARRAY_FRONTAPPROACH As String = "LoadPPArray_FrontApproach"
    Public Const CHOREOGRAPH_LOADPPARRAY_BACKAPPROACH As String = "LoadPPArray_BackApproach"
    Public Const CHOREOGRAPH_LOADPPARRAY_RETRACT As String = "LoadPPArray_Retract"
    Public Const CHOREOGRAPH_PARKPPARRAY_APPROACH As String = "ParkPPArray_Approach"
    Public Const CHOREOGRAPH_PARKPPARRAY_FRONTRETRACT As String = "ParkPPArray_FrontRetract"
    Public Const CHOREOGRAPH_PARKPPARRAY_BACKRETRACT As String = "ParkPPArray_BackRetract"
    ''' <summary>
    ''' Snap-on and eject each have a base name plus Lower and Raise sub-step names, formed by
    ''' appending the word to the base; for example, LoadPPArray_SnapOn becomes
    ''' LoadPPArray_SnapOnLower.
    ''' </summary>
    Public Const CHOREOGRAPH_LOADPPARRAY_SNAPON As String = "LoadPPArray_SnapOn"
    Public Const CHOREOGRAPH_LOADPPARRAY_SNAPONLOWER As String = "LoadPPArray_SnapOnLower"
    Public Const CHOREOGRAPH_LOADPPARRAY_SNAPONRAISE As String = "LoadPPArray_SnapOnRaise"
    Public Const CHOREOGRAPH_PARKPPARRAY_EJECT As String = "ParkPPArray_Eject"
    Public Const CHOREOGRAPH_PARKPPARRAY_EJECTLOWER As String = "ParkPPArray_EjectLower"
    Public Const CHOREOGRAPH_PARKPPARRAY_EJECTRAISE As String = "ParkPPArray_EjectRaise"
    ''' <summary>
    ''' Several state constants share one value. STATE_LOWER, STATE_Z8LOWER, STATE_BULKLOWER and
    ''' STATE_GRIPPERLOWER are all "Lower", and the Raise and Center constants pair up the same way.
    ''' A string comparison therefore cannot tell which of them produced a value; the difference has
    ''' to come from context, such as which object is being moved.
    ''' </summary>
    Public Const STATE_LOWER As String = "Lower"
    Public Const STATE_RAISE As String = "Raise"
    Public Const STATE_CENTER As String = "Center"
    Public Const STATE_Z8LOWER As String = "Lower"
    Public Const STATE_Z8RAISE As String = "Raise"
    Public Const STATE_BULKLOWER As String = "Lower"
    Public Const STATE_BULKRAISE As String = "Raise"
    ''' <summary>
    ''' Tool and array state names in a compact form. The _2 constants below hold a longer, readable
    ''' label for most of the same keys; for example, STATE_LVH96MANDREL is "LVH-Mandrel96" while
    ''' STATE_LVH96MANDREL_2 is "LVH-96 Disposable Tips".
    ''' </summary>
    Public Const STATE_HVH96TIPS As String = "HVH-Tips96"
    Public Const STATE_LVH96MANDREL As String = "LVH-Mandrel96"
    Public Const STATE_LVH384MANDREL As String = "LVH-Mandrel384"
    Public Const STATE_LVH96ARRAY As String = "LVH-Array96"
    Public Const STATE_LVH384ARRAY As String = "LVH-Array384"
    Public Const STATE_LVH96ARRAY_A As String = "LVH-Array96-A"
    Public Const STATE_LVH384ARRAY_A As String = "LVH-Array384-A"
    Public Const STATE_LVH3841536ARRAY As String = "LVH-Array3841536"
    Public Const STATE_LVHPOSPRESSARRAY As String = "LVH-PosPresArray"
    Public Const STATE_LVHGENERICARRAY1 As String = "LVH-GenericArray1"
    Public Const STATE_LVHGENERICARRAY2 As String = "LVH-GenericArray2"
    Public Const STATE_LVHGENERICARRAY3 As String = "LVH-GenericArray3"
    Public Const STATE_LVHGENERICARRAY4 As String = "LVH-GenericArray4"
    ''' <summary>
    ''' Readable labels, paired with the compact names above by constant name alone. Nothing in this
    ''' module maps one form to the other, so code that accepts both has to check each.
    ''' STATE_HVHPOSPRESSARRAY_2 has no compact counterpart.
    ''' </summary>
    Public Const STATE_HVH96TIPS_2 As String = "HVH-96 Disposable Tips"
    Public Const STATE_HVHPOSPRESSARRAY_2 As String = "HVH-Plate Filtration Manifold"
    Public Const STATE_LVH96MANDREL_2 As String = "LVH-96 Disposable Tips"
    Public Const STATE_LVH384MANDREL_2 As String = "LVH-384 Disposable Tips"
    Public Const STATE_LVH96ARRAY_2 As String = "LVH-96 Cannula"
    Public Const STATE_LVH384ARRAY_2 As String = "LVH-384 Cannula"
    Public Const STATE_LVH96ARRAY_A_2 As String = "LVH-96 Cannula-a"
    Public Const STATE_LVH384ARRAY_A_2 As String = "LVH-384 Cannula-a"
    Public Const STATE_LVH3841536ARRAY_2 As String = "LVH-384/1536 Cannula"
    Public Const STATE_LVHPOSPRESSARRAY_2 As String = "LVH-Plate Filtration Manifold"
    Public Const STATE_LVHGENERICARRAY1_2 As String = "LVH-Generic Array1"
    Public Const STATE_LVHGENERICARRAY2_2 As String = "LVH-Generic Array2"
    Public Const STATE_LVHGENERICARRAY3_2 As String = "LVH-Generic Array3"
    Public Const STATE_LVHGENERICARRAY4_2 As String = "LVH-Generic Array4"
    ''' <summary>
    ''' NL100 states come in a single set: the generic arrays use the compact form, while the
    ''' filtration manifold uses the readable label.
    ''' </summary>
    Public Const STATE_NL10096ARRAY As String = "NL100-Array96"
    Public Const STATE_NL100384ARRAY As String = "NL100-Array384"
    Public Const STATE_NL100POSPRESSARRAY As String = "NL100-Plate Filtration Manifold"
    Public Const STATE_NL100GENERICARRAY1 As String = "NL100-GenericArray1"
    Public Const STATE_NL100GENERICARRAY2 As String = "NL100-GenericArray2"
    Public Const STATE_NL100GENERICARRAY3 As String = "NL100-GenericArray3"
    Public Const STATE_NL100GENERICARRAY4 As String = "NL100-GenericArray4"
    ''' <summary>
    ''' Location states for parking and other fixed stations, separate from the tool states above;
    ''' the PP parking stations at the end of this block follow the same FrontLoad/BackLoad naming.
    ''' </summary>
    Public Const STATE_MAINFRONTLOADPARKSTATION As String = "FrontLoadParkingStation"
    Public Const STATE_MAINBACKLOADPARKSTATION As String = "BackLoadParkingStation"
    Public Const STATE_Z8SHUKKER As String = "Z8Shukker"
    Public Const STATE_PRESSSTATION As String = "PressStation"
    Public Const STATE_GRIPPERLOWER As String = "Lower"
    Public Const STATE_GRIPPERRAISE As String = "Raise"
    Public Const STATE_GRIPPERCENTER As String = "Center"
    Public Const STATE_BARCODEREAD As String = "BarcodeRead"
    Public Const STATE_MAINFRONTLOADPPPARKSTATION As String = "FrontLoadPPParkingStation"
    Public Const STATE_MAINBACKLOADPPPARKSTATION As String = "BackLoadPPParkingStation"

    ''' <summary>
    ''' Fixed station coordinates as X, Y, Z triples. Z8 lower and raise share X, differ by 1 in Y
    ''' (-131.75 to -132.75) and differ by 70 in Z (40.98 to -29.02).
    ''' </summary>
    Public Const TEACH_Z8LOWER_X As Double = -21.55
    Public Const TEACH_Z8LOWER_Y As Double = -131.75
    Public Const TEACH_Z8LOWER_Z As Double = 40.98
    Public Const TEACH_Z8RAISE_X As Double = -21.55
    Public Const TEACH_Z8RAISE_Y As Double = -132.75
    Public Const TEACH_Z8RAISE_Z As Double = -29.02
    Public Const TEACH_Z8SHUKKER_X As Double = 79.45
    Public Const TEACH_Z8SHUKKER_Y As Double = 319.25
    Public Const TEACH_Z8SHUKKER_Z As Double = 8.48
    ''' <summary>
    ''' Bulk dispenser lower positions, one triple per side position. L2 to L4 share X -2.7 and step
    ''' in Y from -104.3 to -118.3, while L1 uses a different X of -26.55.
    ''' </summary>
    Public Const TEACH_L1BULKLOWER_X As Double = -26.55
    Public Const TEACH_L1BULKLOWER_Y As Double = -120.25
    Public Const TEACH_L1BULKLOWER_Z As Double = 18.98
    Public Const TEACH_L2BULKLOWER_X As Double = -2.7
    Public Const TEACH_L2BULKLOWER_Y As Double = -104.3
    Public Const TEACH_L2BULKLOWER_Z As Double = 16.18
    Public Const TEACH_L3BULKLOWER_X As Double = -2.7
    Public Const TEACH_L3BULKLOWER_Y As Double = -110.3
    Public Const TEACH_L3BULKLOWER_Z As Double = 22.18
    Public Const TEACH_L4BULKLOWER_X As Double = -2.7
    Public Const TEACH_L4BULKLOWER_Y As Double = -118.3
    Public Const TEACH_L4BULKLOWER_Z As Double = 22.18
    ''' <summary>
    ''' The right-side bulk positions sit at positive Y (170.25 and 178.18), whereas every left
    ''' position above is negative.
    ''' </summary>
    Public Const TEACH_R1BULKLOWER_X As Double = -2.7
    Public Const TEACH_R1BULKLOWER_Y As Double = 170.25
    Public Const TEACH_R1BULKLOWER_Z As Double = 16.18
    Public Const TEACH_R2BULKLOWER_X As Double = -2.7
    Public Const TEACH_R2BULKLOWER_Y As Double = 178.18
    Public Const TEACH_R2BULKLOWER_Z As Double = 16.18
    ''' <summary>
    ''' Each gripper's lower and center positions share X and Y and differ only in Z, 49.48 against
    ''' -1.52, a travel of 51; the left and right grippers differ only in Y.
    ''' </summary>
    Public Const TEACH_LGRIPPERLOWER_X As Double = -24.55
    Public Const TEACH_LGRIPPERLOWER_Y As Double = -96.3
    Public Const TEACH_LGRIPPERLOWER_Z As Double = 49.48
    Public Const TEACH_LGRIPPERCENTER_X As Double = -24.55
    Public Const TEACH_LGRIPPERCENTER_Y As Double = -96.3
    Public Const TEACH_LGRIPPERCENTER_Z As Double = -1.52
    Public Const TEACH_RGRIPPERLOWER_X As Double = -24.55
    Public Const TEACH_RGRIPPERLOWER_Y As Double = 114.25
    Public Const TEACH_RGRIPPERLOWER_Z As Double = 49.48
    Public Const TEACH_RGRIPPERCENTER_X As Double = -24.55
    Public Const TEACH_RGRIPPERCENTER_Y As Double = 114.25
    Public Const TEACH_RGRIPPERCENTER_Z As Double = -1.52
    ''' <summary>
    ''' Press station triple, standalone and not derived from the deck grid below.
    ''' </summary>
    Public Const TEACH_PRESSSTATION_X As Double = 50.75
    Public Const TEACH_PRESSSTATION_Y As Double = -335.35
    Public Const TEACH_PRESSSTATION_Z As Double = 55.87


    ''' <summary>
    ''' Device type names and side designators, which are combined below into per-position object
    ''' names.
    ''' </summary>
    Public Const SYRINGEBULKDISPENSER As String = "BulkReagent"
    Public Const PUMPBULKDISPENSER As String = "BulkReagentPeristaltic"
    Public Const BULKREAGENTDISPENSER As String = "BulkDispenser1ul"
    Public Const NTD As String = "NanoLiterTransfer"
    Public Const RIGHTFIRST As String = "R1"
    Public Const RIGHTSECOND As String = "R2"
    Public Const LEFTFIRST As String = "L1"
    Public Const LEFTSECOND As String = "L2"
    Public Const LEFTTHIRD As String = "L3"
    Public Const LEFTFOURTH As String = "L4"
    ''' <summary>
    ''' Separator between designator and device type in composed object names. The same character
    ''' also appears inside names such as "Z-8", "Left-Gripper" and the state labels, so its
    ''' presence alone does not mark a composed name.
    ''' </summary>
    Public Const DCC_DESIGNATION_SEPERATOR As String = "-"

    ''' <summary>
    ''' Each composed name is designator, separator, then device type; for example, LEFTFIRST &amp;
    ''' "-" &amp; SYRINGEBULKDISPENSER gives "L1-BulkReagent". Changing any base constant renames
    ''' all six entries in its block.
    ''' </summary>
    Public Const L1SYRINGEBULKBULKDISPENSER_OBJECT As String = LEFTFIRST & DCC_DESIGNATION_SEPERATOR & SYRINGEBULKDISPENSER
    Public Const L2SYRINGEBULKBULKDISPENSER_OBJECT As String = LEFTSECOND & DCC_DESIGNATION_SEPERATOR & SYRINGEBULKDISPENSER
    Public Const L3SYRINGEBULKBULKDISPENSER_OBJECT As String = LEFTTHIRD & DCC_DESIGNATION_SEPERATOR & SYRINGEBULKDISPENSER
    Public Const L4SYRINGEBULKBULKDISPENSER_OBJECT As String = LEFTFOURTH & DCC_DESIGNATION_SEPERATOR & SYRINGEBULKDISPENSER
    Public Const R1SYRINGEBULKBULKDISPENSER_OBJECT As String = RIGHTFIRST & DCC_DESIGNATION_SEPERATOR & SYRINGEBULKDISPENSER
    Public Const R2SYRINGEBULKBULKDISPENSER_OBJECT As String = RIGHTSECOND & DCC_DESIGNATION_SEPERATOR & SYRINGEBULKDISPENSER

    ''' <summary>
    ''' The same six positions for the peristaltic type, for example "R2-BulkReagentPeristaltic".
    ''' </summary>
    Public Const L1PUMPBULKBULKDISPENSER_OBJECT As String = LEFTFIRST & DCC_DESIGNATION_SEPERATOR & PUMPBULKDISPENSER
    Public Const L2PUMPBULKBULKDISPENSER_OBJECT As String = LEFTSECOND & DCC_DESIGNATION_SEPERATOR & PUMPBULKDISPENSER
    Public Const L3PUMPBULKBULKDISPENSER_OBJECT As String = LEFTTHIRD & DCC_DESIGNATION_SEPERATOR & PUMPBULKDISPENSER
    Public Const L4PUMPBULKBULKDISPENSER_OBJECT As String = LEFTFOURTH & DCC_DESIGNATION_SEPERATOR & PUMPBULKDISPENSER
    Public Const R1PUMPBULKBULKDISPENSER_OBJECT As String = RIGHTFIRST & DCC_DESIGNATION_SEPERATOR & PUMPBULKDISPENSER
    Public Const R2PUMPBULKBULKDISPENSER_OBJECT As String = RIGHTSECOND & DCC_DESIGNATION_SEPERATOR & PUMPBULKDISPENSER

    ''' <summary>
    ''' The same six positions again for the 1ul dispenser type, for example "L3-BulkDispenser1ul".
    ''' </summary>
    Public Const L1BULKREAGENTDISPENSER_OBJECT As String = LEFTFIRST & DCC_DESIGNATION_SEPERATOR & BULKREAGENTDISPENSER
    Public Const L2BULKREAGENTDISPENSER_OBJECT As String = LEFTSECOND & DCC_DESIGNATION_SEPERATOR & BULKREAGENTDISPENSER
    Public Const L3BULKREAGENTDISPENSER_OBJECT As String = LEFTTHIRD & DCC_DESIGNATION_SEPERATOR & BULKREAGENTDISPENSER
    Public Const L4BULKREAGENTDISPENSER_OBJECT As String = LEFTFOURTH & DCC_DESIGNATION_SEPERATOR & BULKREAGENTDISPENSER
    Public Const R1BULKREAGENTDISPENSER_OBJECT As String = RIGHTFIRST & DCC_DESIGNATION_SEPERATOR & BULKREAGENTDISPENSER
    Public Const R2BULKREAGENTDISPENSER_OBJECT As String = RIGHTSECOND & DCC_DESIGNATION_SEPERATOR & BULKREAGENTDISPENSER

    ''' <summary>
    ''' Only the first position on each side gets a nanoliter transfer object, giving
    ''' "L1-NanoLiterTransfer" and "R1-NanoLiterTransfer", even though the constant names drop the
    ''' digit.
    ''' </summary>
    Public Const LNTD_OBJECT As String = LEFTFIRST & DCC_DESIGNATION_SEPERATOR & NTD
    Public Const RNTD_OBJECT As String = RIGHTFIRST & DCC_DESIGNATION_SEPERATOR & NTD

    ''' <summary>
    ''' Fixed object names that do not follow the designator composition above.
    ''' </summary>
    Public Const Z8_OBJECT As String = "Z-8"
    Public Const DIGITALIOBOARD_OBJECT As String = "IOBox"
    Public Const MAIN_ARRAY_OBJECT As String = "MainArray"
    Public Const LEFTGRIPPER_OBJECT As String = "Left-Gripper"
    Public Const RIGHTGRIPPER_OBJECT As String = "Right-Gripper"
    Public Const GANTRY_OBJECT As String = "Gantry"
    Public Const BARCODE_OBJECT As String = "Barcode"
    Public Const POSPRESSURE_OBJECT As String = "PosPressure"
    Public Const EXCEL_OBJECT As String = "Excel"
    Public Const JETWASH1_OBJECT As String = "JetWash1"
    Public Const JETWASH2_OBJECT As String = "JetWash2"
    Public Const TWISTERII1_OBJECT As String = "TwisterII1"
    Public Const TWISTERII2_OBJECT As String = "TwisterII2"
    Public Const INCUBATOR_OBJECT As String = "Incubator"
    Public Const MDCREADER_OBJECT As String = "MDCReader"

    ''' <summary>
    ''' Deck positions form a 4 by 6 grid, rows A to D and columns 0 to 5, for 24 names in all; each
    ''' has a teach triple below built from its row and column.
    ''' </summary>
    Public Const DK_FIRM_DECKPOSITION_A0 As String = "A0"
    Public Const DK_FIRM_DECKPOSITION_A1 As String = "A1"
    Public Const DK_FIRM_DECKPOSITION_A2 As String = "A2"
    Public Const DK_FIRM_DECKPOSITION_A3 As String = "A3"
    Public Const DK_FIRM_DECKPOSITION_A4 As String = "A4"
    Public Const DK_FIRM_DECKPOSITION_A5 As String = "A5"
    Public Const DK_FIRM_DECKPOSITION_B0 As String = "B0"
    Public Const DK_FIRM_DECKPOSITION_B1 As String = "B1"
    Public Const DK_FIRM_DECKPOSITION_B2 As String = "B2"
    Public Const DK_FIRM_DECKPOSITION_B3 As String = "B3"
    Public Const DK_FIRM_DECKPOSITION_B4 As String = "B4"
    Public Const DK_FIRM_DECKPOSITION_B5 As String = "B5"
    Public Const DK_FIRM_DECKPOSITION_C0 As String = "C0"
    Public Const DK_FIRM_DECKPOSITION_C1 As String = "C1"
    Public Const DK_FIRM_DECKPOSITION_C2 As String = "C2"
    Public Const DK_FIRM_DECKPOSITION_C3 As String = "C3"
    Public Const DK_FIRM_DECKPOSITION_C4 As String = "C4"
    Public Const DK_FIRM_DECKPOSITION_C5 As String = "C5"
    Public Const DK_FIRM_DECKPOSITION_D0 As String = "D0"
    Public Const DK_FIRM_DECKPOSITION_D1 As String = "D1"
    Public Const DK_FIRM_DECKPOSITION_D2 As String = "D2"
    Public Const DK_FIRM_DECKPOSITION_D3 As String = "D3"
    Public Const DK_FIRM_DECKPOSITION_D4 As String = "D4"
    Public Const DK_FIRM_DECKPOSITION_D5 As String = "D5"

    ''' <summary>
    ''' Separate D3 coordinates that differ from the grid-derived D3 teach values below (-1 and 316)
    ''' by 0.45 in X and 0.25 in Y. Which pair a caller reads decides the actual target.
    ''' </summary>
    Public Const TEACH_D3_X As Double = -1.45
    Public Const TEACH_D3_Y As Double = 315.75

    ''' <summary>
    ''' Grid base values: one Z for every deck position, one X per row and one Y per column. Some
    ''' are Short and widen to Double where they are assigned, so only whole numbers fit those.
    ''' </summary>
    Public Const TEACH_Z As Short = -99
    ''' <summary>
    ''' Row X values fall by roughly 100 per row, from 300.5 for row A to -1 for row D.
    ''' </summary>
    Public Const TEACH_ROWA_X As Double = 300.5
    Public Const TEACH_ROWB_X As Double = 200.68
    Public Const TEACH_ROWC_X As Double = 99.3
    Public Const TEACH_ROWD_X As Short = -1
    Public Const TEACH_COL0_Y As Short = 747
    ''' <summary>
    ''' Computed as 747 - 144 = 603. Successive column Ys fall by about 143 to 144 each, from 747 at
    ''' column 0 to about 28.9 at column 5.
    ''' </summary>
    Public Const TEACH_COL1_Y As Double = 747 - 144
    Public Const TEACH_COL2_Y As Double = 459.2
    Public Const TEACH_COL3_Y As Short = 316
    Public Const TEACH_COL4_Y As Double = 172.2
    Public Const TEACH_COL5_Y As Double = 28.899999999999977

    ''' <summary>
    ''' Each position's triple is its row X, its column Y and the shared TEACH_Z; for example, B3
    ''' resolves to X 200.68, Y 316, Z -99. Editing a row base moves the six positions in that row,
    ''' and editing a column base moves the four in that column. The Z constants stay Short to match
    ''' TEACH_Z.
    ''' </summary>
    Public Const DK_FIRM_DECKPOSITION_A0_TEACH_X As Double = TEACH_ROWA_X
    Public Const DK_FIRM_DECKPOSITION_A0_TEACH_Y As Double = TEACH_COL0_Y
    Public Const DK_FIRM_DECKPOSITION_A0_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_A1_TEACH_X As Double = TEACH_ROWA_X
    Public Const DK_FIRM_DECKPOSITION_A1_TEACH_Y As Double = TEACH_COL1_Y
    Public Const DK_FIRM_DECKPOSITION_A1_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_A2_TEACH_X As Double = TEACH_ROWA_X
    Public Const DK_FIRM_DECKPOSITION_A2_TEACH_Y As Double = TEACH_COL2_Y
    Public Const DK_FIRM_DECKPOSITION_A2_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_A3_TEACH_X As Double = TEACH_ROWA_X
    Public Const DK_FIRM_DECKPOSITION_A3_TEACH_Y As Double = TEACH_COL3_Y
    Public Const DK_FIRM_DECKPOSITION_A3_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_A4_TEACH_X As Double = TEACH_ROWA_X
    Public Const DK_FIRM_DECKPOSITION_A4_TEACH_Y As Double = TEACH_COL4_Y
    Public Const DK_FIRM_DECKPOSITION_A4_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_A5_TEACH_X As Double = TEACH_ROWA_X
    Public Const DK_FIRM_DECKPOSITION_A5_TEACH_Y As Double = TEACH_COL5_Y
    Public Const DK_FIRM_DECKPOSITION_A5_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_B0_TEACH_X As Double = TEACH_ROWB_X
    Public Const DK_FIRM_DECKPOSITION_B0_TEACH_Y As Double = TEACH_COL0_Y
    Public Const DK_FIRM_DECKPOSITION_B0_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_B1_TEACH_X As Double = TEACH_ROWB_X
    Public Const DK_FIRM_DECKPOSITION_B1_TEACH_Y As Double = TEACH_COL1_Y
    Public Const DK_FIRM_DECKPOSITION_B1_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_B2_TEACH_X As Double = TEACH_ROWB_X
    Public Const DK_FIRM_DECKPOSITION_B2_TEACH_Y As Double = TEACH_COL2_Y
    Public Const DK_FIRM_DECKPOSITION_B2_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_B3_TEACH_X As Double = TEACH_ROWB_X
    Public Const DK_FIRM_DECKPOSITION_B3_TEACH_Y As Double = TEACH_COL3_Y
    Public Const DK_FIRM_DECKPOSITION_B3_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_B4_TEACH_X As Double = TEACH_ROWB_X
    Public Const DK_FIRM_DECKPOSITION_B4_TEACH_Y As Double = TEACH_COL4_Y
    Public Const DK_FIRM_DECKPOSITION_B4_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_B5_TEACH_X As Double = TEACH_ROWB_X
    Public Const DK_FIRM_DECKPOSITION_B5_TEACH_Y As Double = TEACH_COL5_Y
    Public Const DK_FIRM_DECKPOSITION_B5_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_C0_TEACH_X As Double = TEACH_ROWC_X
    Public Const DK_FIRM_DECKPOSITION_C0_TEACH_Y As Double = TEACH_COL0_Y
    Public Const DK_FIRM_DECKPOSITION_C0_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_C1_TEACH_X As Double = TEACH_ROWC_X
    Public Const DK_FIRM_DECKPOSITION_C1_TEACH_Y As Double = TEACH_COL1_Y
    Public Const DK_FIRM_DECKPOSITION_C1_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_C2_TEACH_X As Double = TEACH_ROWC_X
    Public Const DK_FIRM_DECKPOSITION_C2_TEACH_Y As Double = TEACH_COL2_Y
    Public Const DK_FIRM_DECKPOSITION_C2_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_C3_TEACH_X As Double = TEACH_ROWC_X
    Public Const DK_FIRM_DECKPOSITION_C3_TEACH_Y As Double = TEACH_COL3_Y
    Public Const DK_FIRM_DECKPOSITION_C3_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_C4_TEACH_X As Double = TEACH_ROWC_X
    Public Const DK_FIRM_DECKPOSITION_C4_TEACH_Y As Double = TEACH_COL4_Y
    Public Const DK_FIRM_DECKPOSITION_C4_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_C5_TEACH_X As Double = TEACH_ROWC_X
    Public Const DK_FIRM_DECKPOSITION_C5_TEACH_Y As Double = TEACH_COL5_Y
    Public Const DK_FIRM_DECKPOSITION_C5_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_D0_TEACH_X As Double = TEACH_ROWD_X
    Public Const DK_FIRM_DECKPOSITION_D0_TEACH_Y As Double = TEACH_COL0_Y
    Public Const DK_FIRM_DECKPOSITION_D0_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_D1_TEACH_X As Double = TEACH_ROWD_X
    Public Const DK_FIRM_DECKPOSITION_D1_TEACH_Y As Double = TEACH_COL1_Y
    Public Const DK_FIRM_DECKPOSITION_D1_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_D2_TEACH_X As Double = TEACH_ROWD_X
    Public Const DK_FIRM_DECKPOSITION_D2_TEACH_Y As Double = TEACH_COL2_Y
    Public Const DK_FIRM_DECKPOSITION_D2_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_D3_TEACH_X As Double = TEACH_ROWD_X
    Public Const DK_FIRM_DECKPOSITION_D3_TEACH_Y As Double = TEACH_COL3_Y
    Public Const DK_FIRM_DECKPOSITION_D3_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_D4_TEACH_X As Double = TEACH_ROWD_X
    Public Const DK_FIRM_DECKPOSITION_D4_TEACH_Y As Double = TEACH_COL4_Y
    Public Const DK_FIRM_DECKPOSITION_D4_TEACH_Z As Short = TEACH_Z
    Public Const DK_FIRM_DECKPOSITION_D5_TEACH_X As Double = TEACH_ROWD_X
    Public Const DK_FIRM_DECKPOSITION_D5_TEACH_Y As Double = TEACH_COL5_Y
    Public Const DK_FIRM_DECKPOSITION_D5_TEACH_Z As Short = TEACH_Z

    ''' <summary>
    ''' Short data tags; all three are four characters long and begin with the same two letters.
    ''' </summary>
    Public Const TAG_SCICLONENG_HEAD As String = "ScHd"
    Public Const TAG_SCICLONENG_DECK As String = "ScDk"
    Public Const TAG_PRESS_STATION As String = "ScPS"

    'ERROR Constants
    Public Const ERR_NO_INITIALIZE As Short = -3500
    Public Const ERR_NO_INITIALIZE_DESC As String = "Maestro Hardware Offset Compensation was not initialized"
    ''' <summary>
    ''' Error codes count down from -3500, each followed by a _DESC message with the same base name.
    ''' </summary>
    Public Const ERR_NOTMY_INSTRUCTION As Short = -3501
    Public Const ERR_NOTMY_INSTRUCTION_DESC As String = "Unrecognized Instruction"
    ''' <summary>
    ''' The connect-failure message ends with "due to " and a trailing space, so it reads as a
    ''' prefix to which a cause is appended.
    ''' </summary>
    Public Const ERR_SCICLONECONNECTFAILED As Short = -3502
    Public Const ERR_SCICLONECONNECTFAILED_DESC = "Connecting to the Sciclone/Zephyr failed due to "
End Module
