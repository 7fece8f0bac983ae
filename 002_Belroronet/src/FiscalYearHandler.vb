' Abstract link in a handler chain; subclasses implement Execute and can reach the protected
' successor to continue.
Imports PelvaVel.MySqlServer

Public MustInherit Class FiscalYearHandler
    Implements IHnadler

    Protected successor As IHnadler

    Public MustOverride Sub Execute(ByVal fiscalYearObj As FiscalYearCls, ByVal CMD As CustomCommand) Implements IHnadler.Execute

    ''' <summary>
    ''' Returns the handler just stored, so SetSuccessor calls can be chained.
    ''' </summary>
    Public Function SetSuccessor(ByVal handler As IHnadler) As IHnadler Implements IHnadler.SetSuccessor
        successor = handler
        Return successor
    End Function

End Class
