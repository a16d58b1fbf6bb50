' Stand-in for the controller program's jog panel: buttons move the gantry stand-in step by step on
' X, Y and Z and show its position; Capture raises CapturedLocation with that position.
Imports MileVia.Maestro.SysController.SystemController

Namespace MileVia.Maestro.JogGantryControl

    Public Enum enumJogParent
        JogParent_None
        JogParent_HOCSetupCalibration
    End Enum

    Public Class GantryJogControl
        Inherits UserControl

        Private ReadOnly m_lblPosition As New Label With {.AutoSize = True, .Location = New Point(8, 8)}
        Private ReadOnly m_cmbStep As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(8, 32), .Width = 80}

        Private m_Vexta As CSysController
        Public Property VextaConnected As Boolean
        Public Property JogParent As enumJogParent
        Public Property MaxXSpeed As Single
        Public Property MaxYSpeed As Single
        Public Property MaxZSpeed As Single
        Public Property UseHomeProtectionOverride As Boolean
        ''' <summary>
        ''' The jog speed; -1 for the default speeds.
        ''' </summary>
        Public ReadOnly Property XYZSpeed As Short = -1

        Public Class CapturedLocationEventArgs
            Inherits EventArgs
            Public sngX As Single
            Public sngY As Single
            Public sngZ As Single
        End Class

        Public Event CapturedLocation(ByVal sender As Object, ByVal e As CapturedLocationEventArgs)

        Public Sub New()
            Controls.Add(m_lblPosition)
            m_cmbStep.Items.AddRange({"0.1", "1", "10"})
            m_cmbStep.SelectedIndex = 1
            Controls.Add(m_cmbStep)
            Dim moves = {Tuple.Create("X+", 0, 1), Tuple.Create("X-", 0, -1), Tuple.Create("Y+", 1, 1),
                         Tuple.Create("Y-", 1, -1), Tuple.Create("Z+", 2, 1), Tuple.Create("Z-", 2, -1)}
            For i As Integer = 0 To moves.Length - 1
                Dim move = moves(i)
                Dim button As New Button With {.Text = move.Item1, .Width = 40, .Location = New Point(8 + (i Mod 2) * 44, 64 + (i \ 2) * 28)}
                AddHandler button.Click, Sub() Jog(move.Item2, move.Item3 * CSng(m_cmbStep.Text))
                Controls.Add(button)
            Next
            Dim capture As New Button With {.Text = "Capture", .Location = New Point(8, 152)}
            AddHandler capture.Click, Sub() CaptureLocation()
            Controls.Add(capture)
            ShowPosition()
        End Sub

        Public Property Vexta As CSysController
            Get
                Return m_Vexta
            End Get
            Set(ByVal Value As CSysController)
                m_Vexta = Value
                ShowPosition()
            End Set
        End Property

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return VextaConnected
            End Get
        End Property

        Public Sub SetXYZSpeed(ByVal nSpeed As Short)
            _XYZSpeed = nSpeed
        End Sub

        ''' <summary>
        ''' Moves the gantry by sngStep on axis 0 (X), 1 (Y) or 2 (Z).
        ''' </summary>
        Public Sub Jog(ByVal nAxis As Integer, ByVal sngStep As Single)
            Dim target() As Single = {Vexta.Position(0), Vexta.Position(1), Vexta.Position(2)}
            target(nAxis) += sngStep
            SetXYZ(target(0), target(1), target(2))
        End Sub

        Public Sub SetXYZ(ByVal sngX As Single, ByVal sngY As Single, ByVal sngZ As Single)
            Vexta.MoveTo(sngX, sngY, sngZ)
            ShowPosition()
        End Sub

        Public Sub GoToReference(ByVal sngX As Single, ByVal sngY As Single, ByVal sngZ As Single)
            SetXYZ(sngX, sngY, sngZ)
        End Sub

        Public Sub CaptureLocation()
            RaiseEvent CapturedLocation(Me, New CapturedLocationEventArgs With {.sngX = Vexta.Position(0), .sngY = Vexta.Position(1), .sngZ = Vexta.Position(2)})
        End Sub

        Private Sub ShowPosition()
            If Vexta Is Nothing Then
                m_lblPosition.Text = "No gantry"
            Else
                m_lblPosition.Text = String.Format("X {0}  Y {1}  Z {2}", Vexta.Position(0), Vexta.Position(1), Vexta.Position(2))
            End If
        End Sub

    End Class

End Namespace
