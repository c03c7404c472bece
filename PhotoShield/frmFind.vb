''' <summary>
''' Modal search-criteria dialog. The caller shows it, then reads OK and the control values once the
''' dialog has hidden itself. Find and Exit both hide the form instead of closing it, so the
''' instance and its selections remain readable afterwards. The two date pickers limit each other so
''' the start date cannot come after the end date.
''' </summary>
Public Class frmFind

    Public ReadOnly Property OK() As Boolean
        Get
            Return bOK
        End Get
    End Property

    ''' <summary>
    ''' Stays False unless Find was the last button clicked.
    ''' </summary>
    Private bOK As Boolean = False

    Private Sub frmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearGUI()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        bOK = True
        ' Hide rather than Close keeps the form's control values available to the caller.
        Me.Hide()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        bOK = False
        Me.Hide()

    End Sub

    Private Sub dtpStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStart.ValueChanged

        ' Changing start to the 10th makes any end date before the 10th unselectable.
        dtpEnd.MinDate = dtpStart.Value

    End Sub

    Private Sub dtpEnd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEnd.ValueChanged

        dtpStart.MaxDate = dtpEnd.Value

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ClearGUI()

    End Sub

    Private Sub ClearGUI()

        lstEvents.SelectedIndex = -1
        lstFolders.SelectedIndex = -1
        lstKeywords.SelectedIndex = -1
        lstPeople.SelectedIndex = -1
        lstPlaces.SelectedIndex = -1

        lstEvents.ClearSelected()
        lstFolders.ClearSelected()
        lstKeywords.ClearSelected()
        lstPeople.ClearSelected()
        lstPlaces.ClearSelected()

        txtDescription.Text = ""
        ' Unchecking raises CheckedChanged, which hides the date controls.
        chkSelectDate.Checked = False

    End Sub

    Private Sub chkSelectDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectDate.CheckedChanged

        lblStartDate.Visible = chkSelectDate.Checked
        dtpStart.Visible = chkSelectDate.Checked
        dtpEnd.Visible = chkSelectDate.Checked
        lblEndDate.Visible = chkSelectDate.Checked

    End Sub

End Class
