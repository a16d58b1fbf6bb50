' Records X, Y and Z values typed on the calibration tabs into the teach points of the reference
' location, deck locations, devices or arrays, or into the selected point of a point sequence.
' RecordChanges checks the input, then calls RecordX, RecordY and RecordZ in that order with the
' reference location's relative offset, and raises ChangesToHOC with a message for each tab.
' RefreshPoints writes each point-sequence row as text, and lstPoints_SelectedIndexChanged splits
' that text back into the edit boxes, so both must use the same three-space layout. Switching tabs
' loads the location to show, fills the axis limit boxes and enables jogging; the IsInitializing
' flag stops the handlers from running while the form is being filled.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class ControlGUI

    ''' <summary>
    ''' Deleting from a pre-defined sequence needs an OK in the prompt, while a user-defined
    ''' sequence is deleted from at once. A sequence always keeps at least one point, and afterwards
    ''' the list is rebuilt with its last row selected.
    ''' </summary>
    Private Sub cmdDeletePoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeletePoint.Click
        Dim PointSeq As CPointSequence
        Dim lRet As MsgBoxResult
        ' Starts as Ok so that, when no pre-defined sequence is selected, the deletion goes ahead
        ' without asking.
        lRet = MsgBoxResult.Ok
        If IsPreDefinedPointSequenceSelected(m_SetupCalib.PointSequences.DefChoreographyNames) Then
            lRet = MsgBox("You are editing a pre-defined Point Sequence. Proceed with deleting the selected point?", MsgBoxStyle.OKCancel, POPUP_TITLE)
        End If

        If lRet = MsgBoxResult.Ok Then
            ' The sequence is found by the description box, which RefreshPoints filled from the
            ' selected entry in lstAvailPointSeqs.
            PointSeq = m_SetupCalib.PointSequences.GetChoreograph(txtPointSeqDesc.Text, enumTypeChoreograph.eChoreographApproach)
            If lstPoints.Items.Count > 0 And lstPoints.SelectedIndex >= 0 Then
                If lstPoints.Items.Count > 1 Then
                    ' The model point goes first because removing the list row changes
                    ' SelectedIndex; doing it in the other order would read a different index for
                    ' the model.
                    PointSeq.RemoveChoreographyPoint(lstPoints.SelectedIndex)
                    lstPoints.Items.RemoveAt(lstPoints.SelectedIndex)
                Else
                    MsgBox("The one remaining point in the sequence cannot be deleted.", MsgBoxStyle.OKOnly, POPUP_TITLE)
                End If
            End If
            RefreshPoints(True)
        End If
    End Sub

    ''' <summary>
    ''' Scans the default sequences in order and stops at the first whose Name matches the text
    ''' selected in lstAvailPointSeqs; an empty list returns False.
    ''' </summary>
    Private Function IsPreDefinedPointSequenceSelected(ByVal defPointSequences As List(Of CPointSequence)) As Boolean
        Dim defaultPointSequence As CPointSequence
        Dim i As Short

        IsPreDefinedPointSequenceSelected = False
        i = 0
        ' And does not short-circuit, but both sides are cheap and safe, so the loop simply ends
        ' on the first match or at the end of the list.
        While ((i < defPointSequences.Count) And Not IsPreDefinedPointSequenceSelected)
            defaultPointSequence = defPointSequences.Item(i)
            If defaultPointSequence.Name = GetItemString(lstAvailPointSeqs, lstAvailPointSeqs.SelectedIndex) Then
                IsPreDefinedPointSequenceSelected = True
            End If
            i = i + 1
        End While
    End Function


    ''' <summary>
    ''' Each new selection rebuilds the point list and enables the add and delete buttons. Deleting
    ''' the whole sequence is then turned off again for pre-defined sequences, although single
    ''' points can still be deleted after confirmation.
    ''' </summary>
    Private Sub lstAvailPointSeqs_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAvailPointSeqs.SelectedIndexChanged
        If IsInitializing = True Then
            Return
        End If

        RefreshPoints(True)
        cmdDeletePointSeq.Enabled = True
        cmdAddPoint.Enabled = True
        cmdDeletePoint.Enabled = True
        If IsPreDefinedPointSequenceSelected(m_SetupCalib.PointSequences.DefChoreographyNames) Then
            cmdDeletePointSeq.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lstPoints from the model, one row per point: "index   X   Y   Z   Speed" with three
    ''' spaces between fields. For example, point 2 at X 10.5, Y 3, Z -1 and speed 50 becomes "2
    ''' 10.5   3   -1   50". lstPoints_SelectedIndexChanged splits on the same separator, so
    ''' changing the layout here breaks reading the rows back.
    ''' </summary>
    Private Sub RefreshPoints(ByRef selectLast As Boolean)
        Dim sz, s As String
        Dim i As Short
        Dim Point As CPointSequencePoint
        Dim PtSeq As CPointSequence
        Dim TeachPoint As CTeachPoint
        sz = GetItemString(lstAvailPointSeqs, lstAvailPointSeqs.SelectedIndex)
        txtPointSeqDesc.Text = sz
        lstPoints.Items.Clear()
        PtSeq = m_SetupCalib.PointSequences.GetChoreograph(sz, enumTypeChoreograph.eChoreographApproach)
        TeachPoint = GetDeckTeachPoint(m_DeckSetupCalib.ReferenceLoc)
        ' With an empty sequence the range is 0 To -1 and no rows are added; CShort fails for
        ' counts above 32767.
        For i = 0 To CShort(PtSeq.Count - 1)
            Point = PtSeq.GetChoreographPoint(i)
            s = CStr(i) & "   " _
                & CStr(Point.X) & "   " _
                & CStr(Point.Y) & "   " _
                & CStr(Point.Z) & "   " _
                & CStr(Point.Speed)
            lstPoints.Items.Add(s)
        Next
        If selectLast = True And PtSeq.Count > 0 Then
            ' Selecting the row raises lstPoints_SelectedIndexChanged, which copies that row's
            ' values into the edit boxes.
            lstPoints.SetSelected(PtSeq.Count - 1, True)
        End If
    End Sub

    ''' <summary>
    ''' Errors are ignored, so with no selection or a short row the assignments that fail are
    ''' skipped and those boxes keep their old text.
    ''' </summary>
    Private Sub lstPoints_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstPoints.SelectedIndexChanged
        Dim sz As String
        Dim a() As String
        On Error Resume Next
        If IsInitializing = True Then
            Return
        End If

        sz = GetItemString(lstPoints, lstPoints.SelectedIndex)
        ' a(0) holds the row index and a(1) to a(4) hold X, Y, Z and speed exactly as CStr wrote
        ' them in RefreshPoints.
        a = Split(sz, "   ")
        txtX.Item(4).Text = a(1)
        txtY.Item(4).Text = a(2)
        txtZ.Item(4).Text = a(3)
        txtSpeed.Text = a(4)
    End Sub

    ''' <summary>
    ''' Sets the speed of the selected point from txtSpeed; CSng throws on non-numeric text, so
    ''' RecordChanges checks txtSpeed before this runs.
    ''' </summary>
    Private Sub RecordSpeed()
        Dim PtSeq As CPointSequence
        Dim Point As CPointSequencePoint
        If lstPoints.SelectedIndex >= 0 Then
            PtSeq = m_SetupCalib.PointSequences.GetChoreograph(txtPointSeqDesc.Text, enumTypeChoreograph.eChoreographApproach)
            Point = PtSeq.GetChoreographPoint(lstPoints.SelectedIndex)
            Point.Speed = CSng(txtSpeed.Text)
        End If
    End Sub

    ''' <summary>
    ''' Always passes okToUpdate as True, so a click marks the setup as changed and raises
    ''' ChangesToHOC.
    ''' </summary>
    Private Sub cmdRecord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRecord.Click
        RecordChanges(eventSender, eventArgs, True)
    End Sub

    ''' <summary>
    ''' The sender's position in the cmdRecord control array picks the tab, and the same index
    ''' selects the X, Y and Z boxes. okToUpdate controls only the ChangesMade flag and the
    ''' ChangesToHOC event; the values are written in either case once the checks pass.
    ''' </summary>
    Private Sub RecordChanges(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs, ByVal okToUpdate As Boolean)
        Dim TeachPt As CTeachPoint
        Dim index As Short
        Dim lastSelectedIndex As Short
        index = cmdRecord.GetIndex(eventSender)
        If Not IsNumeric(txtX.Item(index).Text) _
        Or Not IsNumeric(txtY.Item(index).Text) _
        Or Not IsNumeric(txtZ.Item(index).Text) Then
            MsgBox("X,Y or Z is not numeric. Please adjust accordingly.", MsgBoxStyle.OKOnly, POPUP_TITLE)
            Exit Sub
        End If
        If okToUpdate = True Then
            m_SetupCalib.ChangesMade = True
        End If
        ' For the reference location, offset 0 is passed, so RecordX/Y/Z store the entered value
        ' as both the absolute and the relative value.
        If index = TAB_REF_LOC Then 'The Deck Location
            RecordX(index, 0)
            RecordY(index, 0)
            RecordZ(index, 0)

            ' True is passed only when the description box names a location other than the current
            ' reference location.
            If m_DeckSetupCalib.ReferenceLoc <> txtDeckRefLocDesc.Text Then
                ChangeReferenceLocation(True)
            Else
                ChangeReferenceLocation(False)
            End If
            ' The gantry's reference coordinates are taken straight from the entered text, which
            ' passed IsNumeric above.
            m_GantrySetupCalib.RefLocX = CSng(txtX.Item(index).Text)
            m_GantrySetupCalib.RefLocY = CSng(txtY.Item(index).Text)
            m_GantrySetupCalib.RefLocZ = CSng(txtZ.Item(index).Text)
            If okToUpdate = True Then
                RaiseEvent ChangesToHOC(Me, New ChangesToHOCEventArgs("Offsets changed for ref loc: " & m_DeckSetupCalib.ReferenceLoc))
            End If
        Else 'Devices, Arrays and Pt Sequences
            ' Speed is checked on every tab except the reference location, including devices and
            ' arrays, because all of them share the one txtSpeed box.
            If Not IsNumeric(txtSpeed.Text) Then
                MsgBox("Speed is not numeric. Please adjust accordingly.", MsgBoxStyle.OKOnly, POPUP_TITLE)
            Else
                If index = TAB_DEVICES Then
                    ' Devices use lstChoices element 0 and arrays use element 1; with nothing
                    ' selected the message says whether the list is empty or just has no
                    ' selection.
                    If lstChoices.Item(0).SelectedIndex < 0 Then
                        If lstChoices.Item(0).Items.Count > 0 Then
                            MsgBox("Please select a Device, then try again.", MsgBoxStyle.OKOnly, POPUP_TITLE)
                        Else
                            MsgBox("There are no Devices to Teach.", MsgBoxStyle.OKOnly, POPUP_TITLE)
                        End If
                        Exit Sub
                    End If
                ElseIf index = TAB_ARRAYS Then
                    If lstChoices.Item(1).SelectedIndex < 0 Then
                        If lstChoices.Item(1).Items.Count > 0 Then
                            MsgBox("Please select an Array, then try again.", MsgBoxStyle.OKOnly, POPUP_TITLE)
                        Else
                            MsgBox("There are no Arrays to Teach.", MsgBoxStyle.OKOnly, POPUP_TITLE)
                        End If
                        Exit Sub
                    End If
                End If

                ' The current reference location's relative teach point is the offset that
                ' RecordX/Y/Z subtract for deck and head values and add for point-sequence values.
                TeachPt = GetDeckTeachPoint(m_DeckSetupCalib.ReferenceLoc)

                RecordX(index, CSng(TeachPt.XaxisRel))
                RecordY(index, CSng(TeachPt.YaxisRel))
                RecordZ(index, CSng(TeachPt.ZaxisRel))


                If index = TAB_PT_SEQS Then
                    If lstPoints.Items.Count > 0 Then
                        RecordSpeed()
                        ' Saved before RefreshPoints(False) clears the list, then selected again
                        ' so the edited row stays highlighted and its values reload into the
                        ' boxes.
                        lastSelectedIndex = lstPoints.SelectedIndex
                        RefreshPoints(False)
                        lstPoints.SetSelected(lastSelectedIndex, True)
                    End If
                End If
                If okToUpdate = True Then
                    If index = TAB_DECK_LOCS Then
                        RaiseEvent ChangesToHOC(Me, New ChangesToHOCEventArgs("Deck location offsets changed."))
                    ElseIf index = TAB_DEVICES Then
                        RaiseEvent ChangesToHOC(Me, New ChangesToHOCEventArgs("Device offsets changed."))
                    ElseIf index = TAB_ARRAYS Then
                        RaiseEvent ChangesToHOC(Me, New ChangesToHOCEventArgs("Array offsets changed."))
                    ElseIf index = TAB_PT_SEQS Then
                        RaiseEvent ChangesToHOC(Me, New ChangesToHOCEventArgs("Point Sequence offsets changed."))
                    End If

                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Writes the tip height from the indexed text box into the active head element; non-numeric
    ''' text makes CSng throw.
    ''' </summary>
    Private Sub RecordTipHeight(ByRef index As Short)
        Dim ParameterValue As Single
        ParameterValue = CSng(txtTeachTip.Item(index).Text)
        m_ActHeadElement.TeachTipHeight = ParameterValue
    End Sub

    ''' <summary>
    ''' Builds "Designation:State" for each head element, with "Shukker" replaced by "Shucker" in
    ''' the state, and returns the first whose key equals Name. For example, designation "A" with
    ''' state "Shukker" matches "A:Shucker". Returns Nothing when no element matches.
    ''' </summary>
    Private Function GetHeadElement(ByRef Name As String) As CHeadElement
        Dim elmHB As CHeadElement
        Dim hbState As String
        GetHeadElement = Nothing
        For Each elmHB In m_HeadSetupCalib.HeadElementsCol
            hbState = elmHB.Designation & ":" & ReplaceString(elmHB.State, "Shukker", "Shucker")
            If hbState = Name Then
                GetHeadElement = elmHB
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' The entered X is stored as the absolute Xaxis, and XaxisRel is derived from it by the rules
    ''' of each tab. On a failed lookup the method returns early and changes nothing.
    ''' </summary>
    Private Sub RecordX(ByRef index As Short, ByRef sngValueRefLoc As Single)
        Dim elmHB As CHeadElement
        Dim ParameterValue As Single
        Dim ptSeq As CPointSequence
        Dim pt As CPointSequencePoint
        Dim arrayName As String
        Dim instrument As String
        Dim baseLine As String
        Dim hbState As String
        ParameterValue = CSng(txtX.Item(index).Text)
        instrument = String.Empty
        baseLine = String.Empty
        hbState = String.Empty
        If index = TAB_REF_LOC Then
            m_ActDeckElement.TeachPoint.XaxisRel = ParameterValue
            m_ActDeckElement.TeachPoint.Xaxis = ParameterValue
        ElseIf index = TAB_DECK_LOCS Then
            arrayName = m_ActDeckElement.Designation
            ' instrument and baseLine are filled in by this call; the key is
            ' "instrument:baseline", or just the instrument when baseLine is empty.
            m_SetupCalib.DeckArrangement.GetTeachInformationForInstrumentLocation(SCICLONE_INSTRUMENT, arrayName, instrument, baseLine)
            hbState = instrument
            If baseLine <> "" Then hbState = instrument & ":" & baseLine
            ' Unless the key is MAIN_ARRAY, the location is measured from a teaching head element,
            ' which must already be taught.
            If hbState <> MAIN_ARRAY Then
                elmHB = GetHeadElement(hbState)
                If elmHB IsNot Nothing Then
                    ParameterValue = ParameterValue - elmHB.TeachPoint.XaxisRel
                Else
                    MsgBox(hbState & " is not taught.  Please teach the teaching device before teaching this location.", MsgBoxStyle.OKOnly, POPUP_TITLE)
                    Return
                End If
            End If
            ' For example, entered 120, teaching-device XaxisRel 20 and reference offset 50 give
            ' Xaxis 100 and XaxisRel 50, because ParameterValue already had the 20 taken off.
            m_ActDeckElement.TeachPoint.XaxisRel = ParameterValue - sngValueRefLoc
            m_ActDeckElement.TeachPoint.Xaxis = ParameterValue
        ElseIf index <= TAB_ARRAYS Then
            m_ActHeadElement.TeachPoint.XaxisRel = ParameterValue - sngValueRefLoc
            m_ActHeadElement.TeachPoint.Xaxis = ParameterValue
        ElseIf index = TAB_PT_SEQS Then
            If lstPoints.SelectedIndex >= 0 Then
                ptSeq = m_SetupCalib.PointSequences.GetChoreograph(txtPointSeqDesc.Text, enumTypeChoreograph.eChoreographApproach)
                pt = ptSeq.GetChoreographPoint(lstPoints.SelectedIndex)
                pt.X = ParameterValue
                ' Point sequences add the offset instead of subtracting it: X 10 with offset 50
                ' gives XRel 60.
                pt.XRel = ParameterValue + sngValueRefLoc
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like RecordX for the Y axis; see RecordX for the deck-location derivation.
    ''' </summary>
    Private Sub RecordY(ByRef index As Short, ByRef sngValueRefLoc As Single)
        Dim elmHB As CHeadElement
        Dim ParameterValue As Single
        Dim ptSeq As CPointSequence
        Dim pt As CPointSequencePoint
        Dim arrayName As String
        Dim instrument As String
        Dim baseLine As String
        Dim hbState As String
        ParameterValue = CSng(txtY.Item(index).Text)
        instrument = String.Empty
        baseLine = String.Empty
        hbState = String.Empty
        If index = TAB_REF_LOC Then
            m_ActDeckElement.TeachPoint.YaxisRel = ParameterValue
            m_ActDeckElement.TeachPoint.Yaxis = ParameterValue
        ElseIf index = TAB_DECK_LOCS Then
            arrayName = m_ActDeckElement.Designation
            m_SetupCalib.DeckArrangement.GetTeachInformationForInstrumentLocation(SCICLONE_INSTRUMENT, arrayName, instrument, baseLine)
            hbState = instrument
            If baseLine <> "" Then hbState = instrument & ":" & baseLine
            If hbState <> MAIN_ARRAY Then
                elmHB = GetHeadElement(hbState)
                If elmHB IsNot Nothing Then
                    ParameterValue = ParameterValue - elmHB.TeachPoint.YaxisRel
                Else
                    ' Returns without a message because RecordChanges calls RecordX first, and
                    ' RecordX has already told the user about the untaught device.
                    Return
                End If
            End If
            m_ActDeckElement.TeachPoint.YaxisRel = ParameterValue - sngValueRefLoc
            m_ActDeckElement.TeachPoint.Yaxis = ParameterValue
        ElseIf index <= TAB_ARRAYS Then
            m_ActHeadElement.TeachPoint.YaxisRel = ParameterValue - sngValueRefLoc
            m_ActHeadElement.TeachPoint.Yaxis = ParameterValue
        ElseIf index = TAB_PT_SEQS Then
            If lstPoints.SelectedIndex >= 0 Then
                ptSeq = m_SetupCalib.PointSequences.GetChoreograph(txtPointSeqDesc.Text, enumTypeChoreograph.eChoreographApproach)
                pt = ptSeq.GetChoreographPoint(lstPoints.SelectedIndex)
                pt.Y = ParameterValue
                pt.YRel = ParameterValue + sngValueRefLoc
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like RecordX for the Z axis and, like RecordY, leaves the untaught-device message to
    ''' RecordX.
    ''' </summary>
    Private Sub RecordZ(ByRef index As Short, ByRef sngValueRefLoc As Single)
        Dim elmHB As CHeadElement
        Dim ParameterValue As Single
        Dim ptSeq As CPointSequence
        Dim pt As CPointSequencePoint
        Dim arrayName As String
        Dim instrument As String
        Dim baseLine As String
        Dim hbState As String
        ParameterValue = CSng(txtZ.Item(index).Text)
        instrument = String.Empty
        baseLine = String.Empty
        hbState = String.Empty
        If index = TAB_REF_LOC Then
            m_ActDeckElement.TeachPoint.ZaxisRel = ParameterValue
            m_ActDeckElement.TeachPoint.Zaxis = ParameterValue
        ElseIf index = TAB_DECK_LOCS Then
            arrayName = m_ActDeckElement.Designation
            m_SetupCalib.DeckArrangement.GetTeachInformationForInstrumentLocation(SCICLONE_INSTRUMENT, arrayName, instrument, baseLine)
            hbState = instrument
            If baseLine <> "" Then hbState = instrument & ":" & baseLine
            If hbState <> MAIN_ARRAY Then
                elmHB = GetHeadElement(hbState)
                If elmHB IsNot Nothing Then
                    ParameterValue = ParameterValue - elmHB.TeachPoint.ZaxisRel
                Else
                    Return
                End If
            End If
            m_ActDeckElement.TeachPoint.ZaxisRel = ParameterValue - sngValueRefLoc
            m_ActDeckElement.TeachPoint.Zaxis = ParameterValue
        ElseIf index <= TAB_ARRAYS Then
            m_ActHeadElement.TeachPoint.ZaxisRel = ParameterValue - sngValueRefLoc
            m_ActHeadElement.TeachPoint.Zaxis = ParameterValue
        ElseIf index = TAB_PT_SEQS Then
            If lstPoints.SelectedIndex >= 0 Then
                ptSeq = m_SetupCalib.PointSequences.GetChoreograph(txtPointSeqDesc.Text, enumTypeChoreograph.eChoreographApproach)
                pt = ptSeq.GetChoreographPoint(lstPoints.SelectedIndex)
                pt.Z = ParameterValue
                pt.ZRel = ParameterValue + sngValueRefLoc
            End If
        End If
    End Sub

    ''' <summary>
    ''' Points the jog control at this form and the calibration's serial link. In simulated mode
    ''' jogging is always enabled; otherwise the jog control and the taught-position button follow
    ''' Jog.IsConnected. The axis limits tab has no taught-position button to change, and any
    ''' runtime error here is ignored.
    ''' </summary>
    Private Sub ControlJogScreen(ByRef index As Short)
        On Error Resume Next
        Jog.JogParent = JogGantryControl.enumJogParent.JogParent_HOCSetupCalibration
        Jog.Vexta = m_SetupCalib.VextaComm
        If m_MyDevice.OperationalMode = MileVia.Shared.DCCInterfaces.enumOperationalMode.OperationalModeSimulated Then
            If index <> TAB_XYZ_LIMITS Then cmdTaughtPos.Item(index).Enabled = True
            Jog.Enabled = True
        Else
            If Jog.IsConnected = True Then
                If index <> TAB_XYZ_LIMITS Then cmdTaughtPos.Item(index).Enabled = True
                Jog.Enabled = True
            Else
                If index <> TAB_XYZ_LIMITS Then cmdTaughtPos.Item(index).Enabled = False
                Jog.Enabled = False
            End If
        End If
    End Sub

    Private Sub cmdTaughtPos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTaughtPos.Click
        Dim index As Short
        index = cmdTaughtPos.GetIndex(eventSender)
        If Not IsNumeric(txtX.Item(index).Text) _
        Or Not IsNumeric(txtY.Item(index).Text) _
        Or Not IsNumeric(txtZ.Item(index).Text) Then
            MsgBox("X,Y or Z is not numeric. Please adjust accordingly.", MsgBoxStyle.OKOnly, POPUP_TITLE)
        Else
            ' The axes are first set to the entered coordinates, and then the gantry is moved to
            ' the same coordinates as a reference.
            Jog.SetXYZ(CSng(txtX.Item(index).Text), CSng(txtY.Item(index).Text), CSng(txtZ.Item(index).Text))
            Jog.GoToReference(CSng(txtX.Item(index).Text), CSng(txtY.Item(index).Text), CSng(txtZ.Item(index).Text))
        End If
    End Sub

    Private Sub optXMin_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optXMin.CheckedChanged
        If IsInitializing = True Then
            Return
        End If

        ' Checked is read through late binding, which Option Strict Off allows. The option that
        ' loses its check does nothing, so the one being checked leaves only its own limit box
        ' editable.
        If eventSender.Checked Then
            DisableAllXYZLimits()
            txtXMin.Enabled = True
        End If
    End Sub

    Private Sub optXMax_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optXMax.CheckedChanged
        If IsInitializing = True Then
            Return
        End If

        If eventSender.Checked Then
            DisableAllXYZLimits()
            txtXMax.Enabled = True
        End If
    End Sub

    Private Sub optYMin_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optYMin.CheckedChanged
        If IsInitializing = True Then
            Return
        End If

        If eventSender.Checked Then
            DisableAllXYZLimits()
            txtYMin.Enabled = True
        End If
    End Sub

    Private Sub optYMax_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optYMax.CheckedChanged
        If IsInitializing = True Then
            Return
        End If

        If eventSender.Checked Then
            DisableAllXYZLimits()
            txtYMax.Enabled = True
        End If
    End Sub

    Private Sub optZMin_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optZMin.CheckedChanged
        If IsInitializing = True Then
            Return
        End If

        If eventSender.Checked Then
            DisableAllXYZLimits()
            txtZMin.Enabled = True
        End If
    End Sub

    Private Sub optZMax_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optZMax.CheckedChanged
        If IsInitializing = True Then
            Return
        End If

        If eventSender.Checked Then
            DisableAllXYZLimits()
            txtZMax.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Locks all six limit boxes so that each option handler can then unlock just one.
    ''' </summary>
    Private Sub DisableAllXYZLimits()
        txtXMin.Enabled = False
        txtXMax.Enabled = False
        txtYMin.Enabled = False
        txtYMax.Enabled = False
        txtZMin.Enabled = False
        txtZMax.Enabled = False
    End Sub

    ''' <summary>
    ''' While an entry is invalid the tab switch is cancelled and the error message is suppressed.
    ''' Otherwise the new tab index is stored, the location or limits to show are loaded, and
    ''' jogging is set up for that tab.
    ''' </summary>
    Private Sub TabControlMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControlMain.Selecting
        On Error Resume Next
        If m_IsInvalidDataEntry Then
            Me.IsDisplayErrorMessage = False
            e.Cancel = True
            Exit Sub
        End If
        m_TabIndex = e.TabPageIndex
        If ((m_TabIndex = TAB_REF_LOC) Or (m_TabIndex = TAB_DEVICES) Or (m_TabIndex = TAB_ARRAYS)) Then
            AddLocation(m_TabIndex, m_DeckSetupCalib.ReferenceLoc, False)
            If ((m_TabIndex = TAB_DEVICES) Or (m_TabIndex = TAB_ARRAYS)) Then
                ' The active head element index is the tab's offset from TAB_DEVICES.
                SetActiveHeadElement(m_TabIndex - TAB_DEVICES)
            End If
        ElseIf m_TabIndex = TAB_DECK_LOCS Then
            ' On the first visit the deck tab opens on FIRST_DECK_LOCATION, or on
            ' SECOND_DECK_LOCATION when the first is the reference location, so it never starts on
            ' the reference.
            If m_LastDeckLocation = "" Then
                m_LastDeckLocation = FIRST_DECK_LOCATION
                If m_LastDeckLocation = m_DeckSetupCalib.ReferenceLoc Then
                    m_LastDeckLocation = SECOND_DECK_LOCATION
                End If
            End If
            AddLocation(m_TabIndex, m_LastDeckLocation, False)
        ElseIf m_TabIndex = TAB_XYZ_LIMITS Then
            ' The limit boxes show the gantry's absolute axis limits in millimetres, as CStr
            ' formats them.
            txtXMax.Text = CStr(m_GantrySetupCalib.XAxisCalib.MaxAbsoluteInMM)
            txtXMin.Text = CStr(m_GantrySetupCalib.XAxisCalib.MinAbsoluteInMM)
            txtYMax.Text = CStr(m_GantrySetupCalib.YAxisCalib.MaxAbsoluteInMM)
            txtYMin.Text = CStr(m_GantrySetupCalib.YAxisCalib.MinAbsoluteInMM)
            txtZMax.Text = CStr(m_GantrySetupCalib.ZAxisCalib.MaxAbsoluteInMM)
            txtZMin.Text = CStr(m_GantrySetupCalib.ZAxisCalib.MinAbsoluteInMM)
        End If
        ControlJogScreen(m_TabIndex)
    End Sub
End Class
