''' <summary>
''' Report class whose XrLabel1 handler sounds a beep before printing.
''' </summary>
Public Class XtraReport1

    ''' <summary>
    ''' Lacking a Handles clause, it runs only once attached to an event.
    ''' </summary>
    Private Sub XrLabel1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs)
        Beep()
    End Sub

End Class
