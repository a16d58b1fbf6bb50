Imports MileVia.Maestro.DCC.GantryDCC
Imports MileVia.Shared.DCCInterfaces
Imports MileVia.Maestro.DeckArrangement
Imports MileVia.Maestro.JogGantryControl
Imports MileVia.Maestro.DeckLayoutUI

Partial Public Class ControlGUI
    '-------------------------------------------------------------------------------
    'Declarations
    '-------------------------------------------------------------------------------
    'these constants are used for messageboxes

    Private Sub AddLocation(ByRef index As Short, ByRef strLoc As String, ByVal okToUpdate As Boolean)

        Dim strInstrumentName As String = String.Empty
        Dim strHeadDeviceName As String

        Dim strDeviceInstrumentPosition As String = String.Empty
        Dim iResult As MsgBoxResult
        Dim objTPOfDeck As CTeachPoint 'Teach point of a Deck Locaiton
        Dim sngDevXAbs As Single       'Device's absolut X-Axis
        Dim sngDevYAbs As Single
        Dim sngDevZAbs As Single

        ' This is assigned before any validation, so a selection that is rejected below still
        ' changes m_ActDeckElement.
        m_ActDeckElement = m_DeckSetupCalib.DeckElementForLocation(strLoc) 'Last locaiton selected

        If index = TAB_REF_LOC Then 'reference location
            'Make sure that the location selected is ok for the instrument selected
            'set the output variables

            m_SetupCalib.DeckArrangement.GetTeachInformationForInstrumentLocation(SCICLONE_INSTRUMENT, strLoc, strInstrumentName, strDeviceInstrumentPosition)

            ' The location must belong to MainArray and also pass the instrument's reference
            ' check. Both failures reset the highlight to the stored reference location.
            If strInstrumentName <> MAIN_ARRAY Then
                ucLayout.Item(0).HighlightLocation(m_DeckSetupCalib.ReferenceLoc)
                MsgBox("Please select a valid reference location for your instrument", MsgBoxStyle.OkOnly, POPUP_TITLE)
            ElseIf (Not m_SetupCalib.DeckArrangement.IsValidReferenceLocationForInstrument(SCICLONE_INSTRUMENT, strLoc)) Then
                'reset the UI to point to the the right Current location
                ucLayout.Item(0).HighlightLocation(m_DeckSetupCalib.ReferenceLoc)
                MsgBox("Please select a valid reference location for your instrument", MsgBoxStyle.OkOnly, POPUP_TITLE)
            Else
                'ask user if they wish to change it.
                iResult = MsgBoxResult.Yes
                ' Reselecting the current reference location skips the confirmation, because none
                ' of the stored offsets change.
                If strLoc <> m_DeckSetupCalib.ReferenceLoc Then
                    iResult = MsgBox("You have chosen a new Reference Location. If you confirm this change, all other taught locations will adjust accordingly. Do you want to proceed?", MsgBoxStyle.YesNo, POPUP_TITLE)
                End If
                ' Declining the change resets the map highlight to the stored reference location
                ' and leaves the text boxes unchanged.
                If iResult = MsgBoxResult.No Then
                    'reset the UI to point to the the right Current location
                    ucLayout.Item(0).HighlightLocation(m_DeckSetupCalib.ReferenceLoc)
                Else
                    'fill up the stuff
                    txtDeckRefLocDesc.Text = strLoc

                    'highlight the correct location on the map
                    ucLayout.Item(0).HighlightLocation(strLoc)

                    ' The reference location's Rel values are its own position, so they are shown
                    ' without adding anything.
                    If strLoc = m_DeckSetupCalib.ReferenceLoc Then
                        txtX(0).Text = Math.Round(m_ActDeckElement.TeachPoint.XaxisRel, DEFAULT_DECIMALS)
                        txtY(0).Text = Math.Round(m_ActDeckElement.TeachPoint.YaxisRel, DEFAULT_DECIMALS)
                        txtZ(0).Text = Math.Round(m_ActDeckElement.TeachPoint.ZaxisRel, DEFAULT_DECIMALS)

                    Else
                        objTPOfDeck = GetDeckTeachPoint(m_DeckSetupCalib.ReferenceLoc)
                        ' Choosing a different reference location shows the chosen element's
                        ' offset plus the current reference's absolute position. Example: XaxisRel
                        ' 25 with a reference XaxisRel of 100 displays 125. Values are rounded to
                        ' 2 decimals for display only.
                        txtX(0).Text = Math.Round(m_ActDeckElement.TeachPoint.XaxisRel + objTPOfDeck.XaxisRel, DEFAULT_DECIMALS)
                        txtY(0).Text = Math.Round(m_ActDeckElement.TeachPoint.YaxisRel + objTPOfDeck.YaxisRel, DEFAULT_DECIMALS)
                        txtZ(0).Text = Math.Round(m_ActDeckElement.TeachPoint.ZaxisRel + objTPOfDeck.ZaxisRel, DEFAULT_DECIMALS)
                    End If
                    ' PushDirection is used directly as the combo box index, so it must fall
                    ' within the combo's item range.
                    cmbDeckPushDir(0).SelectedIndex = m_ActDeckElement.PushDirection
                    'set the data stored in the deck setup calib
                    'activate the Record button
                    RecordChanges(cmdRecord(0), New System.EventArgs, okToUpdate)
                End If
            End If
        ElseIf index = TAB_DECK_LOCS Then 'Through Deck location

            'If strLoc is Reference Location
            '   inform the user that the special locaitons are taught as offsets to the RL
            If strLoc = m_DeckSetupCalib.ReferenceLoc Then
                ' The reference location cannot be taught on this tab. The map is set back to the
                ' location that was shown before.
                ucLayout.Item(1).HighlightLocation(txtDeckLocDesc.Text)
                MsgBox("Please use the Reference Location tab to teach position " & m_DeckSetupCalib.ReferenceLoc, MsgBoxStyle.OkOnly, POPUP_TITLE)
            Else
                'use the setup calibration object where needed :
                'Retrieves all necessary information
                'strInstrumentName will contain device.Moudle or arraytray name or "USERDLG"
                'strDeviceInstrumentPosition will contain device or instrument position if located in arraytray or inst, if not blank indicates no device or inst loaction
                m_SetupCalib.DeckArrangement.GetTeachInformationForInstrumentLocation(SCICLONE_INSTRUMENT, strLoc, strInstrumentName, strDeviceInstrumentPosition)
                ' The head element is looked up as "instrument:position" when a position is
                ' returned, and by the instrument name alone otherwise.
                strHeadDeviceName = strInstrumentName
                If strDeviceInstrumentPosition <> "" Then
                    strHeadDeviceName = strInstrumentName & ":" & strDeviceInstrumentPosition
                End If
                ' These stay 0 for MainArray locations, which have no teaching-device offset.
                sngDevXAbs = 0 : sngDevYAbs = 0 : sngDevZAbs = 0
                Dim bHalt As Boolean
                bHalt = False
                'check if the head exists and is taught
                'if yes populate the info
                'else inform user
                If strHeadDeviceName = MAIN_ARRAY Then ' the user has selected a Array location in the deck
                    ' continue checking taught through deck location relative to the Array
                Else '
                    Dim objTeachToolToHead As CHeadElement
                    ' If no head element exists for this device, bHalt is set and the coordinates
                    ' are shown as "?" instead of being computed.
                    objTeachToolToHead = GetHeadElement(strHeadDeviceName)  'Finds the teach tool's location
                    If objTeachToolToHead Is Nothing Then
                        ucLayout.Item(1).HighlightLocation(txtDeckLocDesc.Text)
                        MsgBox(strHeadDeviceName & " is not taught.  Please teach the teaching device before teaching this location.", MsgBoxStyle.OkOnly, POPUP_TITLE)
                        bHalt = True
                    Else
                        sngDevXAbs = objTeachToolToHead.TeachPoint.XaxisRel
                        sngDevYAbs = objTeachToolToHead.TeachPoint.YaxisRel
                        sngDevZAbs = objTeachToolToHead.TeachPoint.ZaxisRel
                    End If
                End If

                ' Kept so the previous through-deck selection can be restored.
                m_LastDeckLocation = strLoc  'save it in case we have to rollback
                txtDeckLocDesc.Text = strLoc
                lblTeachDevice.Text = strInstrumentName

                'highlight the correct location on the map
                ucLayout.Item(1).HighlightLocation(strLoc)

                ' The reference point is fetched even when bHalt is set, so ReferenceLoc must
                ' exist in the deck collection.
                objTPOfDeck = GetDeckTeachPoint(m_DeckSetupCalib.ReferenceLoc)
                If bHalt Then
                    txtX(index).Text = "?"
                    txtY(index).Text = "?"
                    txtZ(index).Text = "?"
                Else
                    ' A through-deck position is the element offset, plus the reference position,
                    ' plus the teaching device's own head offset. The device offset stays 0 for
                    ' MainArray locations. Example: 25 + 100 + 10 displays 135.
                    txtX(1).Text = Math.Round(m_ActDeckElement.TeachPoint.XaxisRel + objTPOfDeck.XaxisRel + sngDevXAbs, DEFAULT_DECIMALS)
                    txtY(1).Text = Math.Round(m_ActDeckElement.TeachPoint.YaxisRel + objTPOfDeck.YaxisRel + sngDevYAbs, DEFAULT_DECIMALS)
                    txtZ(1).Text = Math.Round(m_ActDeckElement.TeachPoint.ZaxisRel + objTPOfDeck.ZaxisRel + sngDevZAbs, DEFAULT_DECIMALS)
                End If
                cmbDeckPushDir(1).SelectedIndex = m_ActDeckElement.PushDirection
                FillSpecialLocationChoices(strLoc)
            End If
        ElseIf index = TAB_DEVICES Then
            'highlight the correct location on the map
            ucLayout.Item(2).HighlightLocation(m_DeckSetupCalib.ReferenceLoc)
        ElseIf index = TAB_ARRAYS Then
            'highlight the correct location on the map
            ucLayout.Item(3).HighlightLocation(m_DeckSetupCalib.ReferenceLoc)
        End If

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Connect the applicaiton to the sciclone thrpugh a fomr level
    '           This proc also calls the ConnectToSciclone to handle the critical section
    '           tasks of connecting.
    'Inputs:    TRUE - connects thfs Jog form (for control fo the sciclone)
    '           FALSE - for not using the USB connection
    'Outputs:   none
    '-------------------------------------------------------------------------------
    Private Sub cmdConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnect.Click
        Dim Index As Short = cmdConnect.GetIndex(eventSender)
        ' Both connect buttons connect the same way except for USB. The button's array index then
        ' selects the jog screen.
        ConnectToScicloneForJog(False)
        ControlJogScreen(Index)

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Connect the applicaiton to the sciclone thrpugh a fomr level
    '           This proc also calls the ConnectToSciclone to handle the critical section
    '           tasks of connecting.
    'Inputs:    TRUE - connects thfs Jog form (for control fo the sciclone)
    '           TRUE - for using the USB connection
    'Outputs:   none
    '-------------------------------------------------------------------------------
    Private Sub cmdConnectUSB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnectUSB.Click
        Dim Index As Short = cmdConnectUSB.GetIndex(eventSender)
        ConnectToScicloneForJog(True)
        ControlJogScreen(Index)

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Connects the the sciclone from a form level.
    'Inputs:    None
    'Outputs:   None
    '-------------------------------------------------------------------------------
    Private Sub ConnectToScicloneForJog(ByRef useUSB As Boolean)

        On Error GoTo ErrorHandler

        Jog.Vexta = m_SetupCalib.VextaComm

        ' A connection is only opened when Jog is not already connected and the device is in
        ' NOOPERATION mode. The speed limits below are applied on every call.
        If (Not Jog.IsConnected) And (m_MyDevice.OperationalMode = enumOperationalMode.NOOPERATION) Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ConnectToSciclone(useUSB)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Jog.Vexta = m_SetupCalib.VextaComm
            Jog.VextaConnected = True
        End If
        'set up the speed for the gantry
        Jog.MaxXSpeed = m_GantrySetupCalib.XAxisCalib.MaxSpeedInMMperSec
        Jog.MaxYSpeed = m_GantrySetupCalib.YAxisCalib.MaxSpeedInMMperSec
        Jog.MaxZSpeed = m_GantrySetupCalib.ZAxisCalib.MaxSpeedInMMperSec

        Exit Sub
ErrorHandler:
        ' On any failure, Jog is marked disconnected. The cursor is reset here because the reset
        ' after ConnectToSciclone is skipped.
        Jog.VextaConnected = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, POPUP_TITLE)

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Connects the the sciclone from a form level.
    'Inputs:    None
    'Outputs:   None
    '-------------------------------------------------------------------------------
    'from the manualGUI control
    Private Sub ConnectToSciclone(ByRef useUSB As Boolean)

        On Error GoTo ErrorHandler

        m_SetupCalib.VextaComm.SetConnectionMode(m_SetupCalib.ScicloneMode)

        If useUSB Then
            m_SetupCalib.VextaComm.ConnectUsingUSB()
        Else
            ' Over the serial port, a connection is only opened in NOOPERATION mode. Over USB, it
            ' is opened regardless of mode.
            If m_MyDevice.OperationalMode = enumOperationalMode.NOOPERATION Then
                'Establishes the connection to the com port
                m_SetupCalib.VextaComm.Connect(m_SetupCalib.COMMport, m_SetupCalib.VextaBaudRate, 0, 0)
            End If
        End If


        Exit Sub

ErrorHandler:
        Dim strErrMsg As String
        strErrMsg = Err.Description
        ' Error handling is turned off before raising, so the new error goes to the caller instead
        ' of back into this handler. The original description is kept in the message.
        On Error GoTo 0
        Err.Raise(ERR_SCICLONECONNECTFAILED, , ERR_SCICLONECONNECTFAILED_DESC & strErrMsg)

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose: capture the X,Y,Z, and R (if it exists) values and put them in their appropriate places
    'Inputs:    None
    'Outputs:   None
    '-------------------------------------------------------------------------------
    Private Sub Jog_CapturedLocation(ByVal eventSender As System.Object, ByVal eventArgs As GantryJogControl.CapturedLocationEventArgs) Handles Jog.CapturedLocation
        Dim iResult As MsgBoxResult

        Select Case m_TabIndex
            Case TAB_REF_LOC ' ReferenceLoc
                ' Capturing on tab 0 moves the origin that every other taught location is relative
                ' to, so the operator must confirm first.
                iResult = MsgBox("*** CAUTION *** You are about to Capture changes to the Reference Location. Do you want to proceed?", MsgBoxStyle.YesNo, POPUP_TITLE)
                If iResult = MsgBoxResult.No Then
                    Exit Sub
                End If
            Case TAB_DEVICES ' Teaching a through deck
                ' A capture on tabs 2 to 4 is ignored until something is selected in that tab's
                ' list. Tab 1 has no such check.
                If lstChoices(0).SelectedIndex < 0 Then
                    MsgBox("Please select a device to teach.", MsgBoxStyle.OkOnly, POPUP_TITLE)
                    Exit Sub
                End If
            Case TAB_ARRAYS ' Teaching based on an array
                If lstChoices(1).SelectedIndex < 0 Then
                    MsgBox("Please select an array to teach.", MsgBoxStyle.OkOnly, POPUP_TITLE)
                    Exit Sub
                End If
            Case TAB_PT_SEQS ' Teaching a Pointseq
                If Me.lstAvailPointSeqs.SelectedIndex < 0 Then
                    MsgBox("Please select a point sequence to teach.", MsgBoxStyle.OkOnly, POPUP_TITLE)
                    Exit Sub
                End If
        End Select
        ' Tab 5 records axis limits. Every other tab writes the captured values into the text
        ' boxes at its own tab index, then runs the same path as pressing that tab's Record
        ' button. The text box and button arrays therefore need an entry for each of tabs 0 to 4.
        If m_TabIndex = TAB_XYZ_LIMITS Then ' Recording a limit
            RecordSelectedLimit(CStr(eventArgs.sngX), CStr(eventArgs.sngY), CStr(eventArgs.sngZ))
        Else ' Recording a new location
            'Fills in the appropriate XYZ values for this teach screen
            txtX(m_TabIndex).Text = eventArgs.sngX
            txtY(m_TabIndex).Text = eventArgs.sngY
            txtZ(m_TabIndex).Text = eventArgs.sngZ

            'Records the values in the appropriate places
            cmdRecord_Click(cmdRecord(m_TabIndex), New System.EventArgs())
        End If

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Coverts the taught relative values to xyz axis values
    'Inputs:    None
    'Outputs:   None
    '-------------------------------------------------------------------------------
    Private Sub SetAbsolutePositions()
        Dim objTPOfDeck As CTeachPoint
        Dim objDeckElement As CDeckElement, objTeachToolToHead As CHeadElement

        ' The reference location must be converted first. Its Rel values hold its own absolute
        ' position, and every other element and head reads the reference's absolute value below.
        For Each objDeckElement In m_DeckSetupCalib.DeckElementsCol
            If objDeckElement.Designation = m_DeckSetupCalib.ReferenceLoc Then
                objDeckElement.TeachPoint.Xaxis = objDeckElement.TeachPoint.XaxisRel
                objDeckElement.TeachPoint.Yaxis = objDeckElement.TeachPoint.YaxisRel
                objDeckElement.TeachPoint.Zaxis = objDeckElement.TeachPoint.ZaxisRel
            End If
        Next

        objTPOfDeck = GetDeckTeachPoint(m_DeckSetupCalib.ReferenceLoc)

        For Each objDeckElement In m_DeckSetupCalib.DeckElementsCol
            If objDeckElement.Designation <> m_DeckSetupCalib.ReferenceLoc Then
                ' Non-reference locations store offsets from the reference location, so the
                ' absolute value is offset plus the reference's absolute value. Example: XaxisRel
                ' 25 with a reference Xaxis of 100 gives Xaxis 125. This relies on the first loop
                ' having already set the reference's Xaxis.
                objDeckElement.TeachPoint.Xaxis = objDeckElement.TeachPoint.XaxisRel + objTPOfDeck.Xaxis
                objDeckElement.TeachPoint.Yaxis = objDeckElement.TeachPoint.YaxisRel + objTPOfDeck.Yaxis
                objDeckElement.TeachPoint.Zaxis = objDeckElement.TeachPoint.ZaxisRel + objTPOfDeck.Zaxis
            End If
        Next

        ' Head teach points are also stored as offsets from the reference location and get the
        ' same conversion.
        For Each objTeachToolToHead In m_HeadSetupCalib.HeadElementsCol
            objTeachToolToHead.TeachPoint.Xaxis = objTeachToolToHead.TeachPoint.XaxisRel + objTPOfDeck.Xaxis
            objTeachToolToHead.TeachPoint.Yaxis = objTeachToolToHead.TeachPoint.YaxisRel + objTPOfDeck.Yaxis
            objTeachToolToHead.TeachPoint.Zaxis = objTeachToolToHead.TeachPoint.ZaxisRel + objTPOfDeck.Zaxis
        Next

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Coverts the taught absolute xyz axis values to relative values from the reference location
    'Inputs:    None
    'Outputs:   None
    '-------------------------------------------------------------------------------
    Private Sub SetRelativePositions()
        Dim objTPOfDeck As CTeachPoint
        Dim objDeckElement As CDeckElement

        For Each objDeckElement In m_DeckSetupCalib.DeckElementsCol
            If objDeckElement.Designation = txtDeckRefLocDesc.Text Then
                objDeckElement.TeachPoint.XaxisRel = objDeckElement.TeachPoint.Xaxis
                objDeckElement.TeachPoint.YaxisRel = objDeckElement.TeachPoint.Yaxis
                objDeckElement.TeachPoint.ZaxisRel = objDeckElement.TeachPoint.Zaxis
            End If
        Next

        objTPOfDeck = GetDeckTeachPoint(txtDeckRefLocDesc.Text)

        For Each objDeckElement In m_DeckSetupCalib.DeckElementsCol
            If objDeckElement.Designation <> txtDeckRefLocDesc.Text Then
                ' This is the inverse of SetAbsolutePositions. Example: Xaxis 135 with a reference
                ' Xaxis of 100 gives XaxisRel 35. The reference is taken from
                ' txtDeckRefLocDesc.Text, not from ReferenceLoc, so the location chosen in the UI
                ' becomes the new origin. Head elements are not converted here.
                objDeckElement.TeachPoint.XaxisRel = objDeckElement.TeachPoint.Xaxis - objTPOfDeck.Xaxis
                objDeckElement.TeachPoint.YaxisRel = objDeckElement.TeachPoint.Yaxis - objTPOfDeck.Yaxis
                objDeckElement.TeachPoint.ZaxisRel = objDeckElement.TeachPoint.Zaxis - objTPOfDeck.Zaxis
            End If
        Next

        'release object
        objDeckElement = Nothing

    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Find the teach point of the specified deck location
    'Inputs:    Deck Location name
    'Outputs:   Teach point data
    '-------------------------------------------------------------------------------
    Private Function GetDeckTeachPoint(ByRef LocationName As String) As CTeachPoint
        Dim objDeckElement As CDeckElement

        objDeckElement = m_DeckSetupCalib.DeckElementForLocation(LocationName)
        ' The deck collection must contain LocationName, because TeachPoint is read from the
        ' returned element without a check.
        GetDeckTeachPoint = objDeckElement.TeachPoint

    End Function
    '-------------------------------------------------------------------------------
    'Purpose:   set the speed for the Jog gantry control
    'Inputs:    true - set up the jog gantry control default speeds
    'Outputs:   None
    '-------------------------------------------------------------------------------
    Public Sub SetXYZSpeedInJog(ByRef setJogSpeedFlag As Boolean)

        Dim objDevice As MileVia.Maestro.DCC.GantryDCC.CDeviceControl
        Dim activeSpeed As Short

        ' -1 is passed to Jog for the default speeds. Otherwise the gantry device's active speed
        ' is used.
        If setJogSpeedFlag = True Then
            'set the default speed of the jog gantry control
            Jog.SetXYZSpeed(-1)
        Else
            objDevice = m_MyDevice.GantryDeviceControl
            activeSpeed = objDevice.TheActiveSpeed
            Jog.SetXYZSpeed(activeSpeed)
            objDevice.TheActiveSpeed = activeSpeed
        End If
    End Sub

    Private Sub txtXMax_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtXMax.Validating
        ' Cancel takes ValidateTextBox's result. A True value keeps focus in the box until it is
        ' corrected.
        eventArgs.Cancel = ValidateTextBox("X is not numeric. Please adjust accordingly.", txtXMax)
    End Sub
    Private Sub txtXMin_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtXMin.Validating
        eventArgs.Cancel = ValidateTextBox("X is not numeric. Please adjust accordingly.", txtXMin)
    End Sub
    Private Sub txtYMax_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtYMax.Validating
        eventArgs.Cancel = ValidateTextBox("Y is not numeric. Please adjust accordingly.", txtYMax)
    End Sub
    Private Sub txtYMin_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtYMin.Validating
        eventArgs.Cancel = ValidateTextBox("Y is not numeric. Please adjust accordingly.", txtYMin)
    End Sub
    Private Sub txtZMax_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtZMax.Validating
        eventArgs.Cancel = ValidateTextBox("Z is not numeric. Please adjust accordingly.", txtZMax)
    End Sub
    Private Sub txtZMin_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtZMin.Validating
        eventArgs.Cancel = ValidateTextBox("Z is not numeric. Please adjust accordingly.", txtZMin)
    End Sub
    Private Sub ucLayout_DeckSelectItem(ByVal eventSender As System.Object, ByVal eventArgs As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckSelectItemEventArgs) Handles ucLayout.DeckSelectItem
        ' Map clicks pass okToUpdate as False to RecordChanges.
        AddLocation(ucLayout.GetIndex(eventSender), eventArgs.LocationDesignation, False)
    End Sub
    '-------------------------------------------------------------------------------
    'Purpose:   Makes Deck Layout UI draw the Deck Layout
    'Inputs:    None
    'Outputs:   None
    '-------------------------------------------------------------------------------
    Private Sub RefreshLayout()
        Dim intIndex As Short

        'Loops through each ucLayout control on the form.
        For intIndex = 0 To ucLayout.Count - 1
            ucLayout.Item(intIndex).Refresh()
        Next
    End Sub

    'set the flag to false
    Private Sub UserControl_Initialize()
        ' Cleared so the first Paint redraws the layout and highlights the reference location.
        m_bDeckRefreshed = False
    End Sub
    Private Sub ControlGUI_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Errors while drawing are skipped and the flag is still set, so this block runs only once
        ' after initialization.
        On Error Resume Next

        'draw only if the flag is false
        If Not m_bDeckRefreshed Then
            'refresh the deck
            RefreshLayout()
            'update the UCLayout object
            ucLayout.Item(0).HighlightLocation(m_DeckSetupCalib.ReferenceLoc)

            'set the flag as true
            m_bDeckRefreshed = True
        End If

    End Sub
    Public Sub UnDoChanges() Implements IDvSetupCalibrationGUI.UnDoChanges
        Dim i As Short
        Dim j As Short
        Dim objDeckElement As CDeckElement
        Dim objGantrySetupCalib As MileVia.Maestro.DCC.GantryDCC.CSetupCalibration
        Dim objHeadElement As CHeadElement
        Dim objSeq As CPointSequence
        Dim objChoreographPoint As CPointSequencePoint

        'restore deck Info
        'restore Teaching of Array Trays, Instruments and Device
        m_DeckSetupCalib.ReferenceLoc = m_SetupCalib.OriginalRefLocation
        Dim objHead As CDeckElement
        ' Working elements are overwritten field by field, matched to the originals by position.
        ' The working collections must hold at least as many elements, in the same order, as the
        ' original collections.
        For i = 0 To m_SetupCalib.OriginalDeckElementsCol.Count - 1
            objDeckElement = m_DeckSetupCalib.DeckElementsCol.Item(i)
            objHead = m_SetupCalib.OriginalDeckElementsCol.Item(i)
            objDeckElement.Designation = objHead.Designation
            objDeckElement.PushDirection = objHead.PushDirection
            objDeckElement.TeachPoint.Designation = objHead.TeachPoint.Designation
            objDeckElement.TeachPoint.Xaxis = objHead.TeachPoint.Xaxis
            objDeckElement.TeachPoint.XaxisRel = objHead.TeachPoint.XaxisRel
            objDeckElement.TeachPoint.Yaxis = objHead.TeachPoint.Yaxis
            objDeckElement.TeachPoint.YaxisRel = objHead.TeachPoint.YaxisRel
            objDeckElement.TeachPoint.Zaxis = objHead.TeachPoint.Zaxis
            objDeckElement.TeachPoint.ZaxisRel = objHead.TeachPoint.ZaxisRel
        Next

        For i = 0 To m_SetupCalib.OriginalHeadElementsCol.Count - 1
            objHeadElement = m_HeadSetupCalib.HeadElementsCol.Item(i)
            Dim obj As CHeadElement
            obj = m_SetupCalib.OriginalHeadElementsCol.Item(i)
            objHeadElement.Designation = obj.Designation
            objHeadElement.State = obj.State
            objHeadElement.TeachTipHeight = obj.TeachTipHeight
            objHeadElement.TeachPoint.Xaxis = obj.TeachPoint.Xaxis
            objHeadElement.TeachPoint.XaxisRel = obj.TeachPoint.XaxisRel
            objHeadElement.TeachPoint.Yaxis = obj.TeachPoint.Yaxis
            objHeadElement.TeachPoint.YaxisRel = obj.TeachPoint.YaxisRel
            objHeadElement.TeachPoint.Zaxis = obj.TeachPoint.Zaxis
            objHeadElement.TeachPoint.ZaxisRel = obj.TeachPoint.ZaxisRel
        Next

        'Pint Seq Info
        'restore Teaching  Information
        'empty collection
        m_SetupCalib.PointSequences.ColPointSequences.Clear()
        ' Point sequences are rebuilt from new objects after clearing the collection, so the
        ' working sequences do not share point objects with the originals.
        For i = 0 To m_SetupCalib.OriginalPointSequences.Count - 1
            objSeq = m_SetupCalib.OriginalPointSequences.Item(i)
            ' Each sequence keeps its name and points in their original order.
            Dim origPointSequence As New CPointSequence
            origPointSequence.Name = objSeq.Name

            For j = 0 To objSeq.Count - 1
                objChoreographPoint = objSeq.GetChoreographPoint(j)

                Dim newseqPoint As New CPointSequencePoint
                newseqPoint.Speed = objChoreographPoint.Speed
                newseqPoint.X = objChoreographPoint.X
                newseqPoint.XRel = objChoreographPoint.XRel
                newseqPoint.Y = objChoreographPoint.Y
                newseqPoint.YRel = objChoreographPoint.YRel
                newseqPoint.Z = objChoreographPoint.Z
                newseqPoint.ZRel = objChoreographPoint.ZRel

                origPointSequence.AddChoreographPoint(newseqPoint)
            Next
            'add orig point sequence to the pointsequences col
            m_SetupCalib.PointSequences.AddPointSequence(origPointSequence)
        Next

        'Gantry Info
        objGantrySetupCalib = m_SetupCalib.OriginalGantrySetupCalib
        'Retrieve axis information from setup calibration object and set with
        'corresponding control values.
        With m_GantrySetupCalib
            ' Only the axis limits are restored. Speeds are left as they are.
            .XAxisCalib.MaxAbsoluteInMM = objGantrySetupCalib.XAxisCalib.MaxAbsoluteInMM
            .XAxisCalib.MinAbsoluteInMM = objGantrySetupCalib.XAxisCalib.MinAbsoluteInMM
            .YAxisCalib.MaxAbsoluteInMM = objGantrySetupCalib.YAxisCalib.MaxAbsoluteInMM
            .YAxisCalib.MinAbsoluteInMM = objGantrySetupCalib.YAxisCalib.MinAbsoluteInMM
            .ZAxisCalib.MaxAbsoluteInMM = objGantrySetupCalib.ZAxisCalib.MaxAbsoluteInMM
            .ZAxisCalib.MinAbsoluteInMM = objGantrySetupCalib.ZAxisCalib.MinAbsoluteInMM
        End With

        'convert them to Absolute positions
        SetAbsolutePositions()

        ' SetAbsolutePositions has already recomputed Xaxis/Yaxis/Zaxis from the restored Rel
        ' values, overwriting the absolute values copied above. AddLocation(0, ReferenceLoc) then
        ' refills the reference tab without a prompt, because the location equals ReferenceLoc.
        ucLayout.Item(0).HighlightLocation(m_DeckSetupCalib.ReferenceLoc)
        'fill the reference location tab again
        'Set the head setup label to current selected head setup.
        cmbTeachHead.Text = m_DeckSetupCalib.THeadTypText

        'valid location so get the locaiton reference object
        m_ActDeckElement = m_DeckSetupCalib.DeckElementForLocation(m_DeckSetupCalib.ReferenceLoc)
        'call add locaiton to draw the info onto the tb
        AddLocation(TAB_REF_LOC, m_DeckSetupCalib.ReferenceLoc, False)


        'Got info on head,instrument and array device to teach
        EstablishDeviceAndArrayListToTeach()

        RepopulateAvailList() 'Gets the last points selected in this setup calibration
        'Select the 1st point in the availpointseq listbox
        lstAvailPointSeqs.SetSelected(0, True)
        'refresh the points in other tabs as well
        RefreshPoints(True)

        'set the jog gantry control default speeds
        PerformJogSetup()

        'Make calib layout control draw
        RefreshLayout()

        'set the corresponding ui components
        txtXMax.Text = m_GantrySetupCalib.XAxisCalib.MaxAbsoluteInMM
        txtXMin.Text = m_GantrySetupCalib.XAxisCalib.MinAbsoluteInMM
        txtYMax.Text = m_GantrySetupCalib.YAxisCalib.MaxAbsoluteInMM
        txtYMin.Text = m_GantrySetupCalib.YAxisCalib.MinAbsoluteInMM
        txtZMax.Text = m_GantrySetupCalib.ZAxisCalib.MaxAbsoluteInMM
        txtZMin.Text = m_GantrySetupCalib.ZAxisCalib.MinAbsoluteInMM

        ' This reads the limits back from the text boxes, so it must run after they are filled
        ' from m_GantrySetupCalib.
        UpdateXYZLimitToSysControllerFromUI()

        'Clear the captured values of the teach tabs
        txtX(2).Text = 0
        ' The captured values on the device and array tabs go back to 0 after an undo.
        txtY(2).Text = 0
        txtZ(2).Text = 0

        txtX(3).Text = 0
        txtY(3).Text = 0
        txtZ(3).Text = 0

        'Hide the teach tip frames
        FrameTeachTip(2).Visible = False
        FrameTeachTip(3).Visible = False

        'bring the current tab to the ref location
        Me.TabControlMain.SelectedTab = Me.TabPageReferenceLoc
        ' This flag is cleared last, after every restore step has run.
        m_SetupCalib.ChangesMade = False

    End Sub
End Class 'end of partial class ControlGUI
