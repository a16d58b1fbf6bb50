''' <summary>
''' Sets up setup calibrations the way the controller program does, and moves them through the XML
''' persist object: "ScHd" is opened before Save/Load and "ScDk" closed after.
''' </summary>
Module CalibrationSupport
    ''' <summary>
    ''' Gives a calibration with the given head array names and a fresh gantry calibration; other
    ''' parts are left as the constructor sets them.
    ''' </summary>
    Public Function NewCalibration(ParamArray arrayNames() As String) As CSetupCalibration
        Dim calib As New CSetupCalibration
        calib.HeadArrayNames = New List(Of String)(arrayNames)
        calib.GantrySetupCalib = New MileVia.Maestro.DCC.GantryDCC.CSetupCalibration
        Return calib
    End Function

    Public Function SaveCalibration(calib As CSetupCalibration) As CXmlPersistObject
        Dim persist As New CXmlPersistObject
        persist.BeginObjectSave("ScHd")
        calib.Save(persist)
        ' CXmlPersistObject closes only the open element of the same name, so this works only if
        ' Save leaves an object named ScDk open.
        persist.EndObjectSave("ScDk")
        Return persist
    End Function

    Public Sub LoadCalibration(calib As CSetupCalibration, persist As IGPersistObject)
        persist.BeginObjectLoad("ScHd")
        calib.Load(persist)
        ' As in SaveCalibration, Load must leave ScDk as the open object, or CXmlPersistObject
        ' raises InvalidOperationException here.
        persist.EndObjectLoad("ScDk")
    End Sub

    Public Function Heads(calib As CSetupCalibration) As CHeadSetupCalib
        Return CType(calib.HeadSetupCalib, CHeadSetupCalib)
    End Function

    Public Function Deck(calib As CSetupCalibration) As CDeckSetupCalib
        Return CType(calib.DeckSetupCalib, CDeckSetupCalib)
    End Function

    Public Function NewHeadElement(designation As String, state As String, x As Double, y As Double, z As Double) As CHeadElement
        Dim element As New CHeadElement
        element.Designation = designation
        element.State = state
        ' Writes into the TeachPoint that a new CHeadElement already holds; none is assigned here.
        element.TeachPoint.XaxisRel = x
        element.TeachPoint.YaxisRel = y
        element.TeachPoint.ZaxisRel = z
        Return element
    End Function

    Public Function Offset(point As CTeachPoint) As Double()
        Return {point.XaxisRel, point.YaxisRel, point.ZaxisRel}
    End Function
End Module
