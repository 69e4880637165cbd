Namespace My
    ''' <summary>
    ''' The application framework starts the program with frmIRCal_SA as its main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ircal_sa.frmIRCal_SA
        End Sub
    End Class
End Namespace
