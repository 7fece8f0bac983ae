Namespace Global.BelroroSetting

    ''' <summary>
    ''' Values the program compares with stored codes.
    ''' </summary>
    Public Module ProgramEnums

        ''' <summary>
        ''' Person kinds (PersonTbl.PersonKind): 4 is a discount-card holder, whose card number
        ''' and passwords are required; 5 is the customer kind a quick customer gets.
        ''' </summary>
        Public Enum TitleKind
            CardBox = 4
            Customer = 5
        End Enum

    End Module

End Namespace
