Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Runtime.CompilerServices
Imports MileVia.Shared.GeneralInterfaces
Imports MileVia.Shared.DCCInterfaces
Imports MileVia.Maestro.MaestroInterfaces

Partial Public Class ControlGUI

#Region "Events"
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Only one of the three values is written, picked by the checked option; the other two
    ''' arguments are ignored. The parameters are ByRef but never assigned here, so the caller's
    ''' strings stay as they were. The text is copied as given, with no parsing or range check in
    ''' this method.
    ''' </summary>
    Private Sub RecordSelectedLimit(ByRef txtX As String, ByRef txtY As String, ByRef txtZ As String)
        'Based on which radio button the user has selected, record the new limit.
        'If cmdRecordLimit_Click() doesn't save the new limit to variables, and therefore to the HOC, 
        'then save it here

        If optXMax.Checked Then
            txtXMax.Text = txtX
        ElseIf optXMin.Checked Then
            txtXMin.Text = txtX
        ElseIf optYMax.Checked Then
            txtYMax.Text = txtY
        ElseIf optYMin.Checked Then
            ' For example, with optYMin checked and txtY "12.5", only txtYMin becomes "12.5"; the
            ' txtX and txtZ values are dropped.
            txtYMin.Text = txtY
        ElseIf optZMax.Checked Then
            txtZMax.Text = txtZ
        ElseIf optZMin.Checked Then
            txtZMin.Text = txtZ
        End If
        'Raise 'cmdRecordLimit_Click' event
        cmdRecordLimit_Click(cmdRecordLimit, New System.EventArgs)

    End Sub
#End Region

End Class
