Imports PhotoShield.clsConstants
Imports PhotoShield.clsGetIniFile
Imports AxMCDBURNERCONLib
Imports PhotoShield.clsUtilities

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
