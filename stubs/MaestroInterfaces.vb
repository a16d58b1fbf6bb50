' Stand-in for the controller program's device enumeration. The second set of names (eBox*, eRobot,
' deviceInL, eZ8, deviceZ8, eGripper1/2, eBarcodeDev) names the same devices as the first and so
' carries the same values.
Namespace MileVia.Maestro.MaestroInterfaces

    Public Enum enumDCCs
        L1_BulkReagent
        L2_BulkReagent
        L3_BulkReagent
        L4_BulkReagent
        R1_BulkReagent
        R2_BulkReagent
        Z8
        IOBox
        MainArray
        eGripper_Left
        eGripper_Right
        eGantry
        Barcode
        Excel
        ePosPressure
        eTwisterII1
        eTwisterII2
        eIncubator
        eMDCReader

        eBox1PurgeStation = L1_BulkReagent
        eBox1HighVacuumStation = L2_BulkReagent
        eBox1DoubleHighVacuumStation = L3_BulkReagent
        eBox1MagBeadStation = L4_BulkReagent
        eBox2PurgeStation = R1_BulkReagent
        eBox2HighVacuumStation = R2_BulkReagent
        eRobot = MainArray
        deviceInL = MainArray
        eZ8 = Z8
        deviceZ8 = Z8
        eGripper1 = eGripper_Left
        eGripper2 = eGripper_Right
        eBarcodeDev = Barcode
    End Enum

End Namespace
