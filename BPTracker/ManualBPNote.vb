Public Class ManualBPNote
    Private mUser As New BPJournalLib.cUserItems
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddBPReading()
    End Sub

#Region "Support Code"
    Private Sub AddBPReading()

        mUser.Name = BPJMain.mUserName
        ' The time shown is taken even when its picker was never touched, or none would be saved.
        mUser.Time = dtTime.Text

        ' Push pending edits from the bound controls into mUser first, or a value still being
        ' typed may be missed by the save.
        Me.cBPReadingBindingSrc.EndEdit()

        ' Averages refresh and fields clear only on a successful save; otherwise the entries stay.
        If mUser.SaveManualBPReading(BPJMain.mUserId) Then
            BPJMain.BloodPressureStudyAverages()
            BPJMain.TimeOfDayAverages()
            BPJMain.BloodPressureSpecificAverages()
            MessageBox.Show("BP reading saved.", "BP Saved", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            ClearBPControls()
        End If

    End Sub

    Private Sub ClearBPControls()
        ComboBox1.Text = 0
        ComboBox2.Text = 0
        ComboBox3.Text = 0
        ComboBox4.Text = ""
        ComboBox5.Text = ""
    End Sub

#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.cBPReadingBindingSrc.DataSource = mUser


    End Sub
End Class
