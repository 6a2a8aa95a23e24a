''' <summary>
''' The reports Print_Report selects whose layout is not part of the program: plain reports with no
''' sections, so a run produces no pages and the caller's "No Data" / empty-report path answers.
''' </summary>
Public Class arAudit
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' ReportList lists this class as type 0, subtype 1, General Report, so its preview flag is
''' ReportInUse(0, 1).
''' </summary>
Public Class arGeneral
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arAllowedcore
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arAttributes
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arDSAvgWait
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arDSLogIO
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arDSvsSetFinds
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPhyvsLogIO
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 0, subtype 8 in ReportList, named Reblock Report in the log and placeholder lines.
''' </summary>
Public Class arReblock
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arSetAvgWait
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arSetLogIO
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPhyIO
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arTask
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 0, subtype 14. The lock statistics reports are the last two of type 0, well inside
''' ReportInUse's subtype bound of 20.
''' </summary>
Public Class arAuditLockStats
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arStructLockStats
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' First report of type 1, the population reports, at subtype 0.
''' </summary>
Public Class arCompactDet
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arLimitError
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPerFull
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPerDeleted
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPopDet
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arDirectDet
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arOrderedDet
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arRandomDet
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arISPop
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arIRPop
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 2, subtype 0. Type 2 holds only the three level reports.
''' </summary>
Public Class arLevelAnal
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arLevelDet
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arMaxLevel
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 3, subtype 0. Type 3 holds the two set bias and loading reports.
''' </summary>
Public Class arSetBias
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arSetLoading
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 4, subtype 0. Types 0 to 4 are the single-database reports the report screens list.
''' </summary>
Public Class arPerAreasUsed
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arDiskSegUse
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arSetLimitError
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arSegLimitError
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arFileSize
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 6, subtype 0: first of the multi-database reports. No type 5 entry is listed, though
''' ReportInUse still reserves that row.
''' </summary>
Public Class arLimitErrorM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPerFullM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPerDeletedM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arSetLimitErrorM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arCompactDetM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 6, subtype 6. Unlike its neighbours the name has no M suffix, yet it is a type 6 report
''' like them.
''' </summary>
Public Class arDBSize
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arPerAreasUsedM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arMaxLevelM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

Public Class arSegLimitErrorM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class

''' <summary>
''' Type 6, subtype 10, the last ReportList entry. ReportInUse(6, 20) spans types 0 to 6 and
''' subtypes 0 to 20, so this report's flag at (6, 10) is in range.
''' </summary>
Public Class arFileSizeM
    Inherits GrapeCity.ActiveReports.SectionReport
End Class
