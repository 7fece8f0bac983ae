Imports PelvaVel.MySqlServer

''' <summary>
''' One step of the chain that opens a new fiscal year (FiscalYearHandler and its steps): each
''' step does its part of the work and hands the year on to its successor.
''' </summary>
Public Interface IHnadler
    Function SetSuccessor(ByVal handler As IHnadler) As IHnadler
    Sub Execute(ByVal fiscalYearObj As FiscalYearCls, ByVal CMD As CustomCommand)
End Interface
