' Binds the form to a device and to a setup-calibration object, and edits gantry axis limits,
' head-element teach points, tip heights and point sequences. IDvSetupCalibrationGUI_AttachTo must
' run before the other handlers, because it caches the deck, head, gantry, main-array and Z8
' calibrations in fields they all read. Point-sequence edits are looked up by name. Adding a
' point, swapping points and adding a sequence use the text in txtPointSeqDesc, while copy and
' delete use the entry selected in lstAvailPointSeqs. On the Zephyr platform the sequence list is
' filtered and adding or copying a sequence is refused.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports MileVia.Shared.DCCInterfaces
Imports MileVia.Shared.GeneralInterfaces
Imports MileVia.Maestro.SysController.SysControllerInterfaces
Imports MileVia.Maestro.JogGantryControl
Imports MileVia.Maestro.DeckLayoutUI

Partial Public Class ControlGUI

#Region " Form Update Functions (UpdateXYZLimitToSysControllerFromUI()) "

    ''' <summary>
    ''' Pushes all six limit text boxes to the gantry mover with every axis flag True, without
    ''' touching m_GantrySetupCalib as cmdRecordLimit_Click does. CType from String to Single throws
    ''' InvalidCastException on text that is not numeric.
    ''' </summary>
    Private Sub UpdateXYZLimitToSysControllerFromUI()
        Dim extGantryMover As IGantryMover = m_SetupCalib.VextaComm
        extGantryMover.SetPositionMaxXYZ(CType(txtXMax.Text, Single), CType(txtYMax.Text, Single), CType(txtZMax.Text, Single), True, True, True)
        extGantryMover.SetPositionMinXYZ(CType(txtXMin.Text, Single), CType(txtYMin.Text, Single), CType(txtZMin.Text, Single), True, True, True)
    End Sub

#End Region

#Region " Button Events "

    ''' <summary>
    ''' Records only the bound whose option button is checked, and does nothing if none is. Each
    ''' branch writes the rounded value into the axis calibration, shows it back in its text box,
    ''' and sends it to the mover with zero and False for the other two axes. It then raises
    ''' ChangesToHOC with a message naming the axis and bound.
    ''' </summary>
    Private Sub cmdRecordLimit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRecordLimit.Click
        Dim extGantryMover As IGantryMover = m_SetupCalib.VextaComm
        If optXMax.Checked Then
            ' Math.Round widens the Single to Double and the result is narrowed back. If
            ' DEFAULT_DECIMALS were 2, "123.4567" would be stored and shown as 123.46. The mover
            ' then receives the value parsed again from that rewritten text.
            m_GantrySetupCalib.XAxisCalib.MaxAbsoluteInMM = CType(System.Math.Round(CType(txtXMax.Text, Single), DEFAULT_DECIMALS), Single)
            txtXMax.Text = CStr(m_GantrySetupCalib.XAxisCalib.MaxAbsoluteInMM)
            extGantryMover.SetPositionMaxXYZ(CType(txtXMax.Text, Single), 0, 0, True, False, False)
            RaiseEvent ChangesToHOC(Me, New ControlGUI.ChangesToHOCEventArgs("X Axis Max Limit Changed"))
        ElseIf optXMin.Checked Then
            m_GantrySetupCalib.XAxisCalib.MinAbsoluteInMM = CType(System.Math.Round(CType(txtXMin.Text, Single), DEFAULT_DECIMALS), Single)
            txtXMin.Text = CStr(m_GantrySetupCalib.XAxisCalib.MinAbsoluteInMM)
            extGantryMover.SetPositionMinXYZ(CType(txtXMin.Text, Single), 0, 0, True, False, False)
            RaiseEvent ChangesToHOC(Me, New ControlGUI.ChangesToHOCEventArgs("X Axis Min Limit Changed"))
        ElseIf optYMax.Checked Then
            m_GantrySetupCalib.YAxisCalib.MaxAbsoluteInMM = CType(System.Math.Round(CType(txtYMax.Text, Single), DEFAULT_DECIMALS), Single)
            txtYMax.Text = CStr(m_GantrySetupCalib.YAxisCalib.MaxAbsoluteInMM)
            extGantryMover.SetPositionMaxXYZ(0, CType(txtYMax.Text, Single), 0, False, True, False)
            RaiseEvent ChangesToHOC(Me, New ControlGUI.ChangesToHOCEventArgs("Y Axis Max Limit Changed"))
        ElseIf optYMin.Checked Then
            m_GantrySetupCalib.YAxisCalib.MinAbsoluteInMM = CType(System.Math.Round(CType(txtYMin.Text, Single), DEFAULT_DECIMALS), Single)
            txtYMin.Text = CStr(m_GantrySetupCalib.YAxisCalib.MinAbsoluteInMM)
            extGantryMover.SetPositionMinXYZ(0, CType(txtYMin.Text, Single), 0, False, True, False)
            RaiseEvent ChangesToHOC(Me, New ControlGUI.ChangesToHOCEventArgs("Y Axis Min Limit Changed"))
        ElseIf optZMax.Checked Then
            m_GantrySetupCalib.ZAxisCalib.MaxAbsoluteInMM = CType(System.Math.Round(CType(txtZMax.Text, Single), DEFAULT_DECIMALS), Single)
            txtZMax.Text = CStr(m_GantrySetupCalib.ZAxisCalib.MaxAbsoluteInMM)
            extGantryMover.SetPositionMaxXYZ(0, 0, CType(txtZMax.Text, Single), False, False, True)
            RaiseEvent ChangesToHOC(Me, New ControlGUI.ChangesToHOCEventArgs("Z Axis Max Limit Changed"))
        ElseIf optZMin.Checked Then
            m_GantrySetupCalib.ZAxisCalib.MinAbsoluteInMM = CType(System.Math.Round(CType(txtZMin.Text, Single), DEFAULT_DECIMALS), Single)
            txtZMin.Text = CStr(m_GantrySetupCalib.ZAxisCalib.MinAbsoluteInMM)
            extGantryMover.SetPositionMinXYZ(0, 0, CType(txtZMin.Text, Single), False, False, True)
            RaiseEvent ChangesToHOC(Me, New ControlGUI.ChangesToHOCEventArgs("Z Axis Min Limit Changed"))
        End If
    End Sub

    Private Sub cmdTeachTip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTeachTip.Click
        ' The clicked button's position in the cmdTeachTip control array picks the matching
        ' txtTeachTip box.
        Dim Index As Short = cmdTeachTip.GetIndex(CType(eventSender, System.Windows.Forms.Button))

        ' Text that is not numeric ends the handler before anything is recorded.
        If Not IsNumeric(txtTeachTip(Index).Text) Then
            MsgBox("Tip Height is not numeric. Please adjust accordingly.", MsgBoxStyle.OkOnly, POPUP_TITLE)
            Exit Sub
        End If

        ' The restart notice is shown before RecordTipHeight runs, so it appears even if recording
        ' fails.
        MsgBox("Please restart Maestro software for Tip Height modification to take affect.")

        Call RecordTipHeight(Index)
    End Sub

#End Region

#Region " IDvDeviceControlGUI "

    ''' <summary>
    ''' CType throws InvalidCastException if the device is not a CDeviceControl. Each attach resets
    ''' the invalid-entry flag to False and turns error display back on, whatever
    ''' IsDisplayErrorMessage set earlier.
    ''' </summary>
    Public Sub AttachTo(ByRef aDevice As IDvDeviceControl) Implements IDvDeviceControlGUI.AttachTo

        m_MyDevice = CType(aDevice, CDeviceControl)
        m_strDesignation = aDevice.Designation
        m_IsInvalidDataEntry = False
        m_DisplayErrorMessage = True

    End Sub

    Public ReadOnly Property DeviceDescription() As String Implements IDvDeviceControlGUI.DeviceDescription
        Get
            ' Holds the designation captured by AttachTo and stays unset until AttachTo has run.
            DeviceDescription = m_strDesignation
        End Get
    End Property

    Public ReadOnly Property SubDevicesControlGUI() As System.Collections.Generic.List(Of IDvDeviceControlGUI) Implements IDvDeviceControlGUI.SubDevicesControlGUI
        Get
            ' Always Nothing, so callers must handle a missing list rather than an empty one.
            SubDevicesControlGUI = Nothing ' no subdevice for now.
        End Get
    End Property

    Public ReadOnly Property SetupCalibrationDescription() As String Implements IDvSetupCalibrationGUI.SetupCalibrationDescription
        Get
            Return "MaestroHOC Calibration"
        End Get
    End Property

    ''' <summary>
    ''' The value set is ignored.
    ''' </summary>
    Public WriteOnly Property PresentationLanguage() As String Implements IDvSetupCalibrationGUI.PresentationLanguage
        Set(ByVal Value As String)

        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing for every instruction.
    ''' </summary>
    Public Function NewInstructionGUI(ByRef anInstruction As IDvInstruction) As IDvInstructionGUI Implements IDvDeviceControlGUI.NewInstructionGUI
        Dim resultGUI As IDvInstructionGUI = Nothing
        Return resultGUI
    End Function

    Public ReadOnly Property IsInvalidDataEntry() As Boolean Implements IDvDeviceControlGUI.IsInvalidDataEntry
        Get
            IsInvalidDataEntry = m_IsInvalidDataEntry
        End Get
    End Property

    ''' <summary>
    ''' A later AttachTo overwrites this value with True.
    ''' </summary>
    Public WriteOnly Property IsDisplayErrorMessage() As Boolean Implements IDvDeviceControlGUI.IsDisplayErrorMessage
        Set(ByVal Value As Boolean)
            m_DisplayErrorMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' The order is required. The sub-calibrations are cached first because every later step reads
    ''' m_DeckSetupCalib. CreateCopy runs after SetAbsolutePositions. The point list is filled and
    ''' refreshed before PerformJogSetup.
    ''' </summary>
    Private Sub IDvSetupCalibrationGUI_AttachTo(ByRef aSetupCalibration As MileVia.Shared.DCCInterfaces.IDvSetupCalibration) Implements IDvSetupCalibrationGUI.AttachTo
        m_SetupCalib = CType(aSetupCalibration, CSetupCalibration)

        m_DeckSetupCalib = CType(m_SetupCalib.DeckSetupCalib, CDeckSetupCalib)
        m_HeadSetupCalib = CType(m_SetupCalib.HeadSetupCalib, CHeadSetupCalib)
        m_GantrySetupCalib = m_SetupCalib.GantrySetupCalib
        m_MainArraySetupCalib = m_SetupCalib.MainArraySetupCalib
        m_Z8SetupCalib = m_SetupCalib.Z8SetupCalib

        SetAbsolutePositions()
        ' The extra parentheses turn each argument into an expression. Even a ByRef parameter
        ' therefore cannot reassign these properties.
        m_SetupCalib.CreateCopy((m_DeckSetupCalib.ReferenceLoc), (m_DeckSetupCalib.DeckElementsCol), (m_HeadSetupCalib.HeadElementsCol), (m_SetupCalib.PointSequences.ColPointSequences), m_GantrySetupCalib)

        ucLayout(0).HighlightLocation((m_DeckSetupCalib.ReferenceLoc))

        ' Layout 1 highlights the deck location that is not the reference. A reference of
        ' FIRST_DECK_LOCATION shows SECOND_DECK_LOCATION, and any other reference value shows
        ' FIRST_DECK_LOCATION.
        If (m_DeckSetupCalib.ReferenceLoc = FIRST_DECK_LOCATION) Then
            txtDeckLocDesc.Text = SECOND_DECK_LOCATION
            ucLayout(1).HighlightLocation(SECOND_DECK_LOCATION)
        Else
            txtDeckLocDesc.Text = FIRST_DECK_LOCATION
            ucLayout(1).HighlightLocation(FIRST_DECK_LOCATION)
        End If

        ' Maps the head type to its display text. Any type other than HVH, LVH or NL100 gets the
        ' unknown text, which is always in cmbTeachHead and so can be found by the selection
        ' below.
        If m_DeckSetupCalib.THeadTyp = DeckElementType.HEAD_HVH Then
            m_DeckSetupCalib.THeadTypText = HDTYPSTR_HVH
        ElseIf m_DeckSetupCalib.THeadTyp = DeckElementType.HEAD_LVH Then
            m_DeckSetupCalib.THeadTypText = HDTYPSTR_LVH
        ElseIf m_DeckSetupCalib.THeadTyp = DeckElementType.HEAD_NL100 Then
            m_DeckSetupCalib.THeadTypText = HDTYPSTR_NL100
        Else
            m_DeckSetupCalib.THeadTypText = HDTYPSTR_UNKNOWN
        End If


        ' The active deck element is the one at the reference location. AddLocation fills the
        ' reference-location tab from it.
        m_ActDeckElement = m_DeckSetupCalib.DeckElementForLocation(m_DeckSetupCalib.ReferenceLoc)
        Call AddLocation(TAB_REF_LOC, (m_DeckSetupCalib.ReferenceLoc), False)
        Call EstablishDeviceAndArrayListToTeach()
        ' Entries are appended in the order HVH, LVH, NL100 and unknown. Without a main-array
        ' calibration, only the unknown entry is added.
        If m_MainArraySetupCalib IsNot Nothing Then
            cmbTeachHead.Items.Add(HDTYPSTR_HVH)
            cmbTeachHead.Items.Add(HDTYPSTR_LVH)
        End If

        If m_MainArraySetupCalib IsNot Nothing AndAlso enumPlatformTypes.Zephyr <> m_MainArraySetupCalib.platformType Then
            cmbTeachHead.Items.Add(HDTYPSTR_NL100)
        End If

        cmbTeachHead.Items.Add(HDTYPSTR_UNKNOWN)
        ' Selects by exact text. The unknown entry is always added, but NL100 is left out on
        ' Zephyr and without a main-array calibration; a text with no matching entry yields
        ' index -1 and no selection.
        cmbTeachHead.SelectedIndex = cmbTeachHead.FindStringExact(m_DeckSetupCalib.THeadTypText)

        ' show only plate name if show plate details is unchecked
        UpdateLayouts()
        ' Layouts 2 and 3 highlight the reference location only after UpdateLayouts has configured
        ' and shown them.
        ucLayout(2).HighlightLocation((m_DeckSetupCalib.ReferenceLoc))
        ucLayout(3).HighlightLocation((m_DeckSetupCalib.ReferenceLoc))

        Call RepopulateAvailList()
        ' Requires at least one listed sequence. SetSelected(0) throws ArgumentOutOfRangeException
        ' on an empty list.
        lstAvailPointSeqs.SetSelected(0, True)
        Call RefreshPoints(True)


        Call PerformJogSetup()

        ' The deck-refreshed flag is cleared at the end of each setup-calibration attach.
        m_bDeckRefreshed = False

    End Sub

    ''' <summary>
    ''' Without a main-array calibration, the platform keeps its default zero enum value. Every
    ''' layout control gets plate details turned off, the same platform, and Show. Nothing changes
    ''' when no setup calibration is attached.
    ''' </summary>
    Private Sub UpdateLayouts()
        Dim platform As enumPlatformTypes
        If Not m_MainArraySetupCalib Is Nothing Then
            platform = m_MainArraySetupCalib.platformType
        End If
        If Not m_SetupCalib Is Nothing Then
            For i As Short = 0 To ucLayout.Count - 1
                ucLayout(i).ShowPlateDetails = False
                ucLayout(i).Platform = platform
                ucLayout(i).Show()
            Next i
        End If
    End Sub

    Private Sub IGActiveXCtrlTypeGUI_AttachTo(ByRef anObject As Object) Implements IGActiveXCtrlTypeGUI.AttachTo
    End Sub

    Private Sub IGActiveXCtrlTypeGUI_UpdateAttachedObjectFromUI() Implements IGActiveXCtrlTypeGUI.UpdateAttachedObjectFromUI
    End Sub

    Private Sub IGActiveXCtrlTypeGUI_UpdateUIFromAttachedObject() Implements IGActiveXCtrlTypeGUI.UpdateUIFromAttachedObject
    End Sub

    Public Sub ValidateChanges()

    End Sub

    ''' <summary>
    ''' Nothing assigns the result, so it always returns False.
    ''' </summary>
    Public Function isValid() As Boolean

    End Function


#End Region

#Region " Form Events "

    Private Sub cmbDeckPushDir_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDeckPushDir.SelectedIndexChanged
        ' Ignores selection changes raised while the form is still initializing.
        If Me.IsInitializing Then Exit Sub

        Dim Index As Short = cmbDeckPushDir.GetIndex(CType(eventSender, System.Windows.Forms.ComboBox))

        ' The combo's list position is stored directly as the push-direction enum, so the items
        ' must be listed in enum order.
        m_ActDeckElement.PushDirection = CType(cmbDeckPushDir(Index).SelectedIndex, enumPlatePushDirections)
    End Sub

    Private Sub cmbSpecialLocation_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSpecialLocation.SelectedIndexChanged

    End Sub

    Private Sub chkSpecialLocation_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSpecialLocation.CheckStateChanged

        Dim chosenSpecial As String

        ' Exits during initialization, before the combo selection is read.
        If Me.IsInitializing Then Exit Sub

        chosenSpecial = GetItemString(cmbSpecialLocation, cmbSpecialLocation.SelectedIndex)

        ' Only the press-station choice is acted on. Any other selected text leaves the deck
        ' calibration unchanged.
        If chosenSpecial = PRESS_STATION Then
            If chkSpecialLocation.CheckState = System.Windows.Forms.CheckState.Checked Then
                m_DeckSetupCalib.PressStation = True
            Else
                m_DeckSetupCalib.PressStation = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the special-location group for one location. The checkbox is reset, and only
    ''' PRESS_STATION_LOCATION gets a choice, with its checkbox set from the deck calibration. The
    ''' group is hidden for every other location.
    ''' </summary>
    Private Sub FillSpecialLocationChoices(ByRef LocationName As String)
        Dim bSpecialLoc As Boolean
        bSpecialLoc = False

        cmbSpecialLocation.Items.Clear()
        chkSpecialLocation.CheckState = System.Windows.Forms.CheckState.Unchecked

        If LocationName = PRESS_STATION_LOCATION Then
            bSpecialLoc = True
            cmbSpecialLocation.Items.Add(PRESS_STATION)
            ' The combo is filled and selected before the checkbox is set. The CheckStateChanged
            ' it raises then finds PRESS_STATION and writes back the PressStation value just read.
            cmbSpecialLocation.SelectedIndex = 0
            If m_DeckSetupCalib.PressStation Then
                chkSpecialLocation.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                chkSpecialLocation.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End If

        gbSpecialLocation.Visible = bSpecialLoc

    End Sub

#End Region

#Region " ChangeReferenceLocation "

    ''' <summary>
    ''' With newPosition True, positions are made relative before the reference location changes and
    ''' made absolute again afterwards. With newPosition False, only the absolute positions are
    ''' recomputed.
    ''' </summary>
    Private Sub ChangeReferenceLocation(ByRef newPosition As Boolean)

        If newPosition Then
            SetRelativePositions()
            m_DeckSetupCalib.ReferenceLoc = txtDeckRefLocDesc.Text
            ' Keeps the last deck location different from the new reference by switching it to the
            ' other deck location when they coincide.
            If m_LastDeckLocation = m_DeckSetupCalib.ReferenceLoc Then
                If m_DeckSetupCalib.ReferenceLoc = FIRST_DECK_LOCATION Then
                    m_LastDeckLocation = SECOND_DECK_LOCATION
                Else
                    m_LastDeckLocation = FIRST_DECK_LOCATION
                End If
            End If
        End If
        SetAbsolutePositions()
    End Sub

#End Region


#Region " Teaching Point Functions "

    ''' <summary>
    ''' Finds the head element whose "Designation:State" text equals the list entry, with "Shukker"
    ''' replaced by "Shucker". Designation "A" and state "Shukker Up" give "A:Shucker Up". If
    ''' several match, the last one wins. With no match, m_ActHeadElement keeps its previous value.
    ''' </summary>
    Private Sub SetActiveHeadElement(ByRef index As Short)
        Dim headElemDescrip As String

        headElemDescrip = GetItemString(lstChoices(index), lstChoices(index).SelectedIndex)
        txtChoiceDesc(index).Text = headElemDescrip

        For Each teachHeadElement As CHeadElement In m_HeadSetupCalib.HeadElementsCol
            Dim lstItem As String = teachHeadElement.Designation & ":" & ReplaceString(teachHeadElement.State, "Shukker", "Shucker")

            If lstItem = headElemDescrip Then
                m_ActHeadElement = teachHeadElement

            End If

        Next
    End Sub

    Private Sub lstChoices_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChoices.SelectedIndexChanged
        Dim Index As Short
        Dim SelChoice As String
        Dim ActDeckPoint As CTeachPoint

        If Me.IsInitializing Then Exit Sub


        Index = lstChoices.GetIndex(CType(eventSender, System.Windows.Forms.ListBox))
        ' Runs before the empty-selection check, so the description box is updated even when the
        ' handler then exits.
        Call SetActiveHeadElement(Index)

        SelChoice = GetItemString(lstChoices(Index), lstChoices(Index).SelectedIndex)
        If SelChoice = "" Then
            Exit Sub
        Else
            txtChoiceDesc(Index).Text = SelChoice

            'find the corresponding head element
            For Each elem As CHeadElement In m_HeadSetupCalib.HeadElementsCol
                Dim lstItem As String = elem.Designation & ":" & ReplaceString(elem.State, "Shukker", "Shucker")

                If lstItem = SelChoice Then
                    m_ActHeadElement = elem
                End If
            Next elem

            ' The displayed position is the head element's relative teach point plus the deck
            ' teach point at the reference location, rounded. A head X of 10.5 and a deck X of
            ' 100.25 show 110.75. The text boxes sit TAB_DEVICES places after the list's own
            ' index.
            ActDeckPoint = GetDeckTeachPoint((m_DeckSetupCalib.ReferenceLoc))
            txtX(CShort(Index + TAB_DEVICES)).Text = CStr(System.Math.Round(m_ActHeadElement.TeachPoint.XaxisRel + ActDeckPoint.XaxisRel, DEFAULT_DECIMALS))
            txtY(CShort(Index + TAB_DEVICES)).Text = CStr(System.Math.Round(m_ActHeadElement.TeachPoint.YaxisRel + ActDeckPoint.YaxisRel, DEFAULT_DECIMALS))
            txtZ(CShort(Index + TAB_DEVICES)).Text = CStr(System.Math.Round(m_ActHeadElement.TeachPoint.ZaxisRel + ActDeckPoint.ZaxisRel, DEFAULT_DECIMALS))


            ' Tip-height controls appear for choices containing "Disposable", or containing both
            ' "Z-8" and "Lower". Otherwise they are hidden and their text is reset to 0.
            If InStr(SelChoice, "Disposable") > 0 Or (InStr(SelChoice, "Z-8") > 0 And InStr(SelChoice, "Lower") > 0) Then
                FrameTeachTip(CShort(Index + TAB_DEVICES)).Visible = True
                txtTeachTip(CShort(Index + TAB_DEVICES)).Visible = True
                cmdTeachTip(CShort(Index + TAB_DEVICES)).Visible = True
                txtTeachTip(CShort(Index + TAB_DEVICES)).Text = CStr(System.Math.Round(m_ActHeadElement.TeachTipHeight, DEFAULT_DECIMALS))
            Else
                FrameTeachTip(CShort(Index + TAB_DEVICES)).Visible = False
                txtTeachTip(CShort(Index + TAB_DEVICES)).Visible = False
                cmdTeachTip(CShort(Index + TAB_DEVICES)).Visible = False
                txtTeachTip(CShort(Index + TAB_DEVICES)).Text = CStr(0)
            End If

        End If
    End Sub


#End Region

#Region " Trajectory Functions "

    ''' <summary>
    ''' On Zephyr, only the four named sequences are listed, in collection order. Otherwise every
    ''' sequence is listed, so list positions match collection positions. Add and copy rely on that
    ''' match when they select Count - 1.
    ''' </summary>
    Private Sub RepopulateAvailList()
        lstAvailPointSeqs.Items.Clear()
        For Each pointSeqElem As CPointSequence In m_SetupCalib.PointSequences.ColPointSequences
            'ZEPHYR 
            If m_MainArraySetupCalib IsNot Nothing AndAlso enumPlatformTypes.Zephyr = m_MainArraySetupCalib.platformType Then
                'Zephyr available sequences
                If pointSeqElem.Name = "LoadTips_Approach" Or _
                   pointSeqElem.Name = "LoadTips_Retract" Or _
                   pointSeqElem.Name = "EjectTips_MainArrayApproach" Or _
                   pointSeqElem.Name = "EjectTips_MainArrayRetract" Then
                    lstAvailPointSeqs.Items.Add(pointSeqElem.Name)
                End If
            Else
                lstAvailPointSeqs.Items.Add(pointSeqElem.Name)
            End If
        Next
    End Sub

    Private Sub cmdAddPointSeq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddPointSeq.Click

        Dim pointSeqElem As CPointSequence

        ' Zephyr is checked first, so no name check or change happens on that platform.
        If m_MainArraySetupCalib IsNot Nothing AndAlso enumPlatformTypes.Zephyr = m_MainArraySetupCalib.platformType Then
            MsgBox("Cannot Add or Copy/Paste Point sequence in Zephyr configuration", MsgBoxStyle.OkOnly, POPUP_TITLE)
            Exit Sub
        End If

        ' A name already found by SearchForChoreograph is rejected, and nothing is added.
        If m_SetupCalib.PointSequences.SearchForChoreograph((txtPointSeqDesc.Text)) IsNot Nothing Then
            MsgBox("Please enter a new Point Sequence name.", MsgBoxStyle.OkOnly, POPUP_TITLE)
        Else
            pointSeqElem = New CPointSequence
            pointSeqElem.Name = txtPointSeqDesc.Text
            ' The new sequence is appended, so it is last in both the collection and the list.
            m_SetupCalib.PointSequences.AddPointSequence(pointSeqElem)
            Call RepopulateAvailList()
            lstPoints.Items.Clear()

            ' automatically add in a zero point
            cmdAddPoint_Click(cmdAddPoint, New System.EventArgs())
            lstAvailPointSeqs.SetSelected(m_SetupCalib.PointSequences.ColPointSequences.Count() - 1, True)
        End If

    End Sub

    Private Sub cmdCopyPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyPaste.Click
        Dim index As Short
        Dim pointSeqChoreo As CPointSequence
        Dim pointSeqPointCopy As CPointSequencePoint
        Dim pointSeqChoreoCopy As CPointSequence
        Dim pointSeqPoint As CPointSequencePoint

        ' Same Zephyr refusal and duplicate-name check as adding a sequence.
        If m_MainArraySetupCalib IsNot Nothing AndAlso enumPlatformTypes.Zephyr = m_MainArraySetupCalib.platformType Then
            MsgBox("Cannot Add or Copy/Paste Point sequence in Zephyr configuration", MsgBoxStyle.OkOnly, POPUP_TITLE)
            Exit Sub
        End If

        If m_SetupCalib.PointSequences.SearchForChoreograph((txtPointSeqDesc.Text)) IsNot Nothing Then
            MsgBox("Please enter a new Point Sequence name.", MsgBoxStyle.OkOnly, POPUP_TITLE)
        Else
            pointSeqChoreo = New CPointSequence
            pointSeqChoreo.Name = txtPointSeqDesc.Text
            ' The new sequence is added before the source is read, and the source is the sequence
            ' selected in lstAvailPointSeqs, looked up as an approach choreography.
            m_SetupCalib.PointSequences.AddPointSequence(pointSeqChoreo)

            pointSeqChoreoCopy = m_SetupCalib.PointSequences.GetChoreograph(GetItemString(lstAvailPointSeqs, lstAvailPointSeqs.SelectedIndex), enumTypeChoreograph.eChoreographApproach)
            ' Each point is copied into a fresh CPointSequencePoint. The copied fields are X, Y, Z
            ' and their relative values, but not Speed.
            For index = 0 To pointSeqChoreoCopy.Count() - 1
                pointSeqPoint = pointSeqChoreoCopy.GetChoreographPoint(index)
                pointSeqPointCopy = New CPointSequencePoint
                pointSeqPointCopy.X = pointSeqPoint.X
                pointSeqPointCopy.XRel = pointSeqPoint.XRel
                pointSeqPointCopy.Y = pointSeqPoint.Y
                pointSeqPointCopy.YRel = pointSeqPoint.YRel
                pointSeqPointCopy.Z = pointSeqPoint.Z
                pointSeqPointCopy.ZRel = pointSeqPoint.ZRel
                pointSeqChoreo.AddChoreographPoint(pointSeqPointCopy)
            Next index

            Call RepopulateAvailList()
            lstAvailPointSeqs.SetSelected(m_SetupCalib.PointSequences.ColPointSequences.Count() - 1, True)

        End If

    End Sub


    ''' <summary>
    ''' Exchanges the contents of the points at the two indices in the sequence named by
    ''' txtPointSeqDesc. The point objects stay in place; only their X, Y, Z, relative and Speed
    ''' values move, with a temporary point holding one side. Swapping 2 and 3 leaves the old point
    ''' 3's values at index 2.
    ''' </summary>
    Private Sub SwapItems(ByVal index1 As Short, ByVal index2 As Short)
        Dim pointSeqChoreo As CPointSequence
        Dim pointSeqPoint1 As CPointSequencePoint
        Dim pointSeqPoint2 As CPointSequencePoint
        Dim pointSeqPointCopy As CPointSequencePoint

        pointSeqChoreo = m_SetupCalib.PointSequences.GetChoreograph((txtPointSeqDesc.Text), enumTypeChoreograph.eChoreographApproach)
        pointSeqPoint1 = pointSeqChoreo.GetChoreographPoint(index2)
        pointSeqPoint2 = pointSeqChoreo.GetChoreographPoint(index1)

        ' copy contents of index 2 into copy
        pointSeqPointCopy = New CPointSequencePoint
        pointSeqPointCopy.X = pointSeqPoint1.X
        pointSeqPointCopy.XRel = pointSeqPoint1.XRel
        pointSeqPointCopy.Y = pointSeqPoint1.Y
        pointSeqPointCopy.YRel = pointSeqPoint1.YRel
        pointSeqPointCopy.Z = pointSeqPoint1.Z
        pointSeqPointCopy.ZRel = pointSeqPoint1.ZRel
        pointSeqPointCopy.Speed = pointSeqPoint1.Speed

        ' copy contents of index 1 into index 2
        pointSeqPoint1.X = pointSeqPoint2.X
        pointSeqPoint1.XRel = pointSeqPoint2.XRel
        pointSeqPoint1.Y = pointSeqPoint2.Y
        pointSeqPoint1.YRel = pointSeqPoint2.YRel
        pointSeqPoint1.Z = pointSeqPoint2.Z
        pointSeqPoint1.ZRel = pointSeqPoint2.ZRel
        pointSeqPoint1.Speed = pointSeqPoint2.Speed

        ' copy contents of copy point into index 1
        pointSeqPoint2.X = pointSeqPointCopy.X
        pointSeqPoint2.XRel = pointSeqPointCopy.XRel
        pointSeqPoint2.Y = pointSeqPointCopy.Y
        pointSeqPoint2.YRel = pointSeqPointCopy.YRel
        pointSeqPoint2.Z = pointSeqPointCopy.Z
        pointSeqPoint2.ZRel = pointSeqPointCopy.ZRel
        pointSeqPoint2.Speed = pointSeqPointCopy.Speed

    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        ' Exits when the list is empty, nothing is selected, or the top entry is selected.
        If lstPoints.Items.Count <= 0 Or lstPoints.SelectedIndex <= 0 Then Exit Sub

        Call SwapItems(CShort(lstPoints.SelectedIndex - 1), CShort(lstPoints.SelectedIndex))
        ' The target index is taken before RefreshPoints and selected again afterwards, so the
        ' moved point stays selected. Selecting entry 3 swaps 2 and 3 and then selects 2.
        Dim index As Short = CShort(lstPoints.SelectedIndex - 1)
        Call RefreshPoints(False)
        lstPoints.SetSelected(index, True)
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        ' Exits when the list is empty, nothing is selected, or the last entry is selected. With
        ' three points, selecting index 2 does nothing.
        If lstPoints.Items.Count <= 0 Or lstPoints.SelectedIndex < 0 Or lstPoints.Items.Count = lstPoints.SelectedIndex + 1 Then Exit Sub

        Call SwapItems(CShort(lstPoints.SelectedIndex), CShort(lstPoints.SelectedIndex + 1))
        Dim index As Short = CShort(lstPoints.SelectedIndex + 1)
        Call RefreshPoints(False)
        lstPoints.SetSelected(index, True)
    End Sub

    Private Sub cmdTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTest.Click

    End Sub

    Private Sub cmdDeletePointSeq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeletePointSeq.Click

        ' List.Remove returns False and changes nothing when the search finds no sequence.
        Dim PointSeqList As Collections.Generic.List(Of CPointSequence) = m_SetupCalib.PointSequences.ColPointSequences
        ' Removes the sequence named by the list's selected entry. The last listed sequence is
        ' then selected and its points are shown.
        PointSeqList.Remove(m_SetupCalib.PointSequences.SearchForChoreograph(GetItemString(lstAvailPointSeqs, lstAvailPointSeqs.SelectedIndex)))

        ' The list is rebuilt before its last entry is selected and the points refreshed.
        Call RepopulateAvailList()
        lstAvailPointSeqs.SetSelected(lstAvailPointSeqs.Items.Count - 1, True)
        Call RefreshPoints(True)

    End Sub

    Private Sub cmdAddPoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddPoint.Click

        ' Add a point to the sequence

        Dim pointSeqPoint As CPointSequencePoint
        Dim pointSeqChoreo As CPointSequence
        ' Starts as Ok, so a sequence that is not predefined is extended without a prompt.
        Dim response As MsgBoxResult = MsgBoxResult.Ok

        'Ask the user if they are sure they want to continue adding point to a granfathered sequence
        If IsPreDefinedPointSequenceSelected(m_SetupCalib.PointSequences.DefChoreographyNames) Then
            response = MsgBox("You are editing a pre-defined Point Sequence. Proceed with adding a new point?", MsgBoxStyle.OkCancel, POPUP_TITLE)
        End If

        If response = MsgBoxResult.Ok Then

            pointSeqPoint = New CPointSequencePoint
            pointSeqPoint.X = 0
            pointSeqPoint.XRel = 0
            pointSeqPoint.Y = 0
            pointSeqPoint.YRel = 0
            pointSeqPoint.Z = 0
            pointSeqPoint.ZRel = 0
            pointSeqPoint.Speed = 0
            ' The zero point is appended to the sequence named by txtPointSeqDesc, looked up as an
            ' approach choreography.
            pointSeqChoreo = m_SetupCalib.PointSequences.GetChoreograph((txtPointSeqDesc.Text), enumTypeChoreograph.eChoreographApproach)
            pointSeqChoreo.AddChoreographPoint(pointSeqPoint)
            Call RefreshPoints(True)

            ' initialize values to 0
            txtX(4).Text = CStr(0)
            txtY(4).Text = CStr(0)
            txtZ(4).Text = CStr(0)
            txtSpeed.Text = CStr(0)
        End If

    End Sub


#End Region
End Class
