' Part of the ControlGUI form that fills the two teach lists with head elements, prepares jogging,
' maps the teach-head combo text to a head type, and checks numeric entry in text boxes. Each
' Validating handler calls ValidateTextBox, which does a numeric test and then calls ValidateRange
' for the bounds check. Both write the shared m_IsInvalidDataEntry flag and read
' m_DisplayErrorMessage. KeyPress handlers filter keystrokes through ValidateNumericValue, and a
' nested event-args class with a delegate carries change messages.
Option Strict Off
Option Explicit On

Partial Public Class ControlGUI

    ''' <summary>
    ''' Holds the result of the most recent ValidateTextBox or ValidateRange call and is overwritten
    ''' on every call.
    ''' </summary>
    Private m_IsInvalidDataEntry As Boolean = False
    ''' <summary>
    ''' When False, the validators skip the message box but still refocus the box and select its
    ''' text.
    ''' </summary>
    Private m_DisplayErrorMessage As Boolean = True

    ''' <summary>
    ''' Rebuilds both lists from the head elements: lstChoices(1) gets main-array entries and
    ''' lstChoices(0) gets all others, each shown as "Designation:State". Clearing first keeps
    ''' repeated calls from adding duplicates.
    ''' </summary>
    Private Sub EstablishDeviceAndArrayListToTeach()
        Dim bRet As Boolean
        Dim strInstrument As String = String.Empty

        lstChoices(0).Items.Clear()
        lstChoices(1).Items.Clear()

        ' The head-types text read here drives every substring test below, and those tests ignore
        ' case because they use CompareMethod.Text.
        bRet = m_SetupCalib.DeckArrangement.GetInstrumentAttribute(SCICLONE_INSTRUMENT, "HeadTypes", strInstrument)

        For Each HeadElement As CHeadElement In m_HeadSetupCalib.HeadElementsCol
            If HeadElement.Designation = MAIN_ARRAY Then
                ' Main-array entries are listed only when a main-array setup object exists.
                If Not (m_MainArraySetupCalib Is Nothing) Then
                    ' InStr gives a 1-based position or 0 when the text is absent, so each result is
                    ' compared with 0 before the two are joined with And.
                    If (InStr(1, strInstrument, "HV", CompareMethod.Text) > 0) And (InStr(1, HeadElement.State, "HV", CompareMethod.Text) > 0) Then
                        lstChoices(1).Items.Add(HeadElement.Designation + ":" + HeadElement.State)
                    ElseIf (InStr(1, strInstrument, "LV", CompareMethod.Text) > 0) And (InStr(1, HeadElement.State, "LV", CompareMethod.Text) > 0) Then
                        lstChoices(1).Items.Add(HeadElement.Designation + ":" + HeadElement.State)
                    ElseIf (InStr(1, strInstrument, "NL", CompareMethod.Text) > 0) And (InStr(1, HeadElement.State, "NL", CompareMethod.Text) > 0) Then
                        lstChoices(1).Items.Add(HeadElement.Designation + ":" + HeadElement.State)
                    ElseIf (InStr(1, strInstrument, "LV", CompareMethod.Text)) And (HeadElement.State = PRESS_STATION Or _
                                                                HeadElement.State = "FrontLoadParkingStation" Or _
                                                                HeadElement.State = "BackLoadParkingStation" Or _
                                                                HeadElement.State = "FrontLoadPPParkingStation" Or _
                                                                HeadElement.State = "BackLoadPPParkingStation") Then
                        ' On an LV instrument the main array also offers the press station and
                        ' these four parking-station states, even though their names lack "LV".
                        lstChoices(1).Items.Add(HeadElement.Designation + ":" + HeadElement.State)
                    End If
                End If

            Else
                ' For non-main elements on an LV instrument, any state containing "PRESS" or
                ' "PARKING" is listed. For example, "FrontLoadParkingStation" matches "PARKING"
                ' regardless of case.
                If (InStr(1, strInstrument, "LV", CompareMethod.Text) > 0) And ((InStr(1, HeadElement.State, "PRESS", CompareMethod.Text) > 0) Or (InStr(1, HeadElement.State, "PARKING", CompareMethod.Text) > 0)) Then
                    ' Only the displayed text gets the "Shucker" spelling, because
                    ' HeadElement.State itself is not reassigned.
                    lstChoices(0).Items.Add(HeadElement.Designation + ":" + ReplaceString(HeadElement.State, "Shukker", "Shucker"))
                Else
                    ' Reached on non-LV instruments, or on LV when neither word appears in the
                    ' state. The element is listed unless its state contains "PRESS" or its
                    ' designation contains "PARKING".
                    If Not ((InStr(1, HeadElement.State, "PRESS", CompareMethod.Text) > 0) Or (InStr(1, HeadElement.Designation, "PARKING", CompareMethod.Text) > 0)) Then
                        lstChoices(0).Items.Add(HeadElement.Designation + ":" + ReplaceString(HeadElement.State, "Shukker", "Shucker"))
                    End If
                End If

            End If

        Next HeadElement

    End Sub


    ''' <summary>
    ''' The override is reset on every call, so it stays True only for an HV platform. Without a
    ''' main array the user is told and neither the connection nor the jog screen happens.
    ''' </summary>
    Private Sub PerformJogSetup()
        Dim strMsg As String = "MainArray is missing. Please check your configuration."

        Jog.UseHomeProtectionOverride = False

        If Not (m_MainArraySetupCalib Is Nothing) Then
            If m_MainArraySetupCalib.platformType = MileVia.Shared.DCCInterfaces.enumPlatformTypes.HV_PLATFORM Then
                Jog.UseHomeProtectionOverride = True
            End If
            ' Connects over USB or the other link according to the main array's setting, before
            ' the jog screen on the reference-location tab is shown.
            ConnectToScicloneForJog(m_MainArraySetupCalib.UsesUSB)
        Else
            MsgBox(strMsg, MsgBoxStyle.OkOnly, POPUP_TITLE)
            Exit Sub
        End If

        ControlJogScreen(TAB_REF_LOC)
    End Sub


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.

        IsInitializing = True
        InitializeComponent()
        ' IsInitializing is True only while InitializeComponent runs.
        IsInitializing = False

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Checks the head-type constants in the order HVH, LVH, NL100, UNKNOWN, and the first one
    ''' found in the text wins. The match is case-sensitive, and any nonzero InStr position counts
    ''' as True. If none match, THeadTyp keeps its old value while THeadTypText still takes the new
    ''' text.
    ''' </summary>
    Private Sub cmbTeachHead_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeachHead.SelectedIndexChanged
        Dim strTemp As String

        strTemp = cmbTeachHead.Text

        If InStr(strTemp, HDTYPSTR_HVH, CompareMethod.Binary) Then
            m_DeckSetupCalib.THeadTyp = MileVia.Shared.DCCInterfaces.enumHeadTypes.HVH
        ElseIf InStr(strTemp, HDTYPSTR_LVH, CompareMethod.Binary) Then
            m_DeckSetupCalib.THeadTyp = MileVia.Shared.DCCInterfaces.enumHeadTypes.LVH
        ElseIf InStr(strTemp, HDTYPSTR_NL100, CompareMethod.Binary) Then
            m_DeckSetupCalib.THeadTyp = MileVia.Shared.DCCInterfaces.enumHeadTypes.NL100
        ElseIf InStr(strTemp, HDTYPSTR_UNKNOWN, CompareMethod.Binary) Then
            m_DeckSetupCalib.THeadTyp = MileVia.Shared.DCCInterfaces.enumHeadTypes.HIGH_SPEED
        End If

        m_DeckSetupCalib.THeadTypText = strTemp

        cmbTeachHead.Text = strTemp
    End Sub

    ''' <summary>
    ''' Returns True when the entry is bad, meaning it is not parseable as Single or lies outside
    ''' MIN_VALUE_FOR_XYZ..MAX_VALUE_FOR_XYZ, and False when it is acceptable. For example, "abc"
    ''' fails TryParse and so counts as bad.
    ''' </summary>
    Private Function ValidateRange(ByVal message As String, ByVal txtBox As TextBox) As Boolean
        Dim fValue As Single
        Dim bRange As Boolean = False

        If Single.TryParse(txtBox.Text, fValue) Then
            m_IsInvalidDataEntry = IIf(fValue > MAX_VALUE_FOR_XYZ Or fValue < MIN_VALUE_FOR_XYZ, True, False)
        Else
            m_IsInvalidDataEntry = True
        End If

        If m_IsInvalidDataEntry Then
            If m_DisplayErrorMessage Then
                ' CausesValidation is off while the dialog has focus, so that focus change does
                ' not raise Validating for this box again, and it is restored afterward.
                txtBox.CausesValidation = False
                MessageBox.Show(Me.Parent, message, POPUP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtBox.CausesValidation = True
            End If

            ' Refocusing and selecting all the text lets the user overwrite the bad value
            ' directly.
            txtBox.Focus()
            txtBox.SelectionStart = 0
            txtBox.SelectionLength = txtBox.Text.Length
            bRange = True
        End If

        Return bRange
    End Function

    ''' <summary>
    ''' Returns True when the entry is bad. Non-numeric text gets the caller's message and a switch
    ''' back to tab m_TabIndex, while numeric text is passed to ValidateRange for the bounds check.
    ''' The Validating handlers below discard this result.
    ''' </summary>
    Private Function ValidateTextBox(ByVal message As String, ByVal txtBox As TextBox) As Boolean
        Dim bText As Boolean = False

        m_IsInvalidDataEntry = IIf(Not IsNumeric(txtBox.Text), True, False)

        If m_IsInvalidDataEntry Then
            If m_DisplayErrorMessage Then
                IsDisplayErrorMessage = False
                MessageBox.Show(Me.Parent, message, POPUP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            TabControlMain.SelectTab(m_TabIndex)
            txtBox.Focus()
            txtBox.SelectionStart = 0
            txtBox.SelectionLength = txtBox.Text.Length
            bText = True

        Else
            bText = ValidateRange("The value is out of range. Please adjust accordingly", txtBox)
        End If
        ' Reached on both paths, so IsDisplayErrorMessage always ends up True after a check.
        IsDisplayErrorMessage = True

        Return bText
    End Function

    Private Sub txtX_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtX.Validating
        Dim nIndex As Short
        Dim txtControl As TextBox

        ' txtX is a control array, so the raising element is found by index and that element is
        ' the one validated.
        nIndex = Me.txtX.GetIndex(sender)
        txtControl = Me.txtX(nIndex)

        ValidateTextBox("X is not numeric. Please adjust accordingly.", txtControl)
    End Sub

    Private Sub txtY_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtY.Validating
        Dim nIndex As Short
        Dim txtControl As TextBox

        nIndex = Me.txtY.GetIndex(sender)
        txtControl = Me.txtY(nIndex)

        ValidateTextBox("Y is not numeric. Please adjust accordingly.", txtControl)
    End Sub

    Private Sub txtZ_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtZ.Validating
        Dim nIndex As Short
        Dim txtControl As TextBox

        nIndex = Me.txtZ.GetIndex(sender)
        txtControl = Me.txtZ(nIndex)

        ValidateTextBox("Z is not numeric. Please adjust accordingly.", txtControl)
    End Sub


    Private Sub txtSpeed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSpeed.Validating
        ValidateTextBox("Speed is not numeric. Please adjust accordingly.", txtSpeed)
    End Sub

    ''' <summary>
    ''' Reports the setup-calibration object's own flag, as the calibration GUI interface requires.
    ''' </summary>
    Public ReadOnly Property ChangesMade() As Boolean Implements MileVia.Shared.DCCInterfaces.IDvSetupCalibrationGUI.ChangesMade
        Get
            Return m_SetupCalib.ChangesMade
        End Get
    End Property

    ''' <summary>
    ''' True for codes 48–57, the digits '0' to '9', and 8 for backspace. The caller's Asc code
    ''' arrives as text and is compared numerically. For example, '7' gives 55, which is in range,
    ''' so the result is True.
    ''' </summary>
    Private Function IsNumericValue(ByVal KCode As String) As Boolean
        If (KCode >= 48 And KCode <= 57 Or KCode = 8) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Digits and backspace pass. A minus sign (code 45) passes only when the caret is at position
    ''' 0, and any other key, including '.', is rejected. Setting e.Handled suppresses the rejected
    ''' character. For example, typing '-' after "12" with the caret at 2 is refused.
    ''' </summary>
    Private Sub ValidateNumericValue(ByVal sender As Object, ByRef e As System.Windows.Forms.KeyPressEventArgs)
        Dim KCode As Integer
        KCode = Asc(e.KeyChar)

        If IsNumericValue(KCode) = True Then
            e.Handled = False
        ElseIf (Asc(e.KeyChar) = 45 And CType(sender, TextBox).SelectionStart = 0) Then
            e.Handled = False
        Else
            MsgBox("Only numeric values are allowed")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' All six min/max boxes share the same keystroke filter.
    ''' </summary>
    Private Sub txtXMax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXMax.KeyPress
        ValidateNumericValue(sender, e)
    End Sub

    Private Sub txtXMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXMin.KeyPress
        ValidateNumericValue(sender, e)
    End Sub

    Private Sub txtYMax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYMax.KeyPress
        ValidateNumericValue(sender, e)
    End Sub

    Private Sub txtYMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYMin.KeyPress
        ValidateNumericValue(sender, e)
    End Sub
    Private Sub txtZMax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZMax.KeyPress
        ValidateNumericValue(sender, e)
    End Sub
    Private Sub txtZMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZMin.KeyPress
        ValidateNumericValue(sender, e)
    End Sub

    ''' <summary>
    ''' Carries one message string for change notifications, and the ProgId attribute gives the
    ''' class its COM name.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("ChangesToHOCEventArgs_NET.ChangesToHOCEventArgs")> _
    Public NotInheritable Class ChangesToHOCEventArgs
        Inherits System.EventArgs

        Public message As String

        Public Sub New(ByRef message As String)
            Me.message = message
        End Sub
    End Class

    ''' <summary>
    ''' Signature for handlers that receive ChangesToHOCEventArgs.
    ''' </summary>
    Public Delegate Sub ChangesToHOCEventHandler(ByVal Sender As Object, ByVal e As ChangesToHOCEventArgs)

End Class
