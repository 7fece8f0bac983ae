Imports PelvaVel

''' <summary>
''' What a print system (PrintDocumentSystem, PrintFactorSystem, …) gives ReportPrint: it titles
''' the report once it is made and puts its own parameters on each command the report runs.
''' </summary>
Public Interface PrintReportGuidINT
    Sub AfterReportCreated(Report As CustomReport)
    Sub SetCmdParams(Cmd As MySqlServer.CustomCommand, RP As ReportPrint)
End Interface
