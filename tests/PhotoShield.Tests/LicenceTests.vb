''' <summary>
''' Upgrade to Full Version. The licence check stays in force, so only keys that do not decode
''' are entered.
''' </summary>
Public Class LicenceTests
    ''' <summary>Clicks Upgrade to Full Version, types key into the dialog and clicks button.</summary>
    Private Shared Sub Enter(key As String, button As String)
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(0))
                     Return f.BeginInvoke(Sub() f.btnUpgrade.PerformClick())
                 End Function)
        Dim dlg = App.Dialog(Of PhotoShield.Upgrade)()
        dlg.Invoke(Sub()
                       dlg.txtLicenseKey.Text = key
                       If button = "OK" Then dlg.btnOK.PerformClick() Else dlg.btnCancel.PerformClick()
                   End Sub)
    End Sub

    Private Shared Function State() As Object()
        Return App.OnUi(Function(f) New Object() {PhotoShield.bEval, PhotoShield.strSerialNumber, f.lblHelpSerialNumber.Text,
                                                   f.btnUpgrade.Visible, f.lblEvalNotice.Visible, f.lblEval.Visible, PhotoShield.My.Settings.License})
    End Function

    <Fact>
    Public Sub AKeyThatDoesNotDecodeIsRefusedAndTheProgramStaysTheEvaluationVersion()
        Enter(" 12345678AAAAAAAAAAAAAAAAAAAAAA== ", "OK")
        Assert.StartsWith("Sorry, but the License Key you entered was invalid.", App.Answer("OK"))
        Assert.Equal(New Object() {True, "[Evaluation Version]", "[Evaluation Version]", True, True, True, "12345678AAAAAAAAAAAAAAAAAAAAAA=="}, State())
    End Sub

    <Fact>
    Public Sub CancelChecksNothing()
        Dim before As Object() = State()
        Enter("87654321NotAKey", "Cancel")
        Assert.Null(App.Answer("OK", 2))
        Assert.Equal(before, State())
    End Sub
End Class
