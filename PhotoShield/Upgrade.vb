''' <summary>
''' Asks for a License Key (Start screen, Upgrade to Full Version). OK and Cancel close the dialog
''' through their DialogResult; the caller checks the key only after OK.
''' </summary>
Public Class Upgrade

    ''' <summary>
    ''' The key as typed, without the spaces a copy and paste may bring along.
    ''' </summary>
    Public ReadOnly Property LicenseKey() As String
        Get
            Return Trim(txtLicenseKey.Text)
        End Get
    End Property

End Class
