' Edits the two address strings, sa_ip and robot_ip, held on frmIRCal_SA. Load copies their
' current values into the text boxes, and Connect writes the edited text back before closing the
' form. Cancel calls End, which ends the whole application rather than just closing this form.
Option Strict Off
Option Explicit On

Imports System.Net.Sockets

Friend Class frmConnect
    Inherits System.Windows.Forms.Form

    Dim Counter As Short
    Dim bOnline As Boolean
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'Do Nothing so quit everything
        End

    End Sub

    Private Sub cmdConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnect.Click
        'Initialize the SA Connect IP address
        frmIRCal_SA.sa_ip = txtConnect.Text
        ' The text is stored exactly as typed, so an empty or malformed box replaces the stored
        ' address as it is.
        frmIRCal_SA.robot_ip = txtRobotIP.Text
        Me.Close()
    End Sub

    Private Sub frmConnect_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        bOnline = True
        Counter = 0
        txtConnect.Text = frmIRCal_SA.sa_ip
        txtRobotIP.Text = frmIRCal_SA.robot_ip
    End Sub

    Private Sub lblRobotIP_Click(sender As Object, e As EventArgs) Handles lblRobotIP.Click

    End Sub

    Private Sub txtRobotIP_TextChanged(sender As Object, e As EventArgs) Handles txtRobotIP.TextChanged

    End Sub
End Class
