''' <summary>
''' Three choices, implicitly numbered 0, 1 and 2 in declaration order.
''' </summary>
Public Enum CreditPersonCST
    AskPerMit
    AlwaysPermit
    NeverPermit
End Enum
