Module modEnumerations

    ''' <summary>
    ''' The styles CustomBox takes: 1 shows OK only, 2 shows Yes and No.
    ''' </summary>
    Friend Enum CustomBoxStyle
        stOkOnly = 1
        stYesNo = 2
        OkOnly = 1
        YesNoOnly = 2
    End Enum

    ''' <summary>
    ''' udtGlobal.iUnits: 0 prints in inches on Letter, 1 in millimetres on A4.
    ''' </summary>
    Friend Enum PrintUnit
        Inches = 0
        Metric = 1
    End Enum

    Friend Class Enums
        ''' <summary>
        ''' giReportType's values; 0 is no report chosen.
        ''' </summary>
        Friend Enum mnuReport
            ReportOff = 0
        End Enum
    End Class

End Module
