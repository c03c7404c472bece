''' <summary>
''' Logging levels for WriteLog and the LoggingLevel setting. WriteLog writes a message when its
''' level is at or below gLoggingLevel, so lNone leaves logging off and lDebug writes everything.
''' </summary>
Public Enum LogType
    lNone = 0
    ''' <summary>Start-up steps, and the errors that CMain.UpdateUI logs with level 2.</summary>
    lInfo = 2
    ''' <summary>Tracing, as the level-3 lines of frmEditor and btnUpgrade_Click. The highest level.</summary>
    lDebug = 3
End Enum
