' Stand-in for DevExpress XtraReports: a report is a panel of ordinary controls, and its preview
' shows that panel in a modal window. It renders nothing of its own.

Namespace XtraReports.UI
    Public Class XRLabel
        Inherits Label
    End Class

    Public Class XRTableCell
        Inherits Label
    End Class

    Public Class XtraReport
        Inherits Panel

        Public Sub ShowPreviewDialog()
            Using preview As New Form
                preview.Text = Me.Text
                preview.Size = New Size(Me.Width + 40, 700)
                Me.AutoScroll = True
                Me.Dock = DockStyle.Fill
                preview.Controls.Add(Me)
                preview.ShowDialog()
            End Using
        End Sub
    End Class
End Namespace
