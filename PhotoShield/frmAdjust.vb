''' <summary>
''' Dialog for brightness and contrast, where each trackbar pushes half its value to the editor form
''' as it moves. Each masked text box mirrors its trackbar and clamps typed input to -100..100. OK
''' and Cancel record the choice and hide the form, so the caller reads OK afterwards.
''' </summary>
Public Class frmAdjust
    Dim fEditor As frmEditor
    Dim bOK As Boolean = False

    Sub New(ByRef f As frmEditor)
        InitializeComponent()

        fEditor = f
    End Sub

    Public ReadOnly Property OK() As Boolean
        Get
            Return bOK
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        bOK = True
        ' Hiding rather than closing keeps the form and its OK value readable by the caller.
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        bOK = False
        Me.Hide()
    End Sub

    Private Sub MaskedTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        ' Out-of-range text is rewritten, which raises TextChanged again and then sets the
        ' trackbar; empty text gives Val 0.
        If Val(MaskedTextBox1.Text) > 100 Then
            MaskedTextBox1.Text = 100
        ElseIf Val(MaskedTextBox1.Text) < -100 Then
            MaskedTextBox1.Text = -100
        Else
            TrackBar1.Value = Val(MaskedTextBox1.Text)
        End If

    End Sub
    Private Sub TrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged
        MaskedTextBox1.Text = TrackBar1.Value.ToString
        ' The editor gets half the slider value: 60 becomes 30, and -45 becomes -22.5.
        fEditor.AdjustBrightness(Val(TrackBar1.Value / 2))
    End Sub

    Private Sub MaskedTextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox2.TextChanged
        If Val(MaskedTextBox2.Text) > 100 Then
            MaskedTextBox2.Text = 100
        ElseIf Val(MaskedTextBox2.Text) < -100 Then
            MaskedTextBox2.Text = -100
        Else
            TrackBar2.Value = Val(MaskedTextBox2.Text)
        End If

    End Sub

    Private Sub TrackBar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.ValueChanged
        MaskedTextBox2.Text = TrackBar2.Value.ToString
        ' Contrast uses the same halving as brightness: 100 becomes 50.
        fEditor.AdjustContrast(Val(TrackBar2.Value / 2))
    End Sub
End Class
